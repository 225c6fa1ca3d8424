Namespace Global.ElnetoShared

    ''' <summary>
    ''' Helpers shared by the add-in's modules: messages, theme, language strings and help texts,
    ''' the application's title and data folder, and file names.
    ''' </summary>
    Public Module YSUtil

        Public Function YSUtil_MsgBox(ByVal prompt As String, Optional ByVal buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal title As String = "") As MsgBoxResult
            Return MsgBox(prompt, buttons, title)
        End Function

        ''' <summary>
        ''' Gives the page's tab pages and panels the page's own background colour.
        ''' </summary>
        Public Sub YSUtil_SetTheme(ByVal thePage As Control)
            SetPanelsBackColor(thePage, thePage.BackColor)
        End Sub

        Private Sub SetPanelsBackColor(ByVal parent As Control, ByVal color As Color)
            For Each child As Control In parent.Controls
                If TypeOf child Is Panel Then child.BackColor = color
                SetPanelsBackColor(child, color)
            Next
        End Sub

        ''' <summary>
        ''' Reads "key=text" lines from moduleName.lang beside this assembly (where it was loaded from,
        ''' when the host runs a shadow copy).
        ''' </summary>
        Public Sub YSUtil_LoadLanguageStrings(ByRef theStrings As Dictionary(Of String, String), ByVal moduleName As String)
            Dim fileName As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(New Uri(GetType(YSUtil).Assembly.CodeBase).LocalPath), moduleName & ".lang")
            Dim separator As Integer

            theStrings = New Dictionary(Of String, String)
            For Each line As String In System.IO.File.ReadAllLines(fileName)
                separator = line.IndexOf("="c)
                If separator > 0 Then theStrings(line.Substring(0, separator)) = line.Substring(separator + 1)
            Next
        End Sub

        ''' <summary>
        ''' The text stored under a control's name or a language string's number; "" when there is none.
        ''' </summary>
        Public Function YSUtil_GetHelpForControl(ByVal theTexts As Dictionary(Of String, String), ByVal theKey As Object) As String
            Dim text As String = ""
            If Not theTexts.TryGetValue(CStr(theKey), text) Then text = ""
            Return text
        End Function

        Public Function YSUtil_GetAppTitle() As String
            Return Application.ProductName
        End Function

        ''' <summary>
        ''' The application's data folder, per user or for all users, ending in "\".
        ''' </summary>
        Public Function YSUtil_GetAppDataFolder(ByVal allUsers As Boolean) As String
            Dim root As Environment.SpecialFolder = If(allUsers, Environment.SpecialFolder.CommonApplicationData, Environment.SpecialFolder.ApplicationData)
            Return Environment.GetFolderPath(root) & "\" & YSUtil_GetAppTitle() & "\"
        End Function

        ''' <summary>
        ''' Creates the folder and any missing parents; False when it cannot be made.
        ''' </summary>
        Public Function YSUtil_MakeFullPath(ByVal path As String) As Boolean
            Try
                System.IO.Directory.CreateDirectory(path)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Replaces each character that a Windows file name cannot hold with "_".
        ''' </summary>
        Public Function YSUtil_MakeValidFileName(ByVal name As String) As String
            For Each c As Char In "\/:*?""<>|"
                name = name.Replace(c, "_"c)
            Next
            Return name
        End Function

    End Module

End Namespace
