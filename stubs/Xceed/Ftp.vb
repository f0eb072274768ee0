' Stand-in for Xceed.Ftp: only the licence key that the programs set at start (the stand-in needs none).
Namespace Xceed.Ftp

    Public Class Licenser
        Public Shared Property LicenseKey As String
    End Class

End Namespace
