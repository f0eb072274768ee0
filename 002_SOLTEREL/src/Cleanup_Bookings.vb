''' <summary>
''' Deletes old bookings of one venue project that end before a chosen day. On load it copies the
''' project list, with each item's id, and the current selection from its owner form, which must be
''' an A_Venue_Booking. Btn_Book asks for confirmation and builds a cutoff date string. For each
''' ticked option it then opens a record set with OpenSE or OpenSV, deletes the matching rows, saves
''' them and sends a cloud message. Help is shown through the form's Tag, either with a key press or
''' with the help button.
''' </summary>
Public Class Cleanup_Bookings

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Cleanup_Bookings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed as it closes, so an instance cannot be shown again after it is
        ' closed.
        Me.Dispose()
    End Sub

    Private Sub Cleanup_Bookings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Me.Tag)

    End Sub

    Private Sub Cleanup_Bookings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Integer

        ' Owner is cast on every pass, so opening this form without an A_Venue_Booking owner
        ' throws an InvalidCastException here. Each copied item keeps the id that ComboItemD reads
        ' at the same position.
        For x = 0 To CType(Owner, A_Venue_Booking).Venue_Project.Items.Count - 1
            ComboBuild(Venue_Project, CType(Owner, A_Venue_Booking).Venue_Project.Items(x).ToString, ComboItemD(CType(Owner, A_Venue_Booking).Venue_Project, x))
        Next

        ' The owner's index is reused as it is, which works because the items were just copied in
        ' the same order.
        Venue_Project.SelectedIndex = CType(Owner, A_Venue_Booking).Venue_Project.SelectedIndex

    End Sub

    Private Sub Btn_help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_help.Click

        LoadHelpButton(Me.Tag)

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Close.Click

        Me.Close()

    End Sub

    Private Sub Btn_Book_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_Book.Click
        Dim returnValue As Integer
        Dim Fix_Date As String

        Dim Search_id As Integer
        Dim Booking_id As Integer
        Dim r_Criteria As String

        Try

            If Clean_Fixed.Checked = True Then
                returnValue = MsgBox("Please confirm that you wish to remove all fixed date bookings before " + Booking_Date.Value.ToLongDateString, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            End If

            If Clean_Pattern2.Checked = True Then
                returnValue = MsgBox("Please confirm that you wish to remove all Pattern 2 bookings that end before " + Booking_Date.Value.ToLongDateString, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            End If

            If Clean_Exclusion.Checked = True Then
                returnValue = MsgBox("Please confirm that you wish to remove all Exclusion Dates attached to Pattern Bookings before " + Booking_Date.Value.ToLongDateString, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
            End If

            ' returnValue holds the answer to the last prompt that was shown. If no option is
            ' ticked it stays 0, so the code goes on without asking.
            If returnValue = vbNo Then Exit Sub

            Dim Sel_Date As Date = Booking_Date.Value
            ' The cutoff is one second past midnight of the chosen day, written in invariant
            ' MM/dd/yyyy form for the #...# date literals in the queries. For example, day 5 of
            ' month 3 becomes "03/05/yyyy 00:00:01".
            Fix_Date = New Date(Sel_Date.Year, Sel_Date.Month, Sel_Date.Day, 0, 0, 1).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)

            ' Search_id is the value ComboItemD returns for index -1. It is added to every query
            ' as Venue_Project_id.
            Search_id = ComboItemD(Venue_Project, -1)

            Call CursorBusy()

            'remove all fixed bookings
            If Clean_Fixed.Checked = True Then

                OpenSE("SELECT * FROM [tbl_Venue_Booking] WHERE [Venue_Project_id] = " + CStr(Search_id) + " AND [Booking_Type] = 1 AND [Booking1_Date_To] < #" + Fix_Date + "#;")

                ' MaxRowSE is the last row index, so -1 means nothing matched and there is nothing
                ' to delete or save.
                If MaxRowSE > -1 Then
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                ' The cloud message joins the fields 6, the option code (1 fixed, 2 pattern 2, 3
                ' exclusions), the project id and the cutoff, with ☺ between them. It is sent even
                ' when no rows were deleted.
                Call Cloud_Venue_Booking.Create_Cloud_Venue_Booking("6☺1☺" + CStr(Search_id) + "☺" + Fix_Date)
            End If

            'remove all Pattern 2 Dates
            If Clean_Pattern2.Checked = True Then

                OpenSE("SELECT * FROM [tbl_Venue_Booking] WHERE [Venue_Project_id] = " + CStr(Search_id) + " AND [Booking_Type] = 3 AND [Pattern2_Date_Finish] < #" + Fix_Date + "#;")

                If MaxRowSE > -1 Then
                    DeleteAllRowsSE()
                    SaveSE()
                End If
                Call Cloud_Venue_Booking.Create_Cloud_Venue_Booking("6☺2☺" + CStr(Search_id) + "☺" + Fix_Date)

            End If

            If Clean_Exclusion.Checked = True Then
                ' The outer bookings are held in the SV set while SE is reopened once for each
                ' booking. Each booking's exclusion rows that finish before the cutoff are
                ' deleted. returnValue is reused as the row index.
                OpenSV("SELECT * FROM [tbl_Venue_Booking] WHERE [Venue_Project_id] = " + CStr(Search_id) + " AND ([Booking_Type] = 2 OR [Booking_Type] = 3);")

                'get booking id and remove bookings
                For returnValue = 0 To MaxRowSV

                    Booking_id = CInt(ViewSV("Booking_id", returnValue))

                    r_Criteria = "SELECT * FROM [tbl_Venue_Booking_Exclusion] WHERE [Booking_id] =" + CStr(Booking_id) + " AND [Finish_Date] < #" + Fix_Date + "#;"

                    OpenSE(r_Criteria)

                    If MaxRowSE > -1 Then
                        DeleteAllRowsSE()
                        SaveSE()
                    End If

                Next

                Call Cloud_Venue_Booking.Create_Cloud_Venue_Booking("6☺3☺" + CStr(Search_id) + "☺" + Fix_Date)

            End If

            pass10 = -1
            Call CursorFree()
            returnValue = MsgBox("Deletion Completed", MsgBoxStyle.Information, Pc)

        Catch ex As Exception
            err("Venue cleanup", ex, "", 0)
        End Try

    End Sub
End Class
