''' <summary>
''' Applies pending school-year changes from the shared grid Datagridview_Global to person records
''' and saves them, showing progress as it goes. When Cloud_Active is -1, Load opens an append
''' writer and Shown writes one line per applied change. FormClosing then closes the writer and
''' deletes the file if it is empty. On a network, rows whose family is locked are listed instead of
''' applied, and FormClosed defers Dispose until the dialog has ended.
''' </summary>
Public Class School_Year_Update
    Private Cloud_Writer As System.IO.StreamWriter
    Private Stream_File As String
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        Call InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub School_Year_Update_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Cloud_Active = -1 Then
            Try
                Cloud_Writer.Close()
                Cloud_Writer.Dispose()
                ' An empty file means no change was written; errors while closing or deleting are
                ' swallowed so closing always proceeds.
                If My.Computer.FileSystem.GetFileInfo(Stream_File).Length = 0 Then
                    System.IO.File.Delete(Stream_File)
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub School_Year_Update_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Cloud_Active = -1 Then
            Stream_File = Cloud_File_School_Year_Update()
            Cloud_Writer = New System.IO.StreamWriter(Stream_File, True)
        End If
    End Sub
    Private Sub School_Year_Update_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim next_time As Integer
        Try
            Dim error_check As Integer = Datagridview_Global.Rows.Count - 1
            ' With more than 6 rows the maximum shrinks by a fifth: 101 rows give 100 - 20 = 80,
            ' so the bar fills early and Value stops updating there.
            If error_check > 5 Then
                error_check = CInt(error_check - (error_check / 5))
            End If
            ProgressBar.Maximum = error_check
            locked_Listbox.Items.Clear()
            If Network = True Then
                Call OpenSV2("Tbl_locked_family_files")
            End If
            ' Taken before loading and saving, so the wait before closing is measured from the
            ' start of the run.
            next_time = timer()
            Call OpenSE("tbl_personal_details")
            Dim family As Integer
            Dim surname As Integer
            Dim model As Integer
            Dim test_double As Integer
            Dim Array_Records As Object
            For family = 0 To Datagridview_Global.Rows.Count - 1
                ' Column 5 = 1 marks a row still to apply; it is reset to 0 once applied, so a
                ' rerun skips it.
                If Datagridview_Global.Rows(family).Cells(5).Value = 1 Then
                    If Network = True Then
                        surname = CInt(Datagridview_Global.Rows(family).Cells(4).Value)
                        ' A family whose surname id is found in the locked table is listed by the
                        ' names in columns 0 and 1 and skipped, keeping its flag set.
                        If LRow2("surname_id=" & CStr(surname)).length > 0 Then
                            ListBuild(locked_Listbox, Datagridview_Global.Rows(family).Cells(0).Value & " " & Datagridview_Global.Rows(family).Cells(1).Value, Datagridview_Global.Rows(family).Cells(4).Value)
                            GoTo 100
                        End If
                    End If
                    model = CInt(Datagridview_Global.Rows(family).Cells(3).Value)
                    ' Val reads the leading number of the year cell and gives 0 for blank or
                    ' non-numeric text.
                    test_double = CInt(Val(Datagridview_Global.Rows(family).Cells(2).Value))
                    If Cloud_Active = -1 Then
                        Try
                            ' Records the person id and year separated by ☺; a failed write is
                            ' ignored so the update still proceeds.
                            Call Cloud_Writer.WriteLine(CStr(model) & "☺" & CStr(test_double))
                        Catch ex As Exception
                        End Try
                    End If

                    ' An empty match makes index 0 throw, which the outer Catch reports before
                    ' closing without reaching SaveSE.
                    Array_Records = Dtset_S_E.Tables("QRY_1").Select("person_id = " & model)
                    ' Nothing compares as 0 for an Integer, so a zero year takes the Else branch
                    ' and 0 is stored either way.
                    If test_double <> Nothing Then
                        Array_Records(0)("School_year") = (test_double)
                    Else
                        Array_Records(0)("School_year") = (0)
                    End If
                    Datagridview_Global.Rows(family).Cells(5).Value = 0
                    Call Individual_Tagging_TimeStamp(model, 11)
100:
                End If

                If family < ProgressBar.Maximum Then
                    ProgressBar.Value = family
                End If
                ProgressBar.Refresh()
            Next
            ' All changed rows are written back in one save after the loop.
            Call SaveSE()
            Dim new_time As Integer
            new_time = CInt(timer())
            ' Waits until timer() rises past the value taken before processing.
            Do Until new_time > next_time
                System.Windows.Forms.Application.DoEvents()
                new_time = CInt(timer())
            Loop
            System.Windows.Forms.Application.DoEvents()
            Me.Close()
        Catch ex As Exception
            Dim add_on As String = ""
            Call err("School year update", ex, add_on, 0)
            Me.Close()
        End Try

    End Sub

    Private Sub School_Year_Update_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
