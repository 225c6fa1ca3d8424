' Stand-in for Redemption's safe Outlook objects: reads the Outlook stand-in's list; SaveAs writes the
' list in the stand-in's store-file lines, not as a real .msg file.
Namespace Redemption

    Public Class SafeDistList
        Public Property Item As Microsoft.Office.Interop.Outlook.DistListItem

        Public ReadOnly Property DLName As String
            Get
                Return Item.DLName
            End Get
        End Property

        Public ReadOnly Property MemberCount As Integer
            Get
                Return Item.MemberCount
            End Get
        End Property

        ''' <summary>
        ''' Member index, counted from 1.
        ''' </summary>
        Public Function GetMember(ByVal index As Integer) As SafeRecipient
            Dim member As Microsoft.Office.Interop.Outlook.Recipient = Item.GetMember(index)
            Return New SafeRecipient() With {.Name = member.Name, .Address = member.Address}
        End Function

        Public Sub SaveAs(ByVal path As String, ByVal type As Microsoft.Office.Interop.Outlook.OlSaveAsType)
            Dim lines As New List(Of String) From {"list" & vbTab & DLName}
            For index As Integer = 1 To MemberCount
                lines.Add("member" & vbTab & GetMember(index).Name & vbTab & GetMember(index).Address)
            Next
            System.IO.File.WriteAllLines(path, lines)
        End Sub
    End Class

    Public Class SafeRecipient
        Public Property Name As String
        Public Property Address As String
    End Class

End Namespace
