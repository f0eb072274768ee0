Partial Public Class Section_Sms
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Setup objects"

#End Region

End Class
