<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC1
    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC1))
        Me.C1DockingTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.FrameNamingOptions = New System.Windows.Forms.GroupBox()
        Me.optStoreFullName = New System.Windows.Forms.RadioButton()
        Me.optStoreEmailAddress = New System.Windows.Forms.RadioButton()
        Me.Label1 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.FrameListLimit = New System.Windows.Forms.GroupBox()
        Me.txtListLimit = New C1.Win.C1Input.C1TextBox()
        Me.Label6 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.Label5 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.FrameMembershipCheck = New System.Windows.Forms.GroupBox()
        Me.chkMembershipCheck = New System.Windows.Forms.CheckBox()
        Me.frameFoldersToCheck = New System.Windows.Forms.GroupBox()
        Me.lstFolderList = New C1.Win.C1List.C1List()
        Me.cmdChooseMultiFolder = New C1.Win.C1Input.C1Button()
        Me.cmdChooseFolder = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.FrameBackupAndRestore = New System.Windows.Forms.GroupBox()
        Me.cmdBackup = New C1.Win.C1Input.C1Button()
        Me.lblLastBackup = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.label2 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.FrameSaveWanted = New System.Windows.Forms.GroupBox()
        Me.chkSaveWanted = New System.Windows.Forms.CheckBox()
        Me.FrameExcludeNames = New System.Windows.Forms.GroupBox()
        Me.txtExcludeNames = New C1.Win.C1Input.C1TextBox()
        Me.Label3 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.FrameNamingOptions.SuspendLayout()
        Me.FrameListLimit.SuspendLayout()
        CType(Me.txtListLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameMembershipCheck.SuspendLayout()
        Me.frameFoldersToCheck.SuspendLayout()
        CType(Me.lstFolderList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdChooseMultiFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdChooseFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.FrameBackupAndRestore.SuspendLayout()
        CType(Me.cmdBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameSaveWanted.SuspendLayout()
        Me.FrameExcludeNames.SuspendLayout()
        CType(Me.txtExcludeNames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'C1DockingTab1
        '
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.C1DockingTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.C1DockingTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1DockingTab1.Location = New System.Drawing.Point(0, 0)
        Me.C1DockingTab1.Name = "C1DockingTab1"
        Me.C1DockingTab1.SelectedIndex = 1
        Me.C1DockingTab1.Size = New System.Drawing.Size(480, 400)
        Me.C1DockingTab1.TabIndex = 1
        Me.C1DockingTab1.TabsSpacing = 5
        Me.C1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Standard
        Me.C1DockingTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Office365Colorful
        Me.C1DockingTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office365Colorful
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.CaptionText = "&Settings"
        Me.C1DockingTabPage1.Controls.Add(Me.FrameNamingOptions)
        Me.C1DockingTabPage1.Controls.Add(Me.FrameListLimit)
        Me.C1DockingTabPage1.Controls.Add(Me.FrameMembershipCheck)
        Me.C1DockingTabPage1.Controls.Add(Me.frameFoldersToCheck)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(478, 375)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "&Settings"
        '
        'FrameNamingOptions
        '
        Me.FrameNamingOptions.Controls.Add(Me.optStoreFullName)
        Me.FrameNamingOptions.Controls.Add(Me.optStoreEmailAddress)
        Me.FrameNamingOptions.Controls.Add(Me.Label1)
        Me.FrameNamingOptions.Location = New System.Drawing.Point(10, 196)
        Me.FrameNamingOptions.Name = "FrameNamingOptions"
        Me.FrameNamingOptions.Size = New System.Drawing.Size(448, 122)
        Me.FrameNamingOptions.TabIndex = 3
        Me.FrameNamingOptions.TabStop = False
        Me.FrameNamingOptions.Text = "Naming Options"
        '
        'optStoreFullName
        '
        Me.optStoreFullName.AutoSize = True
        Me.optStoreFullName.ForeColor = System.Drawing.Color.Black
        Me.optStoreFullName.Location = New System.Drawing.Point(66, 84)
        Me.optStoreFullName.Name = "optStoreFullName"
        Me.optStoreFullName.Size = New System.Drawing.Size(163, 17)
        Me.optStoreFullName.TabIndex = 1
        Me.optStoreFullName.TabStop = True
        Me.optStoreFullName.Text = "Use full name when available"
        Me.optStoreFullName.UseVisualStyleBackColor = True
        '
        'optStoreEmailAddress
        '
        Me.optStoreEmailAddress.AutoSize = True
        Me.optStoreEmailAddress.ForeColor = System.Drawing.Color.Black
        Me.optStoreEmailAddress.Location = New System.Drawing.Point(66, 62)
        Me.optStoreEmailAddress.Name = "optStoreEmailAddress"
        Me.optStoreEmailAddress.Size = New System.Drawing.Size(145, 17)
        Me.optStoreEmailAddress.TabIndex = 0
        Me.optStoreEmailAddress.TabStop = True
        Me.optStoreEmailAddress.Text = "Always use email address"
        Me.optStoreEmailAddress.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(426, 38)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "When saving email addresses, sometimes the ""display"" name is different than the a" & _
    "ctual email address.  You can choose which to save in the distribution list."
        Me.Label1.UseMnemonic = True
        '
        'FrameListLimit
        '
        Me.FrameListLimit.Controls.Add(Me.txtListLimit)
        Me.FrameListLimit.Controls.Add(Me.Label6)
        Me.FrameListLimit.Controls.Add(Me.Label5)
        Me.FrameListLimit.Location = New System.Drawing.Point(307, 124)
        Me.FrameListLimit.Name = "FrameListLimit"
        Me.FrameListLimit.Size = New System.Drawing.Size(150, 64)
        Me.FrameListLimit.TabIndex = 2
        Me.FrameListLimit.TabStop = False
        Me.FrameListLimit.Text = "List Limit"
        '
        'txtListLimit
        '
        Me.txtListLimit.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtListLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtListLimit.Location = New System.Drawing.Point(90, 34)
        Me.txtListLimit.Name = "txtListLimit"
        Me.txtListLimit.Size = New System.Drawing.Size(42, 18)
        Me.txtListLimit.TabIndex = 2
        Me.txtListLimit.Tag = Nothing
        Me.txtListLimit.TextDetached = True
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(4, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 18)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "count reaches:"
        Me.Label6.UseMnemonic = True
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(4, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 18)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Warn when list membership"
        Me.Label5.UseMnemonic = True
        '
        'FrameMembershipCheck
        '
        Me.FrameMembershipCheck.Controls.Add(Me.chkMembershipCheck)
        Me.FrameMembershipCheck.Location = New System.Drawing.Point(10, 124)
        Me.FrameMembershipCheck.Name = "FrameMembershipCheck"
        Me.FrameMembershipCheck.Size = New System.Drawing.Size(291, 64)
        Me.FrameMembershipCheck.TabIndex = 1
        Me.FrameMembershipCheck.TabStop = False
        Me.FrameMembershipCheck.Text = "Membership Check"
        '
        'chkMembershipCheck
        '
        Me.chkMembershipCheck.AutoSize = True
        Me.chkMembershipCheck.ForeColor = System.Drawing.Color.Black
        Me.chkMembershipCheck.Location = New System.Drawing.Point(6, 20)
        Me.chkMembershipCheck.Name = "chkMembershipCheck"
        Me.chkMembershipCheck.Size = New System.Drawing.Size(270, 30)
        Me.chkMembershipCheck.TabIndex = 0
        Me.chkMembershipCheck.Text = "Automatically notify me when deleting contacts that " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are also members of any distr" & _
    "ibution lists"
        Me.chkMembershipCheck.UseVisualStyleBackColor = True
        '
        'frameFoldersToCheck
        '
        Me.frameFoldersToCheck.Controls.Add(Me.lstFolderList)
        Me.frameFoldersToCheck.Controls.Add(Me.cmdChooseMultiFolder)
        Me.frameFoldersToCheck.Controls.Add(Me.cmdChooseFolder)
        Me.frameFoldersToCheck.Location = New System.Drawing.Point(10, 20)
        Me.frameFoldersToCheck.Name = "frameFoldersToCheck"
        Me.frameFoldersToCheck.Size = New System.Drawing.Size(447, 95)
        Me.frameFoldersToCheck.TabIndex = 0
        Me.frameFoldersToCheck.TabStop = False
        Me.frameFoldersToCheck.Text = "Contacts folders to check for existing distribution lists"
        '
        'lstFolderList
        '
        Me.lstFolderList.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.lstFolderList.Caption = "Outlook Folders"
        Me.lstFolderList.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderList.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderList.Images.Add(CType(resources.GetObject("lstFolderList.Images"), System.Drawing.Image))
        Me.lstFolderList.Location = New System.Drawing.Point(12, 16)
        Me.lstFolderList.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderList.Name = "lstFolderList"
        '
        '
        '
        Me.lstFolderList.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderList.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderList.PreviewInfo.ZoomFactor = 75.0R
        Me.lstFolderList.PrintInfo.PageSettings = CType(resources.GetObject("lstFolderList.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.lstFolderList.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.lstFolderList.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderList.ShowHeaderCheckBox = False
        Me.lstFolderList.Size = New System.Drawing.Size(288, 72)
        Me.lstFolderList.TabIndex = 6
        Me.lstFolderList.Text = "C1List2"
        Me.lstFolderList.VisualStyle = C1.Win.C1List.VisualStyle.Office2010Black
        Me.lstFolderList.PropBag = resources.GetString("lstFolderList.PropBag")
        '
        'cmdChooseMultiFolder
        '
        Me.cmdChooseMultiFolder.Location = New System.Drawing.Point(310, 50)
        Me.cmdChooseMultiFolder.Name = "cmdChooseMultiFolder"
        Me.cmdChooseMultiFolder.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseMultiFolder.TabIndex = 1
        Me.cmdChooseMultiFolder.Text = "Choose Multi Folder..."
        Me.cmdChooseMultiFolder.UseVisualStyleBackColor = True
        Me.cmdChooseMultiFolder.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'cmdChooseFolder
        '
        Me.cmdChooseFolder.Location = New System.Drawing.Point(310, 22)
        Me.cmdChooseFolder.Name = "cmdChooseFolder"
        Me.cmdChooseFolder.Size = New System.Drawing.Size(129, 22)
        Me.cmdChooseFolder.TabIndex = 0
        Me.cmdChooseFolder.Text = "Choose Folder..."
        Me.cmdChooseFolder.UseVisualStyleBackColor = True
        Me.cmdChooseFolder.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.CaptionText = "&Advanced"
        Me.C1DockingTabPage2.Controls.Add(Me.FrameBackupAndRestore)
        Me.C1DockingTabPage2.Controls.Add(Me.FrameSaveWanted)
        Me.C1DockingTabPage2.Controls.Add(Me.FrameExcludeNames)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(478, 375)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "&Advanced"
        '
        'FrameBackupAndRestore
        '
        Me.FrameBackupAndRestore.Controls.Add(Me.cmdBackup)
        Me.FrameBackupAndRestore.Controls.Add(Me.lblLastBackup)
        Me.FrameBackupAndRestore.Controls.Add(Me.label2)
        Me.FrameBackupAndRestore.Location = New System.Drawing.Point(11, 181)
        Me.FrameBackupAndRestore.Name = "FrameBackupAndRestore"
        Me.FrameBackupAndRestore.Size = New System.Drawing.Size(443, 140)
        Me.FrameBackupAndRestore.TabIndex = 2
        Me.FrameBackupAndRestore.TabStop = False
        Me.FrameBackupAndRestore.Text = "Distribution List Backup"
        '
        'cmdBackup
        '
        Me.cmdBackup.Location = New System.Drawing.Point(144, 106)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(110, 22)
        Me.cmdBackup.TabIndex = 0
        Me.cmdBackup.Text = "Backup..."
        Me.cmdBackup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdBackup.UseVisualStyleBackColor = True
        '
        'lblLastBackup
        '
        Me.lblLastBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastBackup.ForeColor = System.Drawing.Color.Black
        Me.lblLastBackup.Location = New System.Drawing.Point(10, 78)
        Me.lblLastBackup.Name = "lblLastBackup"
        Me.lblLastBackup.Size = New System.Drawing.Size(244, 18)
        Me.lblLastBackup.TabIndex = 1
        Me.lblLastBackup.Text = "Last Backup: None"
        Me.lblLastBackup.UseMnemonic = True
        '
        'label2
        '
        Me.label2.ForeColor = System.Drawing.Color.Black
        Me.label2.Location = New System.Drawing.Point(10, 22)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(426, 50)
        Me.label2.TabIndex = 0
        Me.label2.Text = resources.GetString("label2.Text")
        Me.label2.UseMnemonic = True
        '
        'FrameSaveWanted
        '
        Me.FrameSaveWanted.Controls.Add(Me.chkSaveWanted)
        Me.FrameSaveWanted.Location = New System.Drawing.Point(11, 112)
        Me.FrameSaveWanted.Name = "FrameSaveWanted"
        Me.FrameSaveWanted.Size = New System.Drawing.Size(443, 63)
        Me.FrameSaveWanted.TabIndex = 1
        Me.FrameSaveWanted.TabStop = False
        Me.FrameSaveWanted.Text = "Update Immediately"
        '
        'chkSaveWanted
        '
        Me.chkSaveWanted.AutoSize = True
        Me.chkSaveWanted.ForeColor = System.Drawing.Color.Black
        Me.chkSaveWanted.Location = New System.Drawing.Point(26, 20)
        Me.chkSaveWanted.Name = "chkSaveWanted"
        Me.chkSaveWanted.Size = New System.Drawing.Size(285, 30)
        Me.chkSaveWanted.TabIndex = 0
        Me.chkSaveWanted.Text = "When examining distribution lists, save and update the " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "membership count immedia" & _
    "tely"
        Me.chkSaveWanted.UseVisualStyleBackColor = True
        '
        'FrameExcludeNames
        '
        Me.FrameExcludeNames.Controls.Add(Me.txtExcludeNames)
        Me.FrameExcludeNames.Controls.Add(Me.Label3)
        Me.FrameExcludeNames.Location = New System.Drawing.Point(11, 17)
        Me.FrameExcludeNames.Name = "FrameExcludeNames"
        Me.FrameExcludeNames.Size = New System.Drawing.Size(443, 91)
        Me.FrameExcludeNames.TabIndex = 0
        Me.FrameExcludeNames.TabStop = False
        Me.FrameExcludeNames.Text = "Exclude Names"
        '
        'txtExcludeNames
        '
        Me.txtExcludeNames.BorderColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(187, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.txtExcludeNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExcludeNames.Location = New System.Drawing.Point(14, 66)
        Me.txtExcludeNames.Name = "txtExcludeNames"
        Me.txtExcludeNames.Size = New System.Drawing.Size(418, 18)
        Me.txtExcludeNames.TabIndex = 0
        Me.txtExcludeNames.Tag = Nothing
        Me.txtExcludeNames.TextDetached = True
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(424, 48)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = resources.GetString("Label3.Text")
        Me.Label3.UseMnemonic = True
        '
        'UC1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.C1DockingTab1)
        Me.Name = "UC1"
        Me.Size = New System.Drawing.Size(480, 400)
        CType(Me.C1DockingTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.FrameNamingOptions.ResumeLayout(False)
        Me.FrameNamingOptions.PerformLayout()
        Me.FrameListLimit.ResumeLayout(False)
        CType(Me.txtListLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameMembershipCheck.ResumeLayout(False)
        Me.FrameMembershipCheck.PerformLayout()
        Me.frameFoldersToCheck.ResumeLayout(False)
        CType(Me.lstFolderList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdChooseMultiFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdChooseFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.FrameBackupAndRestore.ResumeLayout(False)
        CType(Me.cmdBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameSaveWanted.ResumeLayout(False)
        Me.FrameSaveWanted.PerformLayout()
        Me.FrameExcludeNames.ResumeLayout(False)
        CType(Me.txtExcludeNames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1DockingTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents FrameNamingOptions As System.Windows.Forms.GroupBox
    Friend WithEvents optStoreFullName As System.Windows.Forms.RadioButton
    Friend WithEvents optStoreEmailAddress As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents FrameListLimit As System.Windows.Forms.GroupBox
    Friend WithEvents txtListLimit As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label6 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents Label5 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents FrameMembershipCheck As System.Windows.Forms.GroupBox
    Friend WithEvents chkMembershipCheck As System.Windows.Forms.CheckBox
    Friend WithEvents frameFoldersToCheck As System.Windows.Forms.GroupBox
    Friend WithEvents lstFolderList As C1.Win.C1List.C1List
    Friend WithEvents cmdChooseMultiFolder As C1.Win.C1Input.C1Button
    Friend WithEvents cmdChooseFolder As C1.Win.C1Input.C1Button
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents FrameBackupAndRestore As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBackup As C1.Win.C1Input.C1Button
    Friend WithEvents lblLastBackup As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents label2 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents FrameSaveWanted As System.Windows.Forms.GroupBox
    Friend WithEvents chkSaveWanted As System.Windows.Forms.CheckBox
    Friend WithEvents FrameExcludeNames As System.Windows.Forms.GroupBox
    Friend WithEvents txtExcludeNames As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label3 As C1.Win.C1SuperTooltip.C1SuperLabel
End Class
