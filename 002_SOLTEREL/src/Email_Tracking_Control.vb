''' <summary>
''' Shows the people in the email tracking table in a grid with a tag column, lets the user toggle
''' tags by clicking, and writes those tags back to the table. load_Records fills the grid from the
''' GSV view of Tbl_email_tracking and publishes the grid through Tracking_Datagridview_Global for
''' printing, and the Close button publishes it again. The save handler reopens the same table
''' through the GSE helpers, copies each grid row's tag onto the record whose surname matches, and
''' saves once at the end. Help comes from key presses and the Help button, both keyed on Me.Tag.
''' </summary>
Public Class email_Tracking_Control
    '=========================
    'email_Tracking_Control
    '=========================

		Private Sub email_Tracking_Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
			' Each key press is handed, with the control's Tag, to the help helper.
			Call Help_Setup.LoadHelpKey(e, Me.Tag)                                                                                            'Set up the Help Key
		End Sub

	Public Sub New()
		'=============================
		'New email_Tracking_Control
		'=============================

		MyBase.New()
		' Scale mode is set before the designer controls are created, and the rescale is applied
		' once they exist.
		Call Scale_Mode_Auto_Set(Me)                                        'ensure current scale mode
		InitializeComponent()
		Call Scale_Mode_Rescale_Set(Me)
	End Sub    'New

	Private Sub email_Tracking_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '======================================
        'email_Tracking_Control_Load
        '======================================
        Call LoadHelp(Me)                                                                      'set up help key


    End Sub

	Public Sub load_Records()
		'~~~~~~~~~~~~~~~~~~~~~~

		Try
			' The busy cursor is released in Finally, so it is freed even if the read fails.
			Call CursorBusy()

			Call Change_To_Arial_10_Font(email_tracking)

		    Call OpenGSV("Tbl_email_tracking")

            ' The loop bound is inclusive, so each record index from 0 through MaxrowsGSV adds one
            ' grid row, filled in column order tag, surname, given name, email.
            For Counter_Records As Integer = 0 To MaxrowsGSV
                ' Rows.Add returns the new row's index, which is then used to fill that row's four
                ' cells.
                Dim n As Integer = email_tracking.Rows.Add()

                email_tracking.Rows(n).Cells(0).Value = ViewGSV("tag", Counter_Records)
                email_tracking.Rows(n).Cells(1).Value = ViewGSV("Surname", Counter_Records)
                email_tracking.Rows(n).Cells(2).Value = ViewGSV("Given", Counter_Records)
                email_tracking.Rows(n).Cells(3).Value = ViewGSV("Email", Counter_Records)
            Next

			' This is set after the rows are added, so printing uses the filled grid.
			Tracking_Datagridview_Global = email_tracking  'Declare for printing

		Catch ex As Exception
			' On any failure the grid is emptied so no partial list stays on screen, and then the
			' error is reported.
			email_tracking.Rows.Clear()
			err("Email tracking load records", ex, "", 0)
		Finally
			Call CursorFree()
		End Try
	End Sub

	Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
		'==============================================
		'User has clicked on Close button
		'==============================================

		Tracking_Datagridview_Global = email_tracking                                                                                       'Declare for printing

		' Closing the dialog leaves the form and its grid undisposed for printing and reuse.
		Me.Close()                                         'Unload this screen
	End Sub

    Private Sub email_tracking_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles email_tracking.CellContentClick
        '==========================================================
        'Cell click event is fired when user click on a cell
        '==========================================================

        If email_tracking.CurrentCell.ColumnIndex = 0 Then
            ' This guard skips the toggle when there is no current row index.
            If Me.email_tracking.CurrentRow.Index > -1 Then
                ' Column 0 holds the tag, and each content click on it flips the value between
                ' True and False.
                If email_tracking(0, Me.email_tracking.CurrentRow.Index).Value = False Then
                    email_tracking(0, Me.email_tracking.CurrentRow.Index).Value = True
                Else
                    email_tracking(0, Me.email_tracking.CurrentRow.Index).Value = False
                End If
            End If
        End If
    End Sub


    Private Sub Btn_help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_help.Click
        '=========================================
        'Help button has been clicked on so display 
        '=========================================

        Call LoadHelpButton(Me.Tag)

    End Sub

    Private Sub Btn_Import_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Import.Click
        ' Save


        Call OpenGSE("Tbl_email_tracking")

        ' For each grid row, the inner loop stops at the first surname match, and the row's tag is
        ' passed through Val before it is written to the tag field.
        For Counter_email As Integer = 0 To email_tracking.Rows.Count - 1
            For Counter_Records As Integer = 0 To MaxrowsGSE
                If ViewGSE("surname", Counter_email) = email_tracking.Rows(Counter_email).Cells(1).Value Then
                    Call EditGSE("tag", Counter_email, Val(email_tracking(0, Counter_email).Value))

                    Exit For
                End If

            Next
        Next

        ' One save after all rows are processed writes the edited tags to the table.
        Call SaveGSE()

        ' This tells the user that saved tags carry over to later email sends, while tags set
        ' without saving last only for the session.
        Dim msg_str As String = "The 'Tags' on people have been saved. This means the next time an email is sent those people tagged will be sent a tracking email." & Carriage_R_D &
        "If you just want to send a tracking email to someone for this session only while in the email program just tag people without saving the tags."
        MsgBox(msg_str, MsgBoxStyle.Information, Pc)


    End Sub
End Class
