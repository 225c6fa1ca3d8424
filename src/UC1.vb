' Provides a property page, hosted through IModulePropAPI, that edits distribution-list settings
' stored with SaveSetting/GetSetting under the app title's "DistListManager" section. On Load it
' applies the theme and loads language strings, then fills the controls with LoadValues, sets
' frame captions and help text, and clears the dirty flag. m_initializing stays True during Load
' so that changes caused by loading do not mark the page dirty. Each edit handler calls SetDirty,
' which notifies the host, and Apply writes the controls and the chosen folders back. The backup
' button saves every distribution list as a text file and an .msg file, and mouse moves over
' frames send help text to the host.
Option Strict Off
Option Explicit On

Imports ElnetoShared
Imports DistListManager.DistListManagerShared

<System.Runtime.InteropServices.ProgId("UC1_NET.UC1")> _
Partial Public Class UC1
    Inherits System.Windows.Forms.UserControl

    Implements ElnetoInterfaceEngine.IModulePropAPI


    'used with all controls
    Private m_host As Object
    ''' <summary>
    ''' True after a user edit until Apply runs; the host reads it through Dirty, and Load resets it
    ''' to False.
    ''' </summary>
    Private m_isDirty As Boolean
    ''' <summary>
    ''' Set only for the length of the Load handler, so that the change events raised while
    ''' LoadValues fills the controls neither set m_isDirty nor call the host.
    ''' </summary>
    Private m_initializing As Boolean

    ''' <summary>
    ''' Holds the chosen folders. LoadValues keys each entry as EntryId &amp; ":" &amp; StoreId, and
    ''' the list box is rebuilt from this dictionary after each successful pick.
    ''' </summary>
    Private m_folderList As Dictionary(Of String, CFolder)

    ''' <summary>
    ''' Name of the control whose help was last sent to the host. An empty value forces the next
    ''' mouse move to send help again.
    ''' </summary>
    Private m_lastHotHelp As String
    ''' <summary>
    ''' Sent with every SetHotHelp call; RefreshErrorState resets it to "".
    ''' </summary>
    Private m_errorState As String
    ''' <summary>
    ''' Maps frame Name to help text and is filled by LoadHelpText.
    ''' </summary>
    Private m_helpTexts As Dictionary(Of String, String)
    ''' <summary>
    ''' Filled by YSUtil_LoadLanguageStrings for "DistListManager". Both captions and help texts are
    ''' read from it by number.
    ''' </summary>
    Private m_langStrings As Dictionary(Of String, String)


    ''' <summary>
    ''' Marks the page dirty and notifies the host, but only outside initialization. The hot help is
    ''' refreshed even during loading.
    ''' </summary>
    Private Sub SetDirty()

        On Error GoTo ErrorHandler

        If Not m_initializing Then
            m_isDirty = True
            If (m_host IsNot Nothing) Then
                ' m_host is late-bound (Option Strict Off), so OnStatusChange is resolved at run
                ' time.
                m_host.OnStatusChange()
            End If
        End If
        RefreshErrorState()

        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , ("DistListManager.SetDirty"))
    End Sub

    Private Sub chkMembershipCheck_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMembershipCheck.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub chkSaveWanted_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSaveWanted.CheckStateChanged
        SetDirty()
    End Sub

    Private Sub cmdChooseMultiFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChooseMultiFolder.Click

        Dim folderPair As KeyValuePair(Of String, CFolder)
        Dim helper As CExtendedMAPIProperties

        On Error GoTo ErrorHandler

        helper = New CExtendedMAPIProperties

        ' PickOutlookFolders is given m_folderList, and its second argument is True here, unlike
        ' the single-folder button. When it returns False, the list box and dirty state stay as
        ' they were.
        If helper.PickOutlookFolders(m_host.OutlookApplication, True, m_folderList, "Choose the Outlook folder to work with when examining distribution lists", "") Then

            lstFolderList.ClearItems()

            ' Rebuilds the list box from the dictionary, in dictionary order, so the two stay in
            ' step.
            For Each folderPair In m_folderList
                lstFolderList.AddItem(folderPair.Value.Name)
            Next


            SetDirty()
        End If

        Exit Sub

