' Deletes fixed roster absences that end before a chosen date, after a Yes/No confirmation. The
' book button builds a query on tbl_roster_absence with the date in invariant MM/dd/yyyy form and
' opens it through OpenSE. It then deletes and saves the matched rows, and when Cloud_Active is
' set it also sends a cloud roster update. The help key and help button both pass the form's Tag
' to the help loaders, and closing the form disposes it.
Imports System.ComponentModel

Public Class Roster_Clean_up_Absence

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer controls are created and Scale_Mode_Rescale_Set
    ''' runs after them, so keep this order around InitializeComponent.
    ''' </summary>
    Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Cleanup_Bookings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing disposes the form, so each use needs a new instance.
        Me.Dispose()
    End Sub

    Private Sub Cleanup_Bookings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Cleanup_Bookings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Btn_help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Btn_Book_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Book.Click

        Dim sql As String
        Dim ErrorReply As String

        Try
            ' Answering No exits before any query runs.
            If MsgBox("Please confirm that you wish to remove all fixed roster absences before " & Booking_Date.Value.ToLongDateString, MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub

            Dim BookingDate = Booking_Date.Value
            ' Only the date reaches the query. Formatting with the invariant culture drops the
            ' time and keeps month-first order whatever the machine locale, so day 5 of month 3
            ' becomes 03/05 followed by the year.
            Dim selectedDate = New Date(BookingDate.Year, BookingDate.Month, BookingDate.Day, 0, 0, 1).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)

            CursorBusy()
            ' The strict less-than keeps absences that end on the chosen day itself.
            sql = "SELECT * FROM [tbl_roster_absence] WHERE  [absent_to] < #" & selectedDate & "#;"
            OpenSE(sql)

            ' Rows are deleted and saved, and the cloud record is sent, only when MaxRowSE is
            ' above -1. With no matches the user still sees Deletion Completed.
            If MaxRowSE > -1 Then
                DeleteAllRowsSE()
                SaveSE()
                ' The cloud record joins 40 and the picked date, converted by
                ' Convert_Date_For_Cloud, with Chr(1) between them.
                If Cloud_Active = True Then Create_Cloud_Roster_Record_Update("40" & Chr(1) & Convert_Date_For_Cloud(Booking_Date.Value))
            End If

            CursorFree()
            MsgBox("Deletion Completed", MsgBoxStyle.Information, Pc)
        Catch ex As Exception
            ErrorReply = ""
            err("Roster cleanup", ex, ErrorReply, 0)
        End Try

    End Sub


    Private Sub Booking_Date_ValueChanged(sender As Object, e As EventArgs) Handles Booking_Date.ValueChanged

    End Sub
End Class
