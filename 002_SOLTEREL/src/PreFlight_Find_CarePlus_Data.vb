''' <summary>
''' Filters the people in Master_Table down to those that match a set of care plus criteria, running
''' once when the dialog is shown and then closing itself. On Shown, the filter values come from one
''' of six report modules, chosen by CarePlus_Filters_To_Get, together with the date filters. An
''' active-people query is opened, and when filters are active one further query is opened for each
''' filter in use. Make_tables then copies Master_Table into Temp_Table and empties it, and each
''' copied row is added back only if it passes every check. Master_Table must be filled before the
''' dialog is shown, and callers read the result from it afterwards.
''' </summary>
Public Class PreFlight_Find_CarePlus_Data
    ''' <summary>
    ''' Holds the copy of Master_Table's rows made by Make_tables; the Shown loop reads people from
    ''' here while Master_Table is being refilled.
    ''' </summary>
    Dim Temp_Table As New DataTable
    ''' <summary>
    ''' Starts as an empty array (UBound -1), which means no procedure filter; the filter retrieval
    ''' call in Shown receives it.
    ''' </summary>
    Dim Procedure_id(-1) As Integer

    ''' <summary>
    ''' The two scale calls bracket InitializeComponent, so one runs before the designer controls
    ''' exist and the other after they do.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub PreFlight_Find_CarePlus_Data_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Sub Make_tables()

        ' Any failing statement is skipped and the next one runs, so a row that cannot be copied
        ' is simply missing from Temp_Table, and it is lost once Master_Table is emptied below.
        On Error Resume Next

        Temp_Table.Columns.Clear()
        ' Reset also drops any rows left from an earlier run, so the snapshot holds only the
        ' current Master_Table contents.
        Temp_Table.Reset()

        Temp_Table.Columns.Add("Surname", GetType(System.String))
        Temp_Table.Columns.Add("Name", GetType(System.String))
        Temp_Table.Columns.Add("surname_id", GetType(System.Int32))
        Temp_Table.Columns.Add("Person_id", GetType(System.Int32))
        Temp_Table.Columns.Add("Position", GetType(System.Int32))

        ' Values are copied by position 0 to 4, so Master_Table's first five columns must be in
        ' the order Surname, Name, surname_id, Person_id, Position to fit the typed columns above.
        For Y = 0 To Master_Table.Rows.Count - 1
            Temp_Table.Rows.Add(Master_Table.Rows(Y)(0), Master_Table.Rows(Y)(1), Master_Table.Rows(Y)(2), Master_Table.Rows(Y)(3), Master_Table.Rows(Y)(4))
        Next


        ' Master_Table is emptied but keeps the same five-column layout; the Shown loop adds back
        ' only the rows that pass the filters.
        Master_Table.Columns.Clear()
        Master_Table.Reset()

        Master_Table.Columns.Add("Surname", GetType(System.String))
        Master_Table.Columns.Add("Name", GetType(System.String))
        Master_Table.Columns.Add("surname_id", GetType(System.Int32))
        Master_Table.Columns.Add("Person_id", GetType(System.Int32))
        Master_Table.Columns.Add("Position", GetType(System.Int32))

    End Sub

    Private Sub PreFlight_Find_CarePlus_Data_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try

            Dim Latest_Application_Date_From_Text As String = ""
            Dim Latest_Application_Date_To_Text As String = ""
            Dim Latest_Referee_Date_From_Text As String = ""
            Dim Latest_Referee_Date_To_Text As String = ""
            Dim Latest_Incident_Date_From_Text As String = ""
            Dim Latest_Incident_Date_To_Text As String = ""
            Dim Latest_Event_Date_From_Text As String = ""
            Dim Latest_Event_Date_To_Text As String = ""

            Dim compliance_id As Integer
            Dim filters_active As Integer
            Dim risk_filter As Integer
            Dim status_filter As Integer
            Dim reviews_filter As Integer
            Dim incidents_filter As Integer

            Dim Latest_Application_Date_Count As Integer
            Dim Latest_Referee_Date_Count As Integer
            Dim Latest_Incident_Date_Count As Integer
            Dim Latest_Event_Date_Count As Integer

            Dim Search_Pointer As Integer
            Dim Status_Pointer As Integer
            Dim reviews_Pointer As Integer
            Dim incidents_Pointer As Integer
            Dim Procedure_Pointer As Integer
            Dim Procedure_Apply As Integer
            Dim Application_Pointer As Integer
            Dim Referee_Pointer As Integer
            Dim Incident_Pointer As Integer
            Dim Event_Pointer As Integer


            ' There is no Case Else, so any other value leaves every filter local at zero and
            ' Procedure_id unchanged; filters_active then stays 0 and only the care plus data
            ' check applies.
            Select Case CarePlus_Filters_To_Get

                Case 1
                    Build_Report_Module.Retrieve_Build_Report_Filters(compliance_id, filters_active, risk_filter, status_filter, reviews_filter, incidents_filter, Procedure_id)

                Case 2
                    Build_Standard_Report_Module.Retrieve_Build_Standard_Filters(compliance_id, filters_active, risk_filter, status_filter, reviews_filter, incidents_filter, Procedure_id)

                Case 3
                    CarePlus_Filters.Retrieve_Build_Filters(compliance_id, filters_active, risk_filter, status_filter, reviews_filter, incidents_filter, Procedure_id)

                Case 4
                    Build_Column_Module.Retrieve_Build_Column_Filters(compliance_id, filters_active, risk_filter, status_filter, reviews_filter, incidents_filter, Procedure_id)

                Case 5
                    Build_Export_Module.Retrieve_Build_Export_Filters(compliance_id, filters_active, risk_filter, status_filter, reviews_filter, incidents_filter, Procedure_id)

                Case 6
                    Build_Expired_Module.Retrieve_Build_Expired_Events_Filters(compliance_id, filters_active, risk_filter, status_filter, reviews_filter, incidents_filter, Procedure_id)


            End Select

            ' The date counts and texts filled here are used only when CarePlus_Date_Filter_Active
            ' is true.
            Retrieve_CarePlus_Date_Filters(Latest_Application_Date_Count, Latest_Referee_Date_Count, Latest_Incident_Date_Count, Latest_Event_Date_Count, Latest_Application_Date_From_Text, Latest_Application_Date_To_Text, _
                                                         Latest_Referee_Date_From_Text, Latest_Referee_Date_To_Text, Latest_Incident_Date_From_Text, Latest_Incident_Date_To_Text, Latest_Event_Date_From_Text, Latest_Event_Date_To_Text)


            ' USE A QUERY TO RETRIEVE THE LATEST APPLICATION RECORD, REFEREE RECORD, INCIDENT RECORD AND EVENT RECORD FOR ALL THE CARE PLUS CHILDREN
            DB_Family_View_Single.OpenSV("[tbl_careplus_store_active_people] WHERE [compliance_id]=" & compliance_id)

            ' Comparing an Integer with True converts True to -1, so only a value of -1 turns the
            ' filters on; a value of 1 does not.
            If filters_active = True Then


                Dim Search_String(-1) As String
                ' Starting at -1 puts the first query at index 0. Each filter in use grows the
                ' array by one and records its slot in its own pointer, and the loop below later
                ' reads that slot back through M_Table_Row.
                Dim String_Pointer As Integer = -1

                ' RETRIEVE THE CHILDREN BY CARE PLUS RISK FILTER
                If risk_filter > 0 Then

                    String_Pointer = String_Pointer + 1
                    ReDim Preserve Search_String(String_Pointer)
                    Status_Pointer = String_Pointer
                    Search_String(String_Pointer) = "SELECT * FROM [tbl_careplus_store_risk] WHERE [compliance_id]=" & compliance_id

                End If


                ' RETRIEVE THE CHILDREN BY CARE PLUS STATUS FILTER
                If status_filter > 0 Then

                    ' Example: with only the status and reviews filters set, status takes index 0
                    ' and reviews index 1, so Status_Pointer is 0, reviews_Pointer is 1, and
                    ' Search_String holds two queries.
                    String_Pointer = String_Pointer + 1
                    ReDim Preserve Search_String(String_Pointer)
                    Status_Pointer = String_Pointer
                    Search_String(String_Pointer) = "SELECT * FROM [tbl_careplus_store_status] WHERE [compliance_id]=" & compliance_id

                End If

                If reviews_filter > 0 Then

                    String_Pointer = String_Pointer + 1
                    ReDim Preserve Search_String(String_Pointer)
                    reviews_Pointer = String_Pointer
                    Search_String(String_Pointer) = "SELECT * FROM [tbl_careplus_store_reviews] WHERE [compliance_id]=" & compliance_id

                End If

                If incidents_filter > 0 Then

                    String_Pointer = String_Pointer + 1
                    ReDim Preserve Search_String(String_Pointer)
                    incidents_Pointer = String_Pointer
                    Search_String(String_Pointer) = "SELECT * FROM [qry_careplus_incident_filters] WHERE [compliance_id]=" & compliance_id

                End If

                ' A non-empty Procedure_id adds one query that covers every procedure; the loop
                ' tests each id against this single result.
                If UBound(Procedure_id) > -1 Then

                    String_Pointer = String_Pointer + 1
                    ReDim Preserve Search_String(String_Pointer)
                    Procedure_Pointer = String_Pointer
                    Search_String(String_Pointer) = "SELECT * FROM [tbl_careplus_store_procedure] WHERE [compliance_id]=" & compliance_id
                    ' Procedure_Apply marks that the procedure query exists, because the loop
                    ' cannot tell from Procedure_Pointer alone, which is 0 both when unset and
                    ' when the query sits at index 0.
                    Procedure_Apply = -1

                End If


                If CarePlus_Date_Filter_Active = True Then

                    ' As with filters_active, a count counts as set only when it equals -1; each
                    ' set range adds one query for its own table.
                    If Latest_Application_Date_Count = True Then
                        String_Pointer = String_Pointer + 1
                        ReDim Preserve Search_String(String_Pointer)
                        Application_Pointer = String_Pointer
                        ' The from and to texts are placed between # delimiters as date literals,
                        ' so they must be in a format the database parses; both ends are
                        ' inclusive.
                        Search_String(String_Pointer) = "SELECT * FROM [tbl_careplus_application_records] WHERE [compliance_id]=" & compliance_id & " AND (([application_date] >=#" & Latest_Application_Date_From_Text & "#) AND ([application_date] <= #" & Latest_Application_Date_To_Text & "#));"
                    End If

                    If Latest_Referee_Date_Count = True Then
                        String_Pointer = String_Pointer + 1
                        ReDim Preserve Search_String(String_Pointer)
                        Referee_Pointer = String_Pointer
                        Search_String(String_Pointer) = "SELECT * FROM [tbl_careplus_referee_records] WHERE [compliance_id]=" & compliance_id & " AND (([referee_date] >=#" & Latest_Referee_Date_From_Text & "#) AND ([referee_date] <= #" & Latest_Referee_Date_To_Text & "#));"
                    End If

                    If Latest_Incident_Date_Count = True Then
                        String_Pointer = String_Pointer + 1
                        ReDim Preserve Search_String(String_Pointer)
                        Incident_Pointer = String_Pointer
                        Search_String(String_Pointer) = "SELECT * FROM [tbl_careplus_incident_records] WHERE [compliance_id]=" & compliance_id & " AND (([incident_date] >=#" & Latest_Incident_Date_From_Text & "#) AND ([incident_date] <= #" & Latest_Incident_Date_To_Text & "#));"
                    End If

                    If Latest_Event_Date_Count = True Then
                        String_Pointer = String_Pointer + 1
                        ReDim Preserve Search_String(String_Pointer)
                        Event_Pointer = String_Pointer
                        Search_String(String_Pointer) = "SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & compliance_id & " AND (([event_date] >=#" & Latest_Event_Date_From_Text & "#) AND ([event_date] <= #" & Latest_Event_Date_To_Text & "#));"
                    End If

                End If

                ' OPEN THE DATABASE BASED ON THE LIST OF FILTERS SELECTED
                DB_Family_View_Multiple.OpenMV(Search_String)

            End If

            ' MAKE THE TABLE
            Make_tables()

            ' Reads from the snapshot rather than from Master_Table, because Master_Table was
            ' emptied by Make_tables and is refilled inside this loop.
            For y = 0 To Temp_Table.Rows.Count - 1

                Dim person_id As Integer
                Dim Search_Result As Object
                ' Column 3 is Person_id; the value is used as criteria in each lookup below.
                person_id = Temp_Table.Rows(y)(3)

                ' Looks the person up among the active-people data opened above; an empty result
                ' means the person has no care plus record.
                Search_Result = LRow("person_id=" & person_id)

                ' With option 0, people without care plus data are dropped and the rest go through
                ' the filters. With any other value only people without data are kept, and they
                ' are added straight away at label 90 without any filter check.
                If No_Care_Plus_Data_Option = 0 Then
                    If Search_Result.length = 0 Then GoTo 100
                Else
                    If Not Search_Result.length = 0 Then GoTo 100
                    GoTo 90
                End If

                ' The filters are combined with AND: the first one a person fails jumps to label
                ' 100, so that person is not added.
                If filters_active = True Then

                    ' RETRIEVE THE CHILDREN BY CARE PLUS RISK FILTER
                    If risk_filter > 0 Then

                        Search_Result = M_Table_Row(Search_Pointer, "person_id=" & person_id & " AND Risk_id =" & risk_filter)
                        If Search_Result.length = 0 Then GoTo 100

                    End If

                    ' RETRIEVE THE CHILDREN BY CARE PLUS STATUS FILTER
                    If status_filter > 0 Then

                        ' The person needs a row in the status query with a matching Status_id;
                        ' the other single-value filters below follow the same pattern against
                        ' their own query slot.
                        Search_Result = M_Table_Row(Status_Pointer, "person_id=" & person_id & " AND Status_id =" & status_filter)
                        If Search_Result.length = 0 Then GoTo 100

                    End If

                    If reviews_filter > 0 Then

                        Search_Result = M_Table_Row(reviews_Pointer, "person_id=" & person_id & " AND Reviews_id =" & reviews_filter)
                        If Search_Result.length = 0 Then GoTo 100

                    End If

                    If incidents_filter > 0 Then

                        Search_Result = M_Table_Row(incidents_Pointer, "person_id=" & person_id & " AND Incident_status =" & incidents_filter)
                        If Search_Result.length = 0 Then GoTo 100

                    End If

                    ' Unlike the other filters, procedures are combined with OR. Example: with ids
                    ' 3 and 7, a person who has a row for 7 but not 3 passes, and the loop stops
                    ' at the first match.
                    If Procedure_Apply = -1 Then
                        Dim Procedure_Match As Integer = 0
                        For X = 0 To UBound(Procedure_id)
                            Search_Result = M_Table_Row(Procedure_Pointer, "person_id=" & person_id & " AND Procedure_id =" & Procedure_id(X))
                            If Search_Result.length > 0 Then
                                Procedure_Match = -1
                                Exit For
                            End If
                        Next

                        If Procedure_Match = 0 Then GoTo 100

                    End If

                    ' RETRIEVE THE CHILDREN BY ANY CARE PLUS DATE RANGES

                    If CarePlus_Date_Filter_Active = True Then
                        ' A date filter passes when the person has at least one row inside that
                        ' range, since the range itself was already applied in the query.
                        If Latest_Application_Date_Count = True Then

                            Search_Result = M_Table_Row(Application_Pointer, "person_id=" & person_id)

                            If Search_Result.length = 0 Then GoTo 100
                        End If
                        If Latest_Referee_Date_Count = True Then

                            Search_Result = M_Table_Row(Referee_Pointer, "person_id=" & person_id)

                            If Search_Result.length = 0 Then GoTo 100
                        End If

                        If Latest_Incident_Date_Count = True Then

                            Search_Result = M_Table_Row(Incident_Pointer, "person_id=" & person_id)

                            If Search_Result.length = 0 Then GoTo 100
                        End If

                        If Latest_Event_Date_Count = True Then

                            Search_Result = M_Table_Row(Event_Pointer, "person_id=" & person_id)

                            If Search_Result.length = 0 Then GoTo 100
                        End If


                    End If

                End If

90:

                ' Label 90 lands here; the row goes back into Master_Table with the same five
                ' values, in the same order, that it had before.
                Master_Table.Rows.Add(Temp_Table.Rows(y)(0), Temp_Table.Rows(y)(1), Temp_Table.Rows(y)(2), Temp_Table.Rows(y)(3), Temp_Table.Rows(y)(4))

100:

            Next


            ' Ends the dialog once filtering ends; the result is left in Master_Table for the
            ' caller. Its DialogResult ends it also before the window manager has activated it (Mono's
            ' Close does nothing while its owner, a dialog too, is still the active window).
            DialogResult = DialogResult.Cancel : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown

        Catch ex As Exception
            ' The routine name is left empty; err is given the handler's label and the exception,
            ' and the dialog is not closed on this path.
            Dim routine As String = ""
            Call err("Child Safe Load Data via Child Safe Filters", ex, routine, 0)
        End Try

    End Sub

End Class
