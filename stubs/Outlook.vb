' Stand-in for Outlook, the host program, in place of its interop assembly: not Outlook, just its
' stores, folders and distribution lists, read from a store file, with the members the page calls.
Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlDefaultFolders
        olFolderContacts = 10
    End Enum

    Public Enum OlSaveAsType
        olMSG = 3
    End Enum

    Public Class Application
        Private ReadOnly m_namespace As New [NameSpace]()

        ''' <summary>
        ''' Reads a store file of tab-separated lines, each belonging to the nearest line above it of
        ''' the kind before it: "store, StoreID, name", "folder, EntryID, name[, default]" (default:
        ''' the default Contacts folder), "list, name", "member, name, address".
        ''' </summary>
        Public Sub New(ByVal storeFile As String)
            Dim store As MAPIFolder = Nothing
            Dim folder As MAPIFolder = Nothing
            Dim list As DistListItem = Nothing

            For Each line As String In System.IO.File.ReadAllLines(storeFile)
                Dim fields() As String = line.Split(CChar(vbTab))
                Select Case fields(0)
                    Case "store"
                        store = New MAPIFolder(fields(2), fields(1), fields(1))
                        m_namespace.Folders.Add(store)
                    Case "folder"
                        folder = New MAPIFolder(fields(2), fields(1), store.StoreID)
                        store.Folders.Add(folder)
                        If fields.Length > 3 AndAlso fields(3) = "default" Then m_namespace.DefaultContacts = folder
                    Case "list"
                        list = New DistListItem() With {.DLName = fields(1)}
                        folder.Items.Add(list)
                    Case "member"
                        list.Members.Add(New Recipient() With {.Name = fields(1), .Address = fields(2)})
                End Select
            Next
        End Sub

        Public Function GetNamespace(ByVal type As String) As [NameSpace]
            Return m_namespace
        End Function
    End Class

    Public Class [NameSpace]
        Friend DefaultContacts As MAPIFolder

        ''' <summary>
        ''' The root folder of each store.
        ''' </summary>
        Public ReadOnly Property Folders As New List(Of MAPIFolder)

        ''' <summary>
        ''' Only the Contacts folder is kept; it is what the page asks for.
        ''' </summary>
        Public Function GetDefaultFolder(ByVal folderType As OlDefaultFolders) As MAPIFolder
            Return DefaultContacts
        End Function
    End Class

    Public Class MAPIFolder
        Public ReadOnly Property Name As String
        Public ReadOnly Property EntryID As String
        Public ReadOnly Property StoreID As String
        Public ReadOnly Property Folders As New List(Of MAPIFolder)
        Public ReadOnly Property Items As New List(Of DistListItem)

        Public Sub New(ByVal name As String, ByVal entryId As String, ByVal storeId As String)
            Me.Name = name
            Me.EntryID = entryId
            Me.StoreID = storeId
        End Sub
    End Class

    Public Class DistListItem
        Public Property DLName As String
        Friend ReadOnly Members As New List(Of Recipient)

        Public ReadOnly Property MemberCount As Integer
            Get
                Return Members.Count
            End Get
        End Property

        ''' <summary>
        ''' Member index, counted from 1.
        ''' </summary>
        Public Function GetMember(ByVal index As Integer) As Recipient
            Return Members(index - 1)
        End Function
    End Class

    Public Class Recipient
        Public Property Name As String
        Public Property Address As String
    End Class

End Namespace
