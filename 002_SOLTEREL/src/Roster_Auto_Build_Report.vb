''' <summary>
''' The auto-built roster's participation report (1100): one page holding Roster_Auto_build_Report_Sub, which
''' reads the participation query with the filters the roster builder left in PassA to PassD.
''' </summary>
Public Class Roster_Auto_Build_Report
    Inherits People_List_Report

    Private done As Boolean

    Public Sub New()
        MyBase.New(2, 1, New Integer() {}, Function() New Roster_Auto_build_Report_Sub)
    End Sub

    Protected Overrides Sub Open_Tables()
    End Sub

    ''' <summary>One row: the sub report lists the whole roster.</summary>
    Protected Overrides Function Next_Row() As Boolean
        If done Then Return False
        done = True
        Return True
    End Function
End Class
