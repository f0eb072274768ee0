' Stand-in for the MailBee mail library (MailBee.Global, MailBeeException and the shared enums): library-wide settings.
Namespace MailBee

    ''' <summary>Library-wide settings. The key is kept as given; this stand-in has no licensing of its own.</summary>
    Public Class [Global]
        Public Shared Property LicenseKey As String
        Public Shared Property AutodetectPortAndSslMode As Boolean = True
    End Class

    ''' <summary>Base of the errors the stand-in raises; ErrorCode tells the kind (50 connection, 52 timeout, 5 cancelled).</summary>
    Public Class MailBeeException
        Inherits Exception
        Public ReadOnly Property ErrorCode As Integer
        Public Sub New(message As String, code As Integer, Optional inner As Exception = Nothing)
            MyBase.New(message, inner)
            ErrorCode = code
        End Sub
    End Class

    <Flags>
    Public Enum AuthenticationMethods
        None = 0
        Regular = 1
        SaslLogin = 8
        SaslPlain = 16
        SaslCramMD5 = 32
        SaslNtlm = 64
        SaslGssApi = 128
        SaslOAuth2 = 512
        SaslUserDefined = 1024
        All = 4095
    End Enum

    <Flags>
    Public Enum AuthenticationOptions
        None = 0
        PreferSimpleMethods = 4
    End Enum

End Namespace

Namespace MailBee.Security
    Public Enum SslStartupMode
        OnConnect = 0
        UseStartTls = 1
        UseStartTlsIfSupported = 2
        Manual = 3
    End Enum

    ''' <summary>Protocols, with the values of System.Security.Authentication.SslProtocols.</summary>
    <Flags>
    Public Enum SecurityProtocol
        Auto = 0
        Ssl2 = 12
        Ssl3 = 48
        Tls1 = 192
        Tls11 = 768
        Tls12 = 3072
    End Enum
End Namespace
