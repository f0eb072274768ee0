' Stand-in for the MailBee mail library: Smtp.Dispose, which 003's monitor and email code call after a send.
Namespace MailBee.SmtpMail
    Partial Public Class Smtp
        ''' <summary>Each send closes its own connection; Dispose stops one still going.</summary>
        Public Sub Dispose()
            Abort()
        End Sub
    End Class
End Namespace