ErrorHandler:

        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , ("DistListManager.ChooseMultiFolderButton"))

    End Sub

    Private Sub cmdChooseFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChooseFolder.Click

        Dim folderPair As KeyValuePair(Of String, CFolder)
        Dim helper As CExtendedMAPIProperties
        Dim olApp As Microsoft.Office.Interop.Outlook.Application


        On Error GoTo ErrorHandler

        helper = New CExtendedMAPIProperties
        olApp = m_host.OutlookApplication

        ' Same flow as the multi-folder button, with False as the second argument to the picker.
        If helper.PickOutlookFolders(olApp, False, m_folderList, ("Choose the Outlook folder to work with when examining distribution lists"), "") Then

            lstFolderList.ClearItems()

            For Each folderPair In m_folderList
                lstFolderList.AddItem(folderPair.Value.Name)
            Next

            SetDirty()

        End If

        olApp = Nothing

        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , ("DistListManager.ChooseFolderButton"))
        Err.Clear()

    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both radio buttons of the pair during one switch. Testing Checked
    ''' makes only the newly selected button call SetDirty.
    ''' </summary>
    Private Sub optStoreEmailAddress_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optStoreEmailAddress.CheckedChanged
        If eventSender.Checked Then
            SetDirty()
        End If
    End Sub

    Private Sub optStoreFullName_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optStoreFullName.CheckedChanged
        If eventSender.Checked Then
            SetDirty()
        End If
    End Sub

    Private Sub txtExcludeNames_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtExcludeNames.TextChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' Any text, numeric or not, marks the page dirty; Apply stores the text unchanged.
    ''' </summary>
    Private Sub txtListLimit_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtListLimit.TextChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' The order matters here: language strings must be loaded before SetControlsWithLocalStrings
    ''' and LoadHelpText, and m_isDirty is cleared only after everything is filled.
    ''' </summary>
    Private Sub UserControl_Show() Handles Me.Load

        m_initializing = True


        YSUtil_SetTheme(Me)
        YSUtil_LoadLanguageStrings(m_langStrings, "DistListManager")

        ' On a first run this may also write default settings, and it needs m_host for that (see
        ' LoadValues).
        LoadValues()
        'now customize labels on form
        SetControlsWithLocalStrings()

        'load the help text
        LoadHelpText()

        ' With the host set, this sends an empty tooltip and the current error state.
        RefreshErrorState()

        m_isDirty = False
        m_initializing = False

    End Sub

    ''' <summary>
    ''' Drops the help, folder and host references when the control is disposed.
    ''' </summary>
    Private Sub UserControl_Terminate() Handles Me.Disposed

        m_helpTexts = Nothing
        m_folderList = Nothing

        m_host = Nothing
    End Sub

    ''' <summary>
    ''' Must be called before Load. LoadValues reaches m_host.OutlookApplication, and with no host
    ''' that call fails and ends in the error message box.
    ''' </summary>
    Public Sub SetHost(ByRef theHost As Object) Implements ElnetoInterfaceEngine.IModulePropAPI.SetHost
        m_host = theHost

    End Sub


    Public ReadOnly Property Dirty() As Boolean Implements ElnetoInterfaceEngine.IModulePropAPI.Dirty
        Get
            Return m_isDirty
        End Get
    End Property

    ''' <summary>
    ''' Sets Enabled on each top-level control in Me.Controls, using late binding. Controls inside
    ''' those frames follow their container's state.
    ''' </summary>
    Public WriteOnly Property Enabled() As Boolean Implements ElnetoInterfaceEngine.IModulePropAPI.Enabled
        Set(ByVal Value As Boolean)

            Dim obj As Object

            For Each obj In Me.Controls
                obj.Enabled = Value
            Next


        End Set
    End Property


    ''' <summary>
    ''' Writes FolderCount and then, for each folder, FolderName{i}, FolderEntryId{i} and
    ''' FolderStoreId{i}, with folderIndex starting at 0. For example, two folders give FolderCount
    ''' "2" and keys with suffixes 0 and 1. LoadValues reads only indexes below FolderCount, so any
    ''' higher-numbered keys left from an earlier save are ignored.
    ''' </summary>
    Public Sub Apply() Implements ElnetoInterfaceEngine.IModulePropAPI.Apply
        Dim folderIndex As Integer
        Dim folderPair As KeyValuePair(Of String, CFolder)

        If m_folderList IsNot Nothing Then

            SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderCount", CStr(m_folderList.Count))

            For Each folderPair In m_folderList
                SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderName" & CStr(folderIndex), folderPair.Value.Name)
                SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderEntryId" & CStr(folderIndex), folderPair.Value.EntryId)
                SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderStoreId" & CStr(folderIndex), folderPair.Value.StoreId)

                folderIndex = folderIndex + 1
            Next
        Else
            SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderCount", "0")

        End If

        ' The Boolean is stored as "True" or "False", which CBool in LoadValues reads back.
        SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FullNamesWanted", optStoreFullName.Checked)

        ' CheckState is stored as its number: 0 for Unchecked, 1 for Checked, 2 for Indeterminate.
        ' LoadValues treats a stored 2 as the signal to reset the defaults.
        SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "MembershipCheck", chkMembershipCheck.CheckState)

        SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "ListLimit", txtListLimit.Text)

        SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "ExcludeNames", Trim(txtExcludeNames.Text))

        ' An Indeterminate box counts as checked here.
        If chkSaveWanted.CheckState <> System.Windows.Forms.CheckState.Unchecked Then
            SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "SaveWanted", CStr(True))
        Else
            SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "SaveWanted", CStr(False))
        End If

        m_isDirty = False

    End Sub

    ''' <summary>
    ''' Reads every setting into the controls and rebuilds m_folderList and the list box. nextLine
    ''' records the stage reached, so the error message points to where loading stopped.
    ''' </summary>
    Public Sub LoadValues() Implements ElnetoInterfaceEngine.IModulePropAPI.LoadValues

        Dim checkInt As Integer
        Dim olNS As Microsoft.Office.Interop.Outlook.NameSpace
        Dim olFolder As Microsoft.Office.Interop.Outlook.MAPIFolder

        Dim thisFolder As CFolder

        Dim folderCount As Integer
        Dim folderIndex As Integer
        Dim folderName As String
        Dim folderEntryId As String
        Dim folderStoreId As String

        On Error GoTo ErrorHandler

        Dim nextLine As Integer

        nextLine = 4
        ' The default "2" is used when no MembershipCheck setting exists yet. On a first run the
        ' reset branch below therefore always runs.
        checkInt = CInt(GetSetting(YSUtil_GetAppTitle(), "DistListManager", "MembershipCheck", "2"))

        'following is a bug correction - earlier version may have caused membership check specifed but with
        'folderid not saved.
        nextLine = 6
        ' Writes defaults before anything is read: membership check on, e-mail addresses rather
        ' than full names, a limit of 500, and the default Contacts folder stored as folder 0 with
        ' a count of 1. The reads that follow then pick these values up.
        If checkInt = 2 Then
            'reset defaults to do all folders
            SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "MembershipCheck", "1")
            SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FullNamesWanted", "False")
            SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "ListLimit", "500")
            ' Needs SetHost to have run first, because this uses late-bound m_host.
            olNS = m_host.OutlookApplication.GetNamespace("MAPI")
            If olNS IsNot Nothing Then
                olFolder = olNS.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderContacts)
                If olFolder IsNot Nothing Then
                    SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderCount", "1")
                    SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderName0", olFolder.Name)
                    SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderEntryId0", olFolder.EntryID)
                    SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderStoreId0", olFolder.StoreID)
                End If
                olFolder = Nothing
            End If
            olNS = Nothing
        End If

        'now load values from registry and place in the prop page
        nextLine = 10
        ' The stored number is converted implicitly to CheckState.
        chkMembershipCheck.CheckState = CInt(GetSetting(YSUtil_GetAppTitle(), "DistListManager", "MembershipCheck", "1"))
        nextLine = 12
        'fullnameswanted
        optStoreFullName.Checked = CBool(GetSetting(YSUtil_GetAppTitle(), "DistListManager", "FullNamesWanted", "True"))
        ' Keeps the two radio buttons opposite to each other.
        optStoreEmailAddress.Checked = Not (optStoreFullName.Checked)

        nextLine = 18
        txtListLimit.Text = GetSetting(YSUtil_GetAppTitle(), "DistListManager", "ListLimit", "500")
        txtExcludeNames.Text = GetSetting(YSUtil_GetAppTitle(), "DistListManager", "ExcludeNames", "")

        If CBool(GetSetting(YSUtil_GetAppTitle(), "DistListManager", "SaveWanted", CStr(True))) Then
            chkSaveWanted.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkSaveWanted.CheckState = System.Windows.Forms.CheckState.Unchecked

        End If

        ' BackedUp is written by cmdBackup_Click as CStr(Now); "Never" is shown until the first
        ' backup.
        lblLastBackup.Text = "Last Backup: " & GetSetting(YSUtil_GetAppTitle(), "DistListManager", "BackedUp", "Never")

        nextLine = 20
        folderCount = CInt(GetSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderCount", "0"))

        ' Starts a new dictionary, so folders chosen earlier but not applied are discarded.
        m_folderList = New Dictionary(Of String, CFolder)

        lstFolderList.ColumnHeaders = False
        lstFolderList.ExtendRightColumn = True

        lstFolderList.ClearItems()

        If folderCount = 0 Then
            'no folders listed
        End If


        ' With a count of 0 the loop does not run. Indexes whose name or entry id is missing are
        ' skipped, so fewer folders than FolderCount may load, and the next Apply renumbers them
        ' from 0.
        For folderIndex = 0 To folderCount - 1

            folderName = GetSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderName" & CStr(folderIndex), "Not Found")
            If folderName <> "Not Found" Then

                folderEntryId = GetSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderEntryId" & CStr(folderIndex), "Not Found")
                ' A missing store id defaults to "" and is then left unassigned on the CFolder.
                folderStoreId = GetSetting(YSUtil_GetAppTitle(), "DistListManager", "FolderStoreId" & CStr(folderIndex), "")

                If folderEntryId <> "Not Found" Then

                    lstFolderList.AddItem(folderName)

                    thisFolder = New CFolder()
                    thisFolder.Name = folderName
                    thisFolder.EntryId = folderEntryId

                    If folderStoreId <> "" Then
                        thisFolder.StoreId = folderStoreId
                    End If

                    ' Dictionary.Add throws on a repeated key. The jump to ErrorHandler then skips
                    ' any remaining folders and the tab selection.
                    m_folderList.Add(thisFolder.EntryId & ":" & thisFolder.StoreId, thisFolder)

                    thisFolder = Nothing

                End If
            End If

        Next

        C1DockingTab1.SelectedIndex = 0

        Exit Sub

ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description & "  LastLineNumber: " & CStr(nextLine), , ("DistListManager.LoadValues"))
    End Sub


    ''' <summary>
    ''' Recognizes only "ResetHelpText" and returns "ok" for every message.
    ''' </summary>
    Public Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String Implements ElnetoInterfaceEngine.IModulePropAPI.SendPropMessage

        If theMessage = "ResetHelpText" Then
            'help screen will be resetting hot help.  Just be sure the next time the mouse
            'moves that we don't ignore the background control.
            m_lastHotHelp = ""
        End If

        SendPropMessage = "ok"

    End Function


    ''' <summary>
    ''' Creates the DistLists folder under the app data folder and saves each distribution list in
    ''' two forms. Lists whose names become the same valid file name write to the same files, so the
    ''' later one replaces the earlier. Success is recorded in BackedUp.
    ''' </summary>
    Private Sub cmdBackup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBackup.Click
        Dim i As Integer
        Dim dlCount As Integer
        Dim dl As Redemption.SafeDistList
        Dim dlName As String

        Dim path As String
        Dim olNS As Microsoft.Office.Interop.Outlook.NameSpace
        Dim dlList As CDistListItems

        On Error GoTo ErrorHandler

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        path = YSUtil_GetAppDataFolder(False) & "DistLists"

        If YSUtil_MakeFullPath(path) = False Then
            'failed create because of protected directory
            MsgBox("Could not create the folder '" & YSUtil_GetAppDataFolder(False) & "DistLists'.  Please check your permissions and try again.", MsgBoxStyle.OkOnly, "Distribution List Manager")
        Else

            dlList = New CDistListItems()

            olNS = m_host.OutlookApplication.GetNamespace("MAPI")

            If olNS IsNot Nothing Then

                ' The two arguments after the namespace are passed as Nothing and "".
                dlList.Initialize(olNS, Nothing, "")

                dlCount = dlList.Count()

                ' safeItem is indexed from 0 to Count - 1. SaveDistributionList, by contrast,
                ' reads members from 1.
                For i = 0 To dlCount - 1
                    dl = dlList.safeItem(i)
                    dlName = dl.DLName
                    'save text version
                    SaveDistributionList(dl, YSUtil_GetAppDataFolder(False) & "DistLists\" & YSUtil_MakeValidFileName(dlName) & ".txt", True)
                    'save redemption version
                    dl.SaveAs(YSUtil_GetAppDataFolder(False) & "DistLists\" & YSUtil_MakeValidFileName(dlName) & ".msg", Microsoft.Office.Interop.Outlook.OlSaveAsType.olMSG)
                    dl = Nothing
                Next
            End If

            olNS = Nothing
            dlList = Nothing
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            ' If the namespace was Nothing, dlCount stays 0 and the message reports 0 lists.
            MsgBox("Backup of " & CStr(dlCount) & " distribution lists complete.  Saved to " & YSUtil_GetAppDataFolder(False) & "DistLists\.", MsgBoxStyle.OkOnly, "Distribution List Manager")

            ' Stored in the current culture's date format and shown on the Last Backup label at
            ' the next load.
            SaveSetting(YSUtil_GetAppTitle(), "DistListManager", "BackedUp", CStr(Now))

        End If


        Exit Sub

ErrorHandler:
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, ("DistListManager.cmdBackup_Click"))

    End Sub

    ''' <summary>
    ''' Writes one line per member, in the form name, tab, address. OpenMode.Output replaces any
    ''' existing file. Members are read from index 1 to MemberCount, so an empty list produces an
    ''' empty file.
    ''' </summary>
    Private Sub SaveDistributionList(ByRef dl As Redemption.SafeDistList, ByRef fileName As String, Optional ByRef appendWanted As Boolean = True)

        Dim memberCount As Integer
        Dim memberIndex As Integer
        Dim fileNum As Short
        Dim oneMember As Redemption.SafeRecipient

        Dim printOut As String

        On Error GoTo ErrorHandler

        ' FreeFile returns the next unused file number for FileOpen.
        fileNum = FreeFile()

        FileOpen(fileNum, fileName, OpenMode.Output)

        memberCount = dl.MemberCount()

        For memberIndex = 1 To memberCount
            oneMember = dl.GetMember(memberIndex)
            printOut = oneMember.Name & vbTab & oneMember.Address
            PrintLine(fileNum, printOut)
            oneMember = Nothing
        Next

        FileClose(fileNum)

        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , ("DistListManager.SaveDistributionList"))
        Err.Clear()
        ' Closes the file in the error path too, so the file number is not left open.
        FileClose(fileNum)


    End Sub

#Region "Help Engine Code"

    ''' <summary>
    ''' Clears the error state and sends an empty tooltip through HandleMouseMove.
    ''' </summary>
    Private Sub RefreshErrorState()
        m_errorState = ""
        HandleMouseMove("")
    End Sub


    ''' <summary>
    ''' An empty name clears m_lastHotHelp and sends an empty tooltip. A name that differs from
    ''' m_lastHotHelp looks up its help in m_helpTexts and sends it. A repeated name does nothing,
    ''' so continuous mouse movement over one frame calls the host once. Nothing is sent when no
    ''' host is set.
    ''' </summary>
    Private Sub HandleMouseMove(ByRef theControlName As String)
        Dim ToolTip As String

        ToolTip = ""

        If Not m_host Is Nothing Then
            If theControlName = "" Then
                m_lastHotHelp = ""
                m_host.SetHotHelp(ToolTip, m_errorState)
            ElseIf m_lastHotHelp <> theControlName Then

                m_lastHotHelp = theControlName
                ToolTip = YSUtil_GetHelpForControl(m_helpTexts, theControlName)

                m_host.SetHotHelp(ToolTip, m_errorState)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Each frame handler passes its own Name, which matches the key used for that frame in
    ''' LoadHelpText.
    ''' </summary>
    Private Sub frameMembershipCheck_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FrameMembershipCheck.MouseMove
        With FrameMembershipCheck
            HandleMouseMove(.Name)
        End With
    End Sub


    Private Sub frameListLimit_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FrameListLimit.MouseMove
        With FrameListLimit
            HandleMouseMove(.Name)
        End With
    End Sub


    Private Sub frameNamingOptions_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FrameNamingOptions.MouseMove
        With FrameNamingOptions
            HandleMouseMove(.Name)
        End With
    End Sub


    Private Sub frameExcludeNames_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FrameExcludeNames.MouseMove
        With FrameExcludeNames
            HandleMouseMove(.Name)
        End With
    End Sub


    Private Sub frameBackupAndRestore_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FrameBackupAndRestore.MouseMove
        With FrameBackupAndRestore
            HandleMouseMove(.Name)
        End With
    End Sub


    Private Sub frameSaveWanted_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles FrameSaveWanted.MouseMove
        With FrameSaveWanted
            HandleMouseMove(.Name)
        End With
    End Sub


    Private Sub frameFoldersToCheck_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles frameFoldersToCheck.MouseMove
        With frameFoldersToCheck
            HandleMouseMove(.Name)
        End With
    End Sub

    ''' <summary>
    ''' Needs m_langStrings to be loaded first, as the Load handler does before calling this.
    ''' </summary>
    Private Sub SetControlsWithLocalStrings()
        ' Each frame's caption stands at the even key before its help text's key.
        frameFoldersToCheck.Text = YSUtil_GetHelpForControl(m_langStrings, 0)
        FrameMembershipCheck.Text = YSUtil_GetHelpForControl(m_langStrings, 2)
        FrameListLimit.Text = YSUtil_GetHelpForControl(m_langStrings, 4)
        FrameNamingOptions.Text = YSUtil_GetHelpForControl(m_langStrings, 6)
        FrameExcludeNames.Text = YSUtil_GetHelpForControl(m_langStrings, 8)
        FrameBackupAndRestore.Text = YSUtil_GetHelpForControl(m_langStrings, 10)
        FrameSaveWanted.Text = YSUtil_GetHelpForControl(m_langStrings, 12)
    End Sub

    ''' <summary>
    ''' Builds a new map from frame Name to help text at the odd keys 1 to 13, one step after each
    ''' frame's caption key. HandleMouseMove looks up frames by Name in this map, and Add would
    ''' throw if two frames shared a Name.
    ''' </summary>
    Private Sub LoadHelpText()

        m_helpTexts = New Dictionary(Of String, String)()

        m_helpTexts.Add(frameFoldersToCheck.Name, YSUtil_GetHelpForControl(m_langStrings, 1))
        m_helpTexts.Add(FrameMembershipCheck.Name, YSUtil_GetHelpForControl(m_langStrings, 3))
        m_helpTexts.Add(FrameListLimit.Name, YSUtil_GetHelpForControl(m_langStrings, 5))
        m_helpTexts.Add(FrameNamingOptions.Name, YSUtil_GetHelpForControl(m_langStrings, 7))
        m_helpTexts.Add(FrameExcludeNames.Name, YSUtil_GetHelpForControl(m_langStrings, 9))
        m_helpTexts.Add(FrameBackupAndRestore.Name, YSUtil_GetHelpForControl(m_langStrings, 11))
        m_helpTexts.Add(FrameSaveWanted.Name, YSUtil_GetHelpForControl(m_langStrings, 13))

    End Sub

#End Region

End Class
