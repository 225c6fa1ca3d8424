Namespace Global.DistListManager.DistListManagerShared

    ''' <summary>
    ''' An Outlook folder as the page lists and saves it.
    ''' </summary>
    Public Class CFolder
        Public Name As String = ""
        Public EntryId As String = ""
        Public StoreId As String = ""
    End Class

    Public Class CExtendedMAPIProperties

        ''' <summary>
        ''' Shows every folder of every store under the prompt, to pick one or, with multiFolder, to
        ''' check several (pre-checked from folders). On OK folders holds exactly the picked folders,
        ''' keyed EntryId & ":" & StoreId, and True is returned; on Cancel folders is left as it was.
        ''' </summary>
        Public Function PickOutlookFolders(ByVal olApp As Microsoft.Office.Interop.Outlook.Application, ByVal multiFolder As Boolean, ByVal folders As Dictionary(Of String, CFolder), ByVal prompt As String, ByVal caption As String) As Boolean
            Dim found As New List(Of CFolder)
            Dim folderList As ListBox = If(multiFolder, New CheckedListBox() With {.CheckOnClick = True}, New ListBox())
            Dim buttons As New FlowLayoutPanel()
            Dim okButton As New Button()
            Dim cancelButton As New Button()
            Dim index As Integer

            AddFolders(found, folderList, olApp.GetNamespace("MAPI").Folders, "")
            For index = 0 To found.Count - 1
                If folders.ContainsKey(found(index).EntryId & ":" & found(index).StoreId) Then
                    If multiFolder Then CType(folderList, CheckedListBox).SetItemChecked(index, True) Else folderList.SelectedIndex = index
                End If
            Next

            Using dialog As New Form()
                dialog.Text = caption
                dialog.ClientSize = New Size(360, 300)
                dialog.FormBorderStyle = FormBorderStyle.FixedDialog
                dialog.StartPosition = FormStartPosition.CenterParent
                folderList.Dock = DockStyle.Fill
                okButton.Text = "OK"
                okButton.DialogResult = DialogResult.OK
                cancelButton.Text = "Cancel"
                cancelButton.DialogResult = DialogResult.Cancel
                buttons.Dock = DockStyle.Bottom
                buttons.FlowDirection = FlowDirection.RightToLeft
                buttons.Height = 34
                buttons.Controls.AddRange(New Control() {cancelButton, okButton})
                dialog.AcceptButton = okButton
                dialog.CancelButton = cancelButton
                dialog.Controls.AddRange(New Control() {folderList, New Label() With {.Text = prompt, .Dock = DockStyle.Top, .Height = 34}, buttons})

                If dialog.ShowDialog() <> DialogResult.OK Then Return False

                folders.Clear()
                For Each index In If(multiFolder, CType(folderList, CheckedListBox).CheckedIndices, CType(folderList.SelectedIndices, IEnumerable))
                    folders(found(index).EntryId & ":" & found(index).StoreId) = found(index)
                Next
            End Using
            Return True
        End Function

        Private Sub AddFolders(ByVal found As List(Of CFolder), ByVal folderList As ListBox, ByVal olFolders As List(Of Microsoft.Office.Interop.Outlook.MAPIFolder), ByVal parentPath As String)
            For Each olFolder As Microsoft.Office.Interop.Outlook.MAPIFolder In olFolders
                found.Add(New CFolder() With {.Name = olFolder.Name, .EntryId = olFolder.EntryID, .StoreId = olFolder.StoreID})
                folderList.Items.Add(parentPath & olFolder.Name)
                AddFolders(found, folderList, olFolder.Folders, parentPath & olFolder.Name & "\")
            Next
        End Sub

    End Class

    ''' <summary>
    ''' The distribution lists of a set of Outlook folders, each handed out as a Redemption.SafeDistList.
    ''' </summary>
    Public Class CDistListItems
        Private m_lists As New List(Of Microsoft.Office.Interop.Outlook.DistListItem)

        ''' <summary>
        ''' Collects the lists, whose names contain filter, of the given folders, or of every folder of
        ''' the namespace when folders is Nothing.
        ''' </summary>
        Public Sub Initialize(ByVal olNamespace As Microsoft.Office.Interop.Outlook.NameSpace, ByVal folders As Dictionary(Of String, CFolder), ByVal filter As String)
            m_lists.Clear()
            AddLists(olNamespace.Folders, folders, filter)
        End Sub

        Private Sub AddLists(ByVal olFolders As List(Of Microsoft.Office.Interop.Outlook.MAPIFolder), ByVal folders As Dictionary(Of String, CFolder), ByVal filter As String)
            For Each olFolder As Microsoft.Office.Interop.Outlook.MAPIFolder In olFolders
                If folders Is Nothing OrElse folders.ContainsKey(olFolder.EntryID & ":" & olFolder.StoreID) Then
                    m_lists.AddRange(olFolder.Items.Where(Function(list) list.DLName.Contains(filter)))
                End If
                AddLists(olFolder.Folders, folders, filter)
            Next
        End Sub

        Public Function Count() As Integer
            Return m_lists.Count
        End Function

        ''' <summary>
        ''' List index, counted from 0.
        ''' </summary>
        Public Function safeItem(ByVal index As Integer) As Redemption.SafeDistList
            Return New Redemption.SafeDistList() With {.Item = m_lists(index)}
        End Function

    End Class

End Namespace
