''' <summary>
''' Builds a short family label from a surname ID: the family head's name, at most one partner name,
''' and a " (Name)" suffix for the person given by gv_id. Find_Family_Details reads live queries
''' through the SV3 and SV4 views. Find_Family_Details_for_Report filters the already loaded
''' DtsetMV0 tables "G" and "H" and shortens given names to their first character. Both functions
''' read the family rows in the order they are returned.
''' </summary>
Module Registry_Common
    ''' <summary>
    ''' The default opt of -1, and 0 or 1, add the header suffix, and 2 or more leave it out. Opt -1
    ''' or 2 joins the two names with " &amp;&amp; " and any other value with " &amp; ". A surname
    ''' ID with no rows gives "".
    ''' </summary>
    Public Function Find_Family_Details(id As Integer, gv_id As Integer, Optional opt As Integer = -1) As String
        Dim str As String
        Dim iii As Integer
        Dim family_id As Integer
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer

        Dim header As String = ""

        If opt < 2 Then
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [Qry_Registry_Connect_People] WHERE [surname_ID]=" & id & " AND [Person_id] =" & gv_id & ";")

            ' MaxRowSV3 is the last row index, so -1 means no match; iii is never assigned, so the
            ' name is read from row 0.
            If MaxRowSV3 > -1 Then
                header = " (" & DB_Family_View_Single3.ViewSV3("Name", iii) & ")"
            End If
        End If

        Dim sql = "SELECT * FROM [qry_Pastoral_address_book_include_decease] where [Surname_ID]= " & id & ";"

        Dim flag As Integer

        Dim mine As String = ""
        Dim mine2 As String
        Dim mine3 As String
        Dim mine4 As String
        DB_Family_View_Single4.OpenSV4(sql)

        flag = 0

        ' Only the first two rows decide the result. If the first row's position1 is not 1, that
        ' row is returned on its own; otherwise it becomes the head, and the second row either
        ' ends the label (another position1 of 1 or a different surname_id) or is appended as the
        ' partner.
        For j = 0 To MaxRowSV4
            If flag = 1 Then
                m = -1
                If (DB_Family_View_Single4.ViewSV4("position1", j) = 1) Or (family_id <> DB_Family_View_Single4.ViewSV4("surname_id", j)) Then
                    Return mine & header
                Else
                    ' Example: rows (position1 1, Name A) then (position1 2, same surname_id, Name
                    ' B) give mine & " && " & B & header for opt -1, and mine & " & " & B & header
                    ' for opt 1.
                    If opt = -1 Or opt = 2 Then ' Sep with "&&" unless opt =1
                        Return (mine & " && " & DB_Family_View_Single4.ViewSVL4("Name", j)) & header
                    Else
                        Return (mine & " & " & DB_Family_View_Single4.ViewSVL4("Name", j)) & header
                    End If
                End If
            ElseIf (DB_Family_View_Single4.ViewSV4("position1", j) = 1) Then   ' find '1.'=first person (first person is '1'
                mine = DB_Family_View_Single4.ViewSV4("Surname", j) & " " & DB_Family_View_Single4.ViewSVL4("Name", j)
                mine2 = DB_Family_View_Single4.ViewSV4("Surname", j) & " " & DB_Family_View_Single4.ViewSV4("Name", j)
                mine3 = DB_Family_View_Single4.ViewSV4("Surname", j)
                mine4 = DB_Family_View_Single4.ViewSVL4("Name", j)
                family_id = DB_Family_View_Single4.ViewSV4("Surname_id", j)
                flag = 1
            ElseIf m = 0 Then
                str = DB_Family_View_Single4.ViewSV4("Surname", j) & " " & DB_Family_View_Single4.ViewSVL4("Name", j) & header
                Return str
            End If
            m = 0
        Next
        ' With flag set this is a single-person family; flag 0 here only happens when the query
        ' returned no rows.
        If flag = 1 Then
            Return (mine & header)
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Same row logic as Find_Family_Details, but it filters in-memory tables with
    ''' DataTable.Select, always adds the header whatever opt is, and joins the names with " &amp; "
    ''' in both opt branches.
    ''' </summary>
    Public Function Find_Family_Details_for_Report(id As Integer, gv_id As Integer, Optional opt As Integer = -1) As String
        ' A runtime error skips to the following statement instead of being raised, so the
        ' function carries on with whatever values were already set.
        On Error Resume Next

        Dim iii As Integer
        Dim find() As DataRow
        Dim person_name As String
        Dim family_id As Integer
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer


        Dim header As String = ""


        ' Find myself name for header
        find = DtsetMV0.Tables("G").Select("[surname_ID]=" & id & " AND [Person_id] =" & gv_id)

        If find.length > 0 Then
            header = " (" & Vrow(find(0).Item("Name")) & ")"
        End If


        find = DtsetMV0.Tables("H").Select("[Surname_ID]= " & id)
        If find.length = 0 Then
            Return ""
        Else
            Dim flag As Integer

            Dim mine As String = ""
            Dim mine2 As String
            Dim mine3 As String
            Dim mine4 As String
            flag = 0

            For j = 0 To DtsetMV0.Tables("H").Rows.Count - 1
                If flag = 1 Then
                    m = -1
                    If (Vrow(find(j).Item("position1")) = 1) Or (family_id <> Vrow(find(j).Item("surname_id"))) Then
                        Return mine & header
                    Else
                        If opt = -1 Or opt = 2 Then
                            ' Example: head Surname "Smith", Name "John", then partner Name "Mary"
                            ' gives "Smith J & M" followed by the header.
                            Return (mine & " & " & Microsoft.VisualBasic.Left(Vrow(find(j).Item("Name")), 1)) & header
                        Else
                            Return mine & " & " & Microsoft.VisualBasic.Left(Vrow(find(j).Item("Name")), 1) & header
                        End If
                    End If
                ElseIf (Vrow(find(j).Item("position1")) = 1) Then   ' find '1.'=Male (Male is '1')
                    mine = Vrow(find(j).Item("Surname")) & " " & Microsoft.VisualBasic.Left(Vrow(find(j).Item("Name")), 1)
                    mine2 = Vrow(find(j).Item("Surname")) & " " & Vrow(find(j).Item("Name"))
                    mine3 = Vrow(find(j).Item("Surname"))
                    mine4 = Vrow(find(j).Item("Name"))
                    family_id = Vrow(find(j).Item("Surname_id"))
                    flag = 1
                ElseIf m = 0 Then
                    ' A first row that is not the head is returned alone, with its given name cut
                    ' to the initial.
                    Return Vrow(find(j).Item("Surname")) & " " & Microsoft.VisualBasic.Left(Vrow(find(j).Item("Name")), 1) & header
                End If
                m = 0
            Next


            If flag = 1 Then
                Return (mine & header)
            Else
                Return ""
            End If


        End If
    End Function
End Module
