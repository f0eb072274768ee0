''' <summary>
''' Shows the people in the sms tracking table in a grid with a tag checkbox, surname, given name
''' and mobile, and lets the user toggle and save those tags. load_Records fills the grid from the
''' GSV view of the table and stores it in Tracking_Datagridview_Global. Closing the form stores it
''' there again, so tag toggles made without saving stay in it. Import copies each row's tag into
''' the GSE copy of the table, matching by surname, then saves.
''' </summary>
Public Class Sms_Tracking_Control


    Private Sub email_Tracking_Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()
        '*************** Set Scaling and font style ******
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        '*************** Rescale components to original design *******

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub


    Private Sub email_Tracking_Load(sender As Object, e As EventArgs) Handles Me.Load
        Help_Setup.LoadHelp(Me)
    End Sub

    Public Sub load_Records()
        Dim X As Integer
        Dim pos As Integer
        Dim Ex_Str As String
        Try
            CursorBusy()

            Change_To_Arial_10_Font(Sms_tracking)


            OpenGSV("Tbl_sms_tracking")

            ' The bound is inclusive, so MaxrowsGSV is the last record index; a value of 3 adds
            ' four rows. Rows are appended without clearing the grid first.
            For X = 0 To MaxrowsGSV

                pos = Sms_tracking.Rows.Add()
                Sms_tracking.Rows(pos).Cells(0).Value = ViewGSV("tag", X)
                Sms_tracking.Rows(pos).Cells(1).Value = ViewGSV("Surname", X)
                Sms_tracking.Rows(pos).Cells(2).Value = ViewGSV("Given", X)
                Sms_tracking.Rows(pos).Cells(3).Value = ViewGSV("Mobile", X)
            Next X

            ' Publishes the filled grid through the shared variable so the tags shown here can be
            ' read after the form closes.
            Tracking_Datagridview_Global = Sms_tracking

            CursorFree()

        Catch ex As Exception
            CursorFree()
            Ex_Str = ""
            err("SMS tracking load records", ex, Ex_Str, 0)
        End Try

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Close.Click

        Tracking_Datagridview_Global = Sms_tracking

        Me.Close()

    End Sub

    Private Sub email_tracking_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Sms_tracking.CellContentClick

        If Sms_tracking.CurrentCell.ColumnIndex = 0 Then

            If Sms_tracking.CurrentRow.Index > -1 Then

                ' Flips the tag checkbox of the current row; under late binding an empty cell
                ' compares equal to False and so becomes True.
                If Sms_tracking.Item(0, Sms_tracking.CurrentRow.Index).Value = False Then
                    Sms_tracking.Item(0, Sms_tracking.CurrentRow.Index).Value = True
                Else
                    Sms_tracking.Item(0, Sms_tracking.CurrentRow.Index).Value = False
                End If

            End If



        End If

    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub


    Private Sub Btn_Import_Click(sender As Object, e As EventArgs) Handles Btn_Import.Click

        Dim X As Integer
        Dim Y As Integer

        '******** Save all tag selections ***************

        OpenGSE("Tbl_sms_tracking")

        '********* looking for entry in GSV database ******
        For X = 0 To Sms_tracking.Rows.Count - 1

            For Y = 0 To MaxrowsGSE
                ' Rows are matched by surname alone and the search stops at the first match, so
                ' people sharing a surname all write their tag to the same table record.
                If ViewGSE("surname", Y) = Sms_tracking.Rows(X).Cells(1).Value Then
                    EditGSE("tag", Y, Val(Sms_tracking.Item(0, X).Value))
                    Exit For
                End If

            Next

        Next X
        ' Nothing is written to the table until this call, so the loop above only edits the GSE
        ' copy.
        SaveGSE()

        MsgBox("The 'Tags' on people have been saved. This means the next time a SMS is sent those people tagged will be sent a tracking message." & Carriage_R_D & "If you just want to send a tracking SMS to someone for this session only while in the SMS program just tag people without saving the tags.", MsgBoxStyle.Information, Pc)
    End Sub
End Class
