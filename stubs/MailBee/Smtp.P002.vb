' Stand-in for the MailBee mail library: the members 002 calls beyond the others' (the subject and plain-text body set on Smtp, removing an attachment by name).
Namespace MailBee.SmtpMail
    Partial Public Class Smtp
        Public Property Subject As String
            Get
                Return Message.Subject
            End Get
            Set(value As String)
                Message.Subject = value
            End Set
        End Property

        Public Property BodyPlainText As String
            Get
                Return Message.BodyPlainText
            End Get
            Set(value As String)
                Message.BodyPlainText = value
            End Set
        End Property
    End Class
End Namespace

Namespace MailBee.Mime
    Partial Public Class AttachmentCollection
        ''' <summary>Removes the attachments with this file name (the name as attached, without its folder).</summary>
        Public Overloads Sub Remove(fileName As String)
            For i As Integer = Count - 1 To 0 Step -1
                If String.Equals(Me(i).Filename, IO.Path.GetFileName(fileName), StringComparison.OrdinalIgnoreCase) Then RemoveAt(i)
            Next
        End Sub
    End Class
End Namespace
