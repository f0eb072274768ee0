' Stand-in for MailBee (members 004 RalvoZo calls beyond 006's): the Smtp object's own subject and plain-text body.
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
