''' <summary>
''' When the form is shown, it goes through the rows of Tbl_surname and then tbl_people, and adds
''' any missing default rows. A surname_id with no row in tbl_address gets one, and a person_id with
''' no row in tbl_people_Mirror or tbl_personal_details gets one, with every hidden flag set False.
''' The work runs in Shown rather than Load, so the form is already visible while the busy cursor
''' and DoEvents keep it painting. The form closes itself when the work is done.
''' </summary>
Public Class Analysing_and_Fix_Issues

    Private Sub Rebuild_Address_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Rebuild_Address_Shown(sender As System.Object, e As System.EventArgs) _
         Handles MyBase.Shown



        ' Holds a surname_id value; it is the key used to look up tbl_address.
        Dim address_id As Integer
        Dim person_id As Integer
        ' A failing lookup, insert or save is skipped and the loop goes on, so one bad id does not
        ' stop the rest.
        On Error Resume Next
        CursorBusy()
        Application.DoEvents()
        OpenSV3("Tbl_surname") 'Open recordsets

        ' The bound is inclusive, so a MaxRowSV3 of -1 means the loop body never runs.
        For i1 As Integer = 0 To MaxRowSV3
            Application.DoEvents()
            address_id = ViewSV3("surname_id", i1)
            OpenSE3("SELECT * FROM [tbl_address] WHERE [surname_id]=" & address_id & ";")
            ' A MaxRowSE3 of -1 is taken as no matching row, so an id that already has an address
            ' row is left untouched.
            If MaxRowSE3 = -1 Then
                AddRowSE3()
                RowDataSE3("surname_id", address_id)
                RowDataSE3("phone_hidden", False)
                RowDataSE3("res_hidden", False)
                RowDataSE3("post_hidden", False)
                RowDataSE3("family_fax_hidden", False)
                RowDataSE3("family_email_hidden", False)
                RowDataSE3("family_mobile_hidden", False)
                UpdateRowSE3()
                SaveSE3()
            End If
        Next i1
        ' Reopening replaces the surname rows, so the indexes from here on refer to tbl_people.
        OpenSV3("tbl_people")
        For i1 As Integer = 0 To MaxRowSV3
            Application.DoEvents()
            person_id = ViewSV3("person_id", i1)
            OpenSE3("SELECT * FROM [tbl_people_Mirror] WHERE [person_id]=" & person_id & ";")
            If MaxRowSE3 = -1 Then
                ' Taken from the same tbl_people row, so the mirror row links the person to their
                ' surname.
                address_id = ViewSV3("surname_id", i1)
                AddRowSE3()
                RowDataSE3("Surname_id", address_id)
                RowDataSE3("person_id", person_id)
                UpdateRowSE3()
                Application.DoEvents()
                SaveSE3()   'Saving Record
            End If
            ' Checked separately from the mirror table, so a person who lacks only personal
            ' details still gets a row.
            OpenSE3("SELECT * FROM [tbl_personal_details] WHERE [person_id]=" & person_id & ";")
            If MaxRowSE3 = -1 Then
                AddRowSE3()
                RowDataSE3("Person_id", person_id)
                RowDataSE3("Bussiness_hidden", False)
                RowDataSE3("Title_hidden", False)
                RowDataSE3("middle_hidden", False)
                RowDataSE3("birthdate_hidden", False)
                RowDataSE3("surname_hidden", False)
                RowDataSE3("mobile_hidden", False)
                RowDataSE3("email_hidden", False)
                RowDataSE3("bussiness_phone_hidden", False)
                RowDataSE3("Bussiness_fax_hidden", False)
                RowDataSE3("bussiness_email_hidden", False)
                UpdateRowSE3()
                Application.DoEvents()
                SaveSE3()   'Saving Record
            End If
        Next i1

        CursorFree()

        ' Closing from Shown is allowed because the FormClosed handler defers Dispose.
        Me.Close()

    End Sub

    Private Sub Analysing_and_Fix_Issues_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
