''' <summary>
''' Lets the user pick a date range from the load dates recorded for the finance project identified
''' by pass2. Both lists are filled once when the form is first shown. OK stores the two chosen
''' dates in PassA and PassB, earliest first. Cancel sets pass1 to -1, which Load otherwise resets
''' to 0.
''' </summary>
Public Class Finance_PIN_Analysis
    ''' <summary>
    ''' Becomes -1 after the lists are filled.
    ''' </summary>
    Dim loaded As Integer

    Private Sub Finance_In_Analysis_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Finance_In_Analysis_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        pass1 = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both lists need a selection, otherwise the form stays open.
        If A_From.SelectedItem Is Nothing OrElse A_to.SelectedItem Is Nothing Then Exit Sub
        PassA = A_From.SelectedItem.ToString
        PassB = A_to.SelectedItem.ToString
        ' For example, From 5/3 and To 1/3 are swapped, so PassA holds 1/3.
        If CDate(PassA) > CDate(PassB) Then
            Call Swap(PassA, PassB)
        End If
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Finance_In_Analysis_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        Dim ZZZ As String
        Dim YYY As Integer

        ' Stops a repeated Shown event from adding the items again.
        If loaded <> -1 Then
            loaded = -1
            OpenSV("SELECT * FROM [Qry_finance_load_dates] WHERE [finance_project_id]=" & CStr(pass2) & ";")
            For pX As Integer = 0 To MaxRowSV
                ZZZ = Date_Short_Time(CStr(ViewSV("finance_date", pX)))
                YYY = CInt(ViewSV("finance_date_id", pX))
                Call ListBuild(A_From, ZZZ, YYY)
                Call ListBuild(A_to, ZZZ, YYY)
            Next
            ' Both lists default to the first date, giving a one-day range.
            If A_From.Items.Count > 0 Then
                A_From.SelectedIndex = 0
                A_to.SelectedIndex = 0
            End If
        End If
    End Sub
End Class
