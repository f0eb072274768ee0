''' <summary>
''' The borrowers' library report (1019, the Library's report tree): a row per person of Master_Table who has rows in the
''' sections ticked in PreFight_Library_Person (pass4 on loan, pass5 over due, pass6 reserved, pass7 history), with the
''' second layout's sub reports (Library_2_personal_on_loan, _overdue, _reserved and _history). Those read the library's
''' rows from Dtset_S_V, Dtset_S_V2 and Dtset_S_V3, loaded once here, for the row's person in pass1.
''' </summary>
Public Class Library_2_Personal_Report
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {},
                   Function() If(pass4 = -1 AndAlso Has_Rows(Dtset_S_V), New Library_2_personal_on_loan, Nothing),
                   Function() If(pass5 = -1 AndAlso Has_Rows(Dtset_S_V), New Library_2_personal_overdue, Nothing),
                   Function() If(pass6 = -1 AndAlso Has_Rows(Dtset_S_V2), New Library_2_personal_reserved, Nothing),
                   Function() If(pass7 = -1 AndAlso Has_Rows(Dtset_S_V3), New Library_2_personal_history, Nothing))
    End Sub

    Private Shared Function Has_Rows(data As DataSet) As Boolean
        Return data.Tables(0).Select("Person_id=" & pass1).Length > 0
    End Function

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        OpenSV("SELECT * FROM [qry_library_on_loan] where [library_id] = " & library_id & PassB & ";")
        OpenSV2("SELECT * FROM [qry_library_reserved_load] where [library_id] = " & library_id & PassC & ";")
        OpenSV3("SELECT * FROM [qry_library_asset_history] where [library_id] = " & library_id & PassB & ";")
    End Sub

    ''' <summary>The next person with rows in a ticked section; pass1 is that person.</summary>
    Protected Overrides Function Next_Row() As Boolean
        Do
            If Not MyBase.Next_Row() Then Return False
            pass1 = Report_person_id(0)
        Loop Until ((pass4 = -1 Or pass5 = -1) AndAlso Has_Rows(Dtset_S_V)) OrElse (pass6 = -1 AndAlso Has_Rows(Dtset_S_V2)) OrElse (pass7 = -1 AndAlso Has_Rows(Dtset_S_V3))
        Return True
    End Function
End Class
