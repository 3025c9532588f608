' Stands in for Microsoft.Office.Interop.Outlook (the Outlook mail program driven by automation).
' A plain stand-in: a mail item keeps what the program writes into it, and Send puts it among the
' sent items and writes it as plain text into the Outbox folder of the temporary folder. The
' contacts folder is empty: there is no address book here.
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Enum OlDefaultFolders
        olFolderContacts = 10
    End Enum

    <System.Runtime.InteropServices.ProgId("Outlook.Application")>
    Public Class Application
        ''' <summary>Every mail item sent in this run, in the order sent.</summary>
        Public Shared ReadOnly SentItems As New List(Of MailItem)

        Public Function CreateItem(ByVal ItemType As OlItemType) As Object
            Return New MailItem
        End Function

        Public Function GetNamespace(ByVal Type As String) As [NameSpace]
            Return New [NameSpace]
        End Function
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class [NameSpace]
        Public Function GetDefaultFolder(ByVal FolderType As OlDefaultFolders) As MAPIFolder
            Return New MAPIFolder
        End Function
    End Class

    Public Class MAPIFolder
        Public ReadOnly Items As New Items
    End Class

    Public Class Items
        Private ReadOnly List As New List(Of Object)

        Public Sub Sort(ByVal [Property] As String, Optional ByVal Descending As Object = Nothing)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function Item(ByVal Index As Object) As Object
            Return List(CInt(Index) - 1)
        End Function
    End Class

    Public Class ContactItem
        Public FirstName As String = ""
        Public Email1Address As String = ""
        Public CompanyName As String = ""
        Public BusinessTelephoneNumber As String = ""
    End Class

    Public Class MailItem
        Public [To] As String = ""
        Public CC As String = ""
        Public BCC As String = ""
        Public Subject As String = ""
        Public Body As String = ""
        Public ReadOnly Attachments As New Attachments

        ''' <summary>Keeps the mail among the sent items and writes it to the Outbox folder.</summary>
        Public Sub Send()
            Application.SentItems.Add(Me)
            Dim Folder = Path.Combine(Path.GetTempPath(), "Outbox")
            Directory.CreateDirectory(Folder)
            Dim Text As New StringBuilder
            Text.AppendLine("To: " & [To]).AppendLine("CC: " & CC).AppendLine("Subject: " & Subject)
            For Each Attached In Attachments.Files
                Text.AppendLine("Attachment: " & Attached)
            Next
            Text.AppendLine().Append(Body)
            File.WriteAllText(Path.Combine(Folder, "Mail" & Application.SentItems.Count & "_" & DateTime.Now.ToString("yyyyMMddHHmmssfff") & ".txt"), Text.ToString())
        End Sub

    End Class

    Public Class Attachments
        Public ReadOnly Files As New List(Of String)

        Public Function Add(ByVal Source As Object, Optional ByVal Type As Object = Nothing, Optional ByVal Position As Object = Nothing, Optional ByVal DisplayName As Object = Nothing) As Object
            Files.Add(CStr(Source))
            Return Source
        End Function
    End Class
End Namespace
