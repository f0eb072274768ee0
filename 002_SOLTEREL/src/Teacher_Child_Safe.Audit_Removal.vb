' Deletes the audit record highlighted in a grid from one of four audit tables, picking the table
' by the selected tab of flags. It checks permission and asks for confirmation before any delete.
' Each branch runs OpenSE with a query on audit_id, then DeleteAllRowsSE, then SaveSE, in that
' order. The tab view and audit check are then refreshed.
Imports GrapeCity.ActiveReports.Chart.XlsIO.Implementation
Imports System.ServiceProcess


Partial Public Class Teacher_Child_Safe
    Inherits System.Windows.Forms.Form


    Private Sub btn_Audit_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Audit_Remove.Click
        Try
            Dim audit As Integer

            ' Slot 10 of security_level gates this action; zero stops it before the confirmation
            ' prompt appears.
            If security_level(10) = 0 Then
                MsgBox("The security level you have does not allow you to remove any Audit records", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
           
            If MsgBox("Please confirm that you wish to remove the current highlighted audit record", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                Exit Sub
            End If


            ' Tabs 1 to 3 read the id from Audit1 column 3 and tab 4 reads it from Audit2 column
            ' 4. Any other tab, such as 0, deletes nothing but still falls through to the refresh
            ' below.
            If flags.SelectedIndex = 1 Then
                audit = Audit1.Rows(Audit1.CurrentRow.Index).Cells(3).Value
                ' An id of 0 or below is refused, so no query is built for a blank or unsaved row.
                If audit > 0 Then
                    OpenSE("SELECT * FROM [tbl_careplus_audit_risk] WHERE [audit_id]=" & audit & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                Else
                    MsgBox("Unable to remove this audit record", MsgBoxStyle.Information, Pc)
                End If
            End If

            If flags.SelectedIndex = 2 Then
                audit = Audit1.Rows(Audit1.CurrentRow.Index).Cells(3).Value
                If audit > 0 Then
                    OpenSE("SELECT * FROM [tbl_careplus_audit_status] WHERE [audit_id]=" & audit & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                Else
                    MsgBox("Unable to remove this audit record", MsgBoxStyle.Information, Pc)
                End If
            End If


            If flags.SelectedIndex = 3 Then
                audit = Audit1.Rows(Audit1.CurrentRow.Index).Cells(3).Value
                If audit > 0 Then
                    OpenSE("SELECT * FROM [tbl_careplus_audit_review] WHERE [audit_id]=" & audit & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                Else
                    MsgBox("Unable to remove this audit record", MsgBoxStyle.Information, Pc)
                End If
            End If

            If flags.SelectedIndex = 4 Then
                audit = Audit2.Rows(Audit2.CurrentRow.Index).Cells(4).Value
                If audit > 0 Then
                    OpenSE("SELECT * FROM [tbl_careplus_audit_incident] WHERE [audit_id]=" & audit & ";")
                    DeleteAllRowsSE()
                    SaveSE()
                Else
                    MsgBox("Unable to remove this audit record", MsgBoxStyle.Information, Pc)
                End If
            End If

            ' Re-running the tab change handler with Dummy reloads the view after the delete.
            flags_SelectedIndexChanged(sender, Dummy)
            Test_for_audit_Records(Current_person_id)

            Compliance_tab.Refresh()

        Catch ex As Exception
            ' Any failure, such as a grid with no current row, is passed to err and skips the
            ' refresh steps.
            err("Child Safe Audit Remove", ex, "", 0)
        End Try


    End Sub


    
End Class
