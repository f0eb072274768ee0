' Stand-in for the MailBee mail library: the message's subject and plain-text body as 002 sets them on the Smtp object.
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
