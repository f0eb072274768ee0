' The few globals and helpers of 002 that the two linked reports read, holding the data a test gives them. In 002
' they live in large modules (Startup_Shutdown, DB_Family_View_Single2, Roster_Module, DataRow_Retrieve_Data,
' DB_Common, Common_Dates, Report_Setup) that can't be compiled alone; these keep those members' behaviour.
Module ReportData

    ''' <summary>The rows OpenSV2 would have loaded ("QRY_1"); MaxRowSV2 is the last row's index.</summary>
    Public Stats_Rows As New DataTable("QRY_1")
    Public MaxRowSV2 As Integer = -1
    Public DtsetMV0 As New DataSet
    Public Report_person_id() As Integer

    Public Function ViewSV2(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        Dim v = Stats_Rows.Rows(Row_position).Item(Column_Name)
        If v Is DBNull.Value OrElse CStr(v) = "" Then Return Nothing
        Return v
    End Function

    Public Function Duty_Fix(ByVal Duty_in As String)
        Try
            Duty_Fix = Duty_in.Replace("%", " ")
        Catch ex As Exception
            Duty_Fix = Duty_in
        End Try
    End Function

    Public Function Mrow(ByVal Row As DataRow, ByVal Column_Name As String)
        If Row(Column_Name) Is DBNull.Value OrElse CStr(Row(Column_Name)) = "" Then Return Nothing
        Return Row(Column_Name)
    End Function

    Public Function Vrow(ByVal dt As Object) As Object
        If dt Is DBNull.Value OrElse dt Is Nothing OrElse CStr(dt) = "" Then Return Nothing
        Return dt
    End Function

    Public Function Date_Short_Time(s As String) As String
        If Len(s) = 0 Then Return ""
        Return CDate(s).ToString("dd/MM/yyyy")
    End Function

    ''' <summary>Restyles the sub report's text boxes only when a report font is chosen; none is in the tests.</summary>
    Public Sub setup_Sub_Report(ByVal frm As GrapeCity.ActiveReports.SectionReport)
    End Sub

End Module
