''' <summary>
''' Shows everyone who has reserved an asset and asks whether to continue lending it to the
''' requesting person. On load it reads the shared values PassA, PassB, pass1 and pass2, then fills
''' the Reserved grid from a query. The buttons write the answer back into pass1 before closing, so
''' code that opens the form reads pass1 afterwards; closing the form any other way leaves pass1 as
''' it was on entry.
''' </summary>
Public Class Library_on_hold_Others

    Private Sub Library_on_hold_Others_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub

    Public Sub New()
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Library_on_hold_Others_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim AB As Integer, pass As Integer, InA As String = ""
        Dim DV1 As String, DV2 As String, DV3 As String, DV4 As String, InNameSQL As String = ""
        Dim DV5 As String, text As String = ""


        Call Common_Scaling.Change_To_Arial_10_Font(Reserved)

        prs.Text = "Person Requesting Loan: " & PassA
        ite.Text = "Asset to Loan: " & PassB
        Label3.Text = "Continue the Loan to " & PassA & "?"

        ' On entry, pass1 = 1 means this person is behind someone else in the reservation queue.
        If pass1 = 1 Then
            notice.Text = "Another person has this asset 'Reserved' before this person. Please see below the list of all the people who have this asset 'Reserved', when they reserved it, if an email, SMS or phone call has been made notifying the asset is ready to be picked up by them."
        Else
            notice.Text = "This asset has not been 'Reserved' by this person, yet other people have requested this asset to be 'Reserved' for them. Please see below a list of people who have requested this asset to be 'Reserved', when they reserved it, if an email, SMS or phone call has been made notifying the asset is ready to be picked up by them."
        End If

        pass = pass2

        ' InNameSQL starts empty and is then used as the WHERE condition, so this call must build
        ' it from pass.
        Call Find_Duplicate_Assets(InNameSQL, pass, InA, AB, text)
        Call OpenSV("SELECT * FROM [qry_library_on_hold_load] WHERE " & InNameSQL & ";")

        ' Adds one grid row per query row, in the column order: reserved date, email, SMS, phone
        ' call, full name.
        For SV As Integer = 0 To MaxRowSV
            DV5 = Date_short_AND_Time(ViewSV("on_hold_date", SV))
            DV1 = Date_Short_Time(ViewSV("email_sent", SV))
            DV2 = Date_Short_Time(ViewSV("sms_sent", SV))
            DV3 = Date_Short_Time(ViewSV("phone_call", SV))
            ' An empty formatted date means no notification was made, so the grid shows "No"
            ' instead of a blank cell.
            If Len(DV1) = 0 Then DV1 = "No"
            If Len(DV2) = 0 Then DV2 = "No"
            If Len(DV3) = 0 Then DV3 = "No"
            DV4 = ViewSV("name", SV) & " " & ViewSV("surname", SV)
            Reserved.Rows.Add(DV5, DV1, DV2, DV3, DV4)
        Next

    End Sub

    Private Sub Btn_Yes_Click(sender As Object, e As EventArgs) Handles Btn_Yes.Click

        ' pass1 now carries the answer: 1 means continue the loan and 2 means cancel it.
        pass1 = 1 : Me.Close()
        Exit Sub

    End Sub

    Private Sub Btn_No_Click(sender As Object, e As EventArgs) Handles Btn_No.Click

        pass1 = 2 : Me.Close()
        Exit Sub

    End Sub

End Class
