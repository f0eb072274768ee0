' Lists the saved roster history files, both e-mailed and printed, and shows the chosen one in the
' report viewer. On load, history IDs come from the two history queries and get a list entry only
' when a matching .ehs or .phs file exists in Roster_History_Path; any file of those types with no
' list entry is then deleted. Picking an entry in either list clears the other list's selection
' and loads a temporary copy of that file into Viewer1. Remove deletes the selected record's query
' rows, its file and its list entry, then moves the selection to whichever list still has items.
Imports System.IO

Public Class Roster_History

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        Me.Close()

    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        Call Help_Setup.LoadHelpButton(Me.Tag)

    End Sub

    Private Sub Roster_History_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    Private Sub Roster_History_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Call Help_Setup.LoadHelpKey(e, Me.Tag)

    End Sub

    ''' <summary>
    ''' Scaling is set to automatic before the designer builds the controls and rescaled once they
    ''' exist, so the order around InitializeComponent matters.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me) ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Roster_History_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim View_Help_ID As Integer
        Dim View_Date_Time As String
        Dim Flag As Integer
        Dim Help_Help_ID As Integer

        Dim SV_ss As Integer
        Dim i As Integer

        Try

            Call Help_Setup.LoadHelp(Me)

            ' Toolbar buttons are removed by key, so a key missing from the viewer's toolbar
            ' simply removes nothing.
            Me.Viewer1.toolBar.toolStrip.Items.RemoveByKey("cancelButton")
            Me.Viewer1.toolBar.toolStrip.Items.RemoveByKey("tsbRefresh")
            Me.Viewer1.toolBar.toolStrip.Items.RemoveByKey("tsbDefault")
            Me.Viewer1.toolBar.toolStrip.Items.RemoveByKey("tsbBackToParent")
            Me.Viewer1.toolBar.toolStrip.Items.RemoveByKey("tsSep2")

            Me.Viewer1.MouseMode = GrapeCity.Viewer.Common.Model.MouseMode.Pan

            Call OpenSV("qry_roster_email_history")

            ' A row is listed only if its history file is still on disk, so database rows whose
            ' file is gone never appear.
            For SV_ss = 0 To MaxRowSV
                View_Help_ID = ViewSV("email_history_id", SV_ss)
                If File.Exists(Roster_History_Path & View_Help_ID & ".ehs") Then
                    View_Date_Time = Date_short_AND_Time(ViewSV("Record", SV_ss))
                    Call ListBuild(Me.Email_S, View_Date_Time, View_Help_ID)
                End If
            Next

            Call OpenSV("qry_roster_print_history")

            For SV_ss = 0 To MaxRowSV
                View_Help_ID = ViewSV("print_history_id", SV_ss)
                If File.Exists(Roster_History_Path & View_Help_ID & ".phs") Then
                    View_Date_Time = Date_short_AND_Time(ViewSV("Record", SV_ss))
                    Call ListBuild(Me.Printer_S, View_Date_Time, View_Help_ID)
                End If
            Next

            ' Cleanup pass: any .phs file whose number matches no entry in Printer_S is deleted,
            ' so the folder holds only files that have a listed record.
            Dim di_SVPrt As New IO.DirectoryInfo(Roster_History_Path + "\")
            Dim diar1_SVPrt() As IO.FileInfo = di_SVPrt.GetFiles("*.phs")
            Dim dra_SVPrt As IO.FileInfo

            For Each dra_SVPrt In diar1_SVPrt
                Try
                    ' The last four characters (".phs") are cut off and the rest parsed with Val,
                    ' e.g. "17.phs" gives 17. The delete below rebuilds the path from that number,
                    ' so it matches the scanned file only when the name is exactly the number.
                    Help_Help_ID = Val(CommonFunction.Left1(dra_SVPrt.Name, Len(dra_SVPrt.Name) - 4))
                    ' Flag holds False (0) or True (-1), which is why the later test compares it
                    ' to 0.
                    Flag = False
                    For i = 0 To Me.Printer_S.Items.Count - 1
                        If Help_Help_ID = ListItemD(Me.Printer_S, i) Then
                            Flag = True
                            Exit For
                        End If
                    Next

                    If Flag = 0 Then
                        File.Delete(Roster_History_Path & Help_Help_ID & ".phs")
                    End If
                Catch ex As Exception

                End Try
            Next

            Dim di_SVEm As New IO.DirectoryInfo(Roster_History_Path + "\")
            ' Same cleanup for e-mail history files, checked against the IDs held in Email_S.
            Dim diar1_SVEm() As IO.FileInfo = di_SVPrt.GetFiles("*.ehs")
            Dim dra_SVEm As IO.FileInfo

            For Each dra_SVEm In diar1_SVEm
                Try
                    Help_Help_ID = Val(CommonFunction.Left1(dra_SVEm.Name, Len(dra_SVEm.Name) - 4))
                    Flag = False
                    For i = 0 To Me.Email_S.Items.Count - 1
                        If Help_Help_ID = ListItemD(Me.Email_S, i) Then
                            Flag = True
                            Exit For
                        End If
                    Next

                    If Flag = 0 Then
                        File.Delete(Roster_History_Path & Help_Help_ID & ".ehs")
                    End If
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception
            Dim msg As String = ""
            Call err("Roster History Load Event", ex, msg, 0)
        End Try

    End Sub

    Private Sub Roster_History_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Painting the form and pumping messages first lets it appear before selecting an entry
        ' loads a report. The printed list is preferred, and the e-mail list is used only when
        ' there are no printed entries.
        Me.Refresh()
        System.Windows.Forms.Application.DoEvents()

        If Me.Printer_S.Items.Count > 0 Then
            Me.Printer_S.SelectedIndex = 0
        Else
            If Me.Email_S.Items.Count > 0 Then
                Me.Email_S.SelectedIndex = 0
            End If
        End If

        CursorFree()

    End Sub

    Private Sub Printer_S_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Printer_S.SelectedIndexChanged

        Dim Help_Help_ID As Integer
        Dim directory1 As String

        Try
            ' These ststemen here can create an error D0 NOT REMOVE
            If Me.Printer_S.SelectedIndex = -1 Then Exit Sub
            Me.btn_remove.Enabled = True

            Call CursorBusy()

            Me.Email_S.SelectedIndex = -1

            Help_Help_ID = ListItemD(Me.Printer_S, -1)

            directory1 = Roster_History_Path & Help_Help_ID & ".phs"

            ' File.Copy will not overwrite, so the previous temporary copy is deleted first. The
            ' viewer then loads Rs_temp.rdf rather than the stored history file itself.
            If File.Exists(Roster_History_Path + "Rs_temp.rdf") Then File.Delete(Roster_History_Path + "Rs_temp.rdf")

            File.Copy(directory1, Roster_History_Path + "Rs_temp.rdf")

            Try
                ' When No_printer_installed is -1 the document's printer name is blanked. Its own
                ' Try keeps a failure here from stopping the report load.
                If No_printer_installed = -1 Then
                    Me.Viewer1.Document.Printer.PrinterName = ""
                End If
            Catch ex As Exception

            End Try

            If File.Exists(Roster_History_Path + "Rs_temp.rdf") Then Me.Viewer1.LoadDocument(Roster_History_Path + "Rs_temp.rdf")

            Call CursorFree()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub Email_S_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Email_S.SelectedIndexChanged

        Dim Help_Help_ID As Integer
        Dim Directory1 As String

        Try
            ' These ststemen here can create an error D0 NOT REMOVE
            If Me.Email_S.SelectedIndex = -1 Then Exit Sub
            Me.btn_remove.Enabled = True

            Call CursorBusy()
            Me.Printer_S.SelectedIndex = -1

            Help_Help_ID = ListItemD(Me.Email_S, -1)

            Directory1 = Roster_History_Path & Help_Help_ID & ".ehs"

            If File.Exists(Roster_History_Path + "Rs_temp.rdf") Then File.Delete(Roster_History_Path + "Rs_temp.rdf")

            File.Copy(Directory1, Roster_History_Path + "Rs_temp.rdf")

            Try
                If No_printer_installed = -1 Then
                    Me.Viewer1.Document.Printer.PrinterName = ""
                End If
            Catch ex As Exception

            End Try

            If File.Exists(Roster_History_Path + "Rs_temp.rdf") Then Me.Viewer1.LoadDocument(Roster_History_Path + "Rs_temp.rdf")

            Call CursorFree()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click

        Dim Remove_id As Integer
        Dim F As Integer
        Dim msg As String

        Try

            ' F records which list the record came from: 1 for e-mail, 2 for print. If both lists
            ' somehow had a selection, the printer list wins because it is checked last. With
            ' neither selected, Remove_id stays 0 and the click does nothing.
            If Me.Email_S.SelectedIndex > -1 Then
                Remove_id = ListItemD(Me.Email_S, -1)
                F = 1
            End If

            If Me.Printer_S.SelectedIndex > -1 Then
                Remove_id = ListItemD(Me.Printer_S, -1)
                F = 2
            End If

            If Remove_id = 0 Then Exit Sub

            If MsgBox("Are you sure you wish to remove this history record of a roster", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub

            Call CursorBusy()

            If F = 1 Then
                ' The ID is concatenated into the SQL text as an integer, then every row the
                ' single-edit query returns is deleted.
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [qry_roster_email_history] WHERE [email_history_id] = " & Remove_id & ";")
            Else
                Call DB_Family_Edit_Single.OpenSE("SELECT * FROM [qry_roster_print_history] WHERE [print_history_id] = " & Remove_id & ";")
            End If


            If MaxRowSE > -1 Then
                Call DeleteAllRowsSE()
            End If

            ' The database rows go first, then the file, then the list entry. RemoveAt uses the
            ' still-current SelectedIndex, so this must come before any new selection is made.
            If F = 1 Then
                If File.Exists(Roster_History_Path & Remove_id & ".ehs") Then File.Delete(Roster_History_Path & Remove_id & ".ehs")
                Me.Email_S.Items.RemoveAt(Me.Email_S.SelectedIndex)
            Else
                If File.Exists(Roster_History_Path & Remove_id & ".phs") Then File.Delete(Roster_History_Path & Remove_id & ".phs")
                Me.Printer_S.Items.RemoveAt(Me.Printer_S.SelectedIndex)
            End If

            ' After a removal the selection stays in the same list if it has items, otherwise it
            ' moves to the other list. Setting SelectedIndex raises that list's handler, which
            ' loads the newly selected report.
            If F = 1 Then
                If Me.Email_S.Items.Count > 0 Then
                    Me.Email_S.SelectedIndex = 0
                Else
                    If Me.Printer_S.Items.Count > 0 Then
                        Me.Printer_S.SelectedIndex = 0
                    End If
                End If
            End If

            If F = 2 Then
                If Me.Printer_S.Items.Count > 0 Then
                    Me.Printer_S.SelectedIndex = 0
                Else
                    If Me.Email_S.Items.Count > 0 Then
                        Me.Email_S.SelectedIndex = 0
                    End If
                End If
            End If

            If Me.Email_S.Items.Count = 0 And Me.Printer_S.Items.Count = 0 Then
                Me.btn_remove.Enabled = False
            End If


            ' Only when both lists are empty is the viewer's document disposed and cleared, so no
            ' deleted report stays on screen; errors here are ignored.
            Try
                If F = 1 Then
                    If Me.Email_S.Items.Count = 0 And Me.Printer_S.Items.Count = 0 Then
                        Me.Viewer1.Document.Dispose()
                        Me.Viewer1.Document = Nothing
                        Me.Viewer1.Refresh()
                    End If
                Else
                    If Me.Printer_S.Items.Count = 0 And Me.Email_S.Items.Count = 0 Then
                        Me.Viewer1.Document.Dispose()
                        Me.Viewer1.Document = Nothing
                        Me.Viewer1.Refresh()
                    End If
                End If
            Catch ex As Exception

            End Try

            Call CursorFree()

        Catch ex As Exception
            msg = ""
            Call err("Roster History Remove Roster", ex, msg, 0)
        End Try

    End Sub

End Class
