Imports ElnetoShared

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The page's jobs, run through UC1 as a host runs it: created by its ProgId, handed the host,
''' shown in a form. Settings, kept under the tests' own application title, are removed before and
''' after each test; backups go to a folder of the tests' own.
''' </summary>
Public Class UC1Tests
    Implements IDisposable

    ''' <summary>
    ''' The host's side of the page: its Outlook, and what the page reports to it.
    ''' </summary>
    Public Class TestHost
        ''' <summary>
        ''' Same member names as HostForm: the page reaches its host by name, so no shared type is
        ''' needed.
        ''' </summary>
        Public OutlookApplication As Object
        Public StatusChanges As Integer
        ''' <summary>
        ''' Each tip the page sends, in order; errorState is dropped.
        ''' </summary>
        Public HotHelp As New List(Of String)

        Public Sub OnStatusChange()
            StatusChanges += 1
        End Sub

        Public Sub SetHotHelp(ByVal toolTip As String, ByVal errorState As String)
            HotHelp.Add(toolTip)
        End Sub
    End Class

    Private ReadOnly m_host As New TestHost()
    Private ReadOnly m_forms As New List(Of Form)

    Shared Sub New()
        ' Runs once, before the first test object is built, so the variable is set before any
        ' setting is read or written.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DistListManagerProp.Tests"))
    End Sub

    Public Sub New()
        CleanUp()
        m_host.OutlookApplication = New Microsoft.Office.Interop.Outlook.Application("sample.store")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each shown As Form In m_forms
            shown.Dispose()
        Next
        CleanUp()
    End Sub

    Private Shared Sub CleanUp()
        ' DeleteSetting raises an error for a missing section, and GetAllSettings gives Nothing
        ' for one, hence the check.
        If GetAllSettings(YSUtil_GetAppTitle(), "DistListManager") IsNot Nothing Then DeleteSetting(YSUtil_GetAppTitle(), "DistListManager")
        ' The path may be a folder after a backup, or a file after the cannot-be-made test.
        If System.IO.Directory.Exists(BackupFolder()) Then System.IO.Directory.Delete(BackupFolder(), True)
        If System.IO.File.Exists(BackupFolder()) Then System.IO.File.Delete(BackupFolder())
    End Sub

    Private Shared Function BackupFolder() As String
        Return YSUtil_GetAppDataFolder(False) & "DistLists"
    End Function

    Private Shared Function Setting(ByVal key As String) As String
        Return GetSetting(YSUtil_GetAppTitle(), "DistListManager", key, "")
    End Function

    ''' <summary>
    ''' Same order as HostForm: created by ProgId, handed the host, then put in a form that is shown
    ''' modeless so the test carries on.
    ''' </summary>
    Private Function OpenPage() As Object
        Dim page As Object = CreateObject("UC1_NET.UC1")
        Dim host As New Form()
        page.SetHost(m_host)
        host.Controls.Add(page)
        m_forms.Add(host)
        host.Show()
        Return page
    End Function

    Private Shared Function Find(ByVal page As Control, ByVal name As String) As Object
        ' A missing name throws and fails the test; Object lets callers use CheckState and the
        ' like by name.
        Return page.Controls.Find(name, True)(0)
    End Function

    Private Shared Function Listed(ByVal page As Control) As String()
        Return CType(Find(page, "lstFolderList"), ListBox).Items.Cast(Of String)().ToArray()
    End Function

    ''' <summary>
    ''' Clicks a button that opens a modal dialog, and hands the dialog to answer, which closes it.
    ''' </summary>
    Private Shared Sub ClickAnswering(ByVal button As Button, ByVal answer As Action(Of Form))
        ' PerformClick blocks in the dialog's ShowDialog, whose modal loop still pumps messages,
        ' so this Forms timer ticks every 100 ms until a modal form shows.
        Dim timer As New Timer() With {.Interval = 100}
        Dim answered As Boolean
        AddHandler timer.Tick, Sub()
                                   ' The newest modal form; the test's host forms are shown
                                   ' modeless and so never match.
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                                   If dialog IsNot Nothing Then
                                       ' Stopped before answering, so no further tick can answer
                                       ' again while answer runs or after it closes the dialog.
                                       timer.Stop()
                                       answered = True
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
        ' Returns once answer has closed the dialog; if no dialog opens, answered stays False and
        ' the test fails.
        button.PerformClick()
        timer.Dispose()
        Assert.True(answered)
    End Sub

    ''' <summary>
    ''' Answers the folder picker: checks or selects the folders shown under these paths, then OK.
    ''' </summary>
    Private Shared Function Pick(ByVal ParamArray paths() As String) As Action(Of Form)
        Return Sub(dialog)
                   ' Single holds because the picker's only list sits directly on the dialog, and
                   ' a CheckedListBox counts as a ListBox.
                   Dim folders As ListBox = dialog.Controls.OfType(Of ListBox)().Single()
                   For Each path As String In paths
                       If TypeOf folders Is CheckedListBox Then
                           ' IndexOf gives -1 for a path the picker does not show: SetItemChecked
                           ' then throws, while SelectedIndex = -1 only clears the selection.
                           CType(folders, CheckedListBox).SetItemChecked(folders.Items.IndexOf(path), True)
                       Else
                           folders.SelectedIndex = folders.Items.IndexOf(path)
                       End If
                   Next
                   ' OK carries DialogResult.OK, which closes the modal dialog and lets
                   ' PerformClick in ClickAnswering return.
                   dialog.AcceptButton.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub OpenPage_OnFirstRun_ShowsTheSeededDefaultsUnchanged()
        Dim page As Object = OpenPage()

        Assert.Equal(CheckState.Checked, Find(page, "chkMembershipCheck").CheckState)
        Assert.True(Find(page, "optStoreEmailAddress").Checked)
        Assert.Equal("500", Find(page, "txtListLimit").Text)
        Assert.Equal({"Contacts"}, Listed(page))
        ' The page stores its defaults on first run: the folder setting exists though nothing was
        ' applied, and Dirty stays False.
        Assert.Equal("E1", Setting("FolderEntryId0"))
        Assert.Equal("Last Backup: Never", Find(page, "lblLastBackup").Text)
        Assert.Equal(0, Find(page, "C1DockingTab1").SelectedIndex)
        Assert.False(page.Dirty)
    End Sub

    <Fact>
    Public Sub ChooseFolder_OK_ListsThePickedFolderOnly()
        Dim page As Object = OpenPage()

        ClickAnswering(Find(page, "cmdChooseFolder"), Pick("Archive\Old Contacts"))

        ' The picker shows paths, but the page lists the folder by its name alone.
        Assert.Equal({"Old Contacts"}, Listed(page))
        Assert.True(page.Dirty)
    End Sub

    <Fact>
    Public Sub ChooseFolder_Cancel_ChangesNothing()
        Dim page As Object = OpenPage()

        ' On Cancel the picker returns False with the folders untouched, so the page is not marked
        ' dirty.
        ClickAnswering(Find(page, "cmdChooseFolder"), Sub(dialog) dialog.CancelButton.PerformClick())

        Assert.Equal({"Contacts"}, Listed(page))
        Assert.False(page.Dirty)
    End Sub

    <Fact>
    Public Sub ChooseMultiFolder_ListsExactlyTheCheckedFolders()
        Dim page As Object = OpenPage()
        Dim preChecked As String() = Nothing

        ClickAnswering(Find(page, "cmdChooseMultiFolder"), Sub(dialog)
                                                               ' Read before Pick ticks anything, so it shows what
                                                               ' the picker pre-ticked from the page's current
                                                               ' folder.
                                                               preChecked = dialog.Controls.OfType(Of CheckedListBox)().Single().CheckedItems.Cast(Of String)().ToArray()
                                                               Pick("Archive\Old Contacts")(dialog)
                                                           End Sub)
        page.Apply()

        Assert.Equal({"Personal Folders\Contacts"}, preChecked)
        Assert.Equal({"Contacts", "Old Contacts"}, Listed(page))
        Assert.Equal("2", Setting("FolderCount"))
    End Sub

    <Fact>
    Public Sub EditingASetting_MakesThePageDirtyAndTellsTheHost()
        Dim page As Object = OpenPage()
        ' One edit per kind of control; each must mark the page dirty and call OnStatusChange
        ' exactly once.
        Dim edits As New List(Of Action) From {
            Sub() Find(page, "chkMembershipCheck").CheckState = CheckState.Unchecked,
            Sub() Find(page, "optStoreFullName").Checked = True,
            Sub() Find(page, "txtListLimit").Text = "100",
            Sub() Find(page, "txtExcludeNames").Text = "Ann Smith",
            Sub() Find(page, "chkSaveWanted").CheckState = CheckState.Unchecked}

        For Each edit As Action In edits
            Dim before As Integer = m_host.StatusChanges
            edit()
            Assert.True(page.Dirty)
            Assert.Equal(before + 1, m_host.StatusChanges)
        Next
    End Sub

    <Fact>
    Public Sub Apply_SavesEverySetting_ANewPageShowsThem()
        Dim page As Object = OpenPage()
        Find(page, "chkMembershipCheck").CheckState = CheckState.Unchecked
        Find(page, "optStoreFullName").Checked = True
        Find(page, "txtListLimit").Text = "250"
        ' The trailing space is gone when the value is read back below, so the names are trimmed
        ' along the way.
        Find(page, "txtExcludeNames").Text = "Ann Smith "
        Find(page, "chkSaveWanted").CheckState = CheckState.Unchecked
        ClickAnswering(Find(page, "cmdChooseFolder"), Pick("Archive\Old Contacts"))

        page.Apply()
        Assert.False(page.Dirty)
        page = OpenPage()

        Assert.Equal(CheckState.Unchecked, Find(page, "chkMembershipCheck").CheckState)
        Assert.True(Find(page, "optStoreFullName").Checked)
        Assert.Equal("250", Find(page, "txtListLimit").Text)
        Assert.Equal("Ann Smith", Find(page, "txtExcludeNames").Text)
        Assert.Equal(CheckState.Unchecked, Find(page, "chkSaveWanted").CheckState)
        Assert.Equal({"Old Contacts"}, Listed(page))
    End Sub

    <Fact>
    Public Sub LoadValues_ShowsTheSavedValuesAndDropsUnappliedPicks()
        Dim page As Object = OpenPage()
        ClickAnswering(Find(page, "cmdChooseFolder"), Pick("Archive\Old Contacts"))
        Find(page, "txtListLimit").Text = "100"

        ' LoadValues reloads from the saved settings, dropping both the unapplied pick and the
        ' edited limit.
        page.LoadValues()

        Assert.Equal({"Contacts"}, Listed(page))
        Assert.Equal("500", Find(page, "txtListLimit").Text)
        page.Apply()
        ' Applying after the reload stores the original folder again, so the dropped pick left no
        ' trace in the saved state.
        Assert.Equal("E1", Setting("FolderEntryId0"))
    End Sub

    <Fact>
    Public Sub Backup_WritesEveryListAndRecordsTheTime()
        Dim page As Object = OpenPage()
        ' PerformClick does nothing on a control that cannot be selected, such as one on a hidden
        ' tab page, so the second tab is shown first.
        Find(page, "C1DockingTab1").SelectedIndex = 1

        ClickAnswering(Find(page, "cmdBackup"), Sub(dialog) dialog.Close())

        ' Family.txt holds one tab-separated name and address line per member; three .msg files
        ' are expected beside the text files.
        Assert.Equal({"Ann Smith" & vbTab & "ann@example.com", "Bob Smith" & vbTab & "bob@example.com"}, System.IO.File.ReadAllLines(BackupFolder() & "\Family.txt"))
        Assert.Equal(3, System.IO.Directory.GetFiles(BackupFolder(), "*.msg").Length)
        ' A list name holding a character that a file name cannot hold is saved with that
        ' character as _.
        Assert.True(System.IO.File.Exists(BackupFolder() & "\Team_ 2025.txt"))
        Assert.Equal("Last Backup: " & Setting("BackedUp"), Find(OpenPage(), "lblLastBackup").Text)
        Assert.NotEqual("", Setting("BackedUp"))
    End Sub

    <Fact>
    Public Sub Backup_FolderThatCannotBeMade_WritesNothing()
        System.IO.Directory.CreateDirectory(YSUtil_GetAppDataFolder(False))
        ' A file in the folder's place makes the folder impossible to create, so no backup time
        ' may be recorded.
        System.IO.File.WriteAllText(BackupFolder(), "")
        Dim page As Object = OpenPage()
        Find(page, "C1DockingTab1").SelectedIndex = 1

        ClickAnswering(Find(page, "cmdBackup"), Sub(dialog) dialog.Close())

        Assert.Equal("", Setting("BackedUp"))
    End Sub

    <Fact>
    Public Sub MouseOverAFrame_SendsItsHelpOnce_UntilTheHostResetsHelp()
        Dim page As Object = OpenPage()
        Dim strings As Dictionary(Of String, String) = Nothing
        ' OnMouseMove is protected, so it is invoked by reflection to raise MouseMove on the named
        ' control at 5,5.
        Dim moveOver As Action(Of String) = Sub(frame) GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Find(page, frame), {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
        YSUtil_LoadLanguageStrings(strings, "DistListManager")
        m_host.HotHelp.Clear()

        moveOver("FrameSaveWanted")
        moveOver("FrameSaveWanted")
        ' Moving over the same frame twice sends its help only once.
        Assert.Equal({strings("13")}, m_host.HotHelp)
        moveOver("FrameBackupAndRestore")
        ' Another frame sends its own help, making two entries.
        Assert.Equal(strings("11"), m_host.HotHelp.Last())

        Assert.Equal("ok", page.SendPropMessage("ResetHelpText", ""))
        moveOver("FrameBackupAndRestore")
        ' After ResetHelpText the page forgets the last frame, so the same frame sends its help
        ' again, giving a third entry.
        Assert.Equal(3, m_host.HotHelp.Count)
    End Sub

    <Fact>
    Public Sub Enabled_DisablesAndEnablesThePageControls()
        Dim page As Object = OpenPage()

        page.Enabled = False
        Assert.False(Find(page, "chkMembershipCheck").Enabled)
        page.Enabled = True
        Assert.True(Find(page, "chkMembershipCheck").Enabled)
    End Sub

End Class
