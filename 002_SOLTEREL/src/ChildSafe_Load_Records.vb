''' <summary>
''' Modal dialog that lets the user choose how records are loaded: all files, only compliance, or a
''' conditional filter on risk, status and review. On Load it fills the three combos from queries
''' filtered by pass2. On the first Shown it restores the saved choices from row 0 of
''' tbl_Careplus_startup. Btn_Load writes the choices back to that row, or adds the row if none
''' exists. It then hands the result to the caller through pass1, pass2 and pass4 to pass6 before
''' closing.
''' </summary>
Public Class ChildSafe_Load_Records
    ''' <summary>
    ''' Set to -1 by the first Shown, after which Load and Shown both return at once, so the combos
    ''' are built and restored only once.
    ''' </summary>
    Private Loaded As Integer

    Private Sub CarePlus_Load_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Sub New()
        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub CarePlus_Load_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Loaded = -1 Then Exit Sub
        ' "No Selection" with id 0 is always item 0, so index 0 means no filter in Btn_Load and in
        ' the fallbacks after restore.
        ComboBuild(Load_Risk, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_risk] WHERE [compliance_id]=" & pass2 & ";")
        ' MaxRowSV is the last row index, so an empty result (-1) skips the loop and leaves only
        ' "No Selection".
        For I1 = 0 To MaxRowSV
            ComboBuild(Load_Risk, ViewSV("risk", I1), ViewSV("risk_id", I1))
        Next
        ComboBuild(Load_Status, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_status] WHERE [compliance_id]=" & pass2 & ";")
        For I1 = 0 To MaxRowSV
            ComboBuild(Load_Status, ViewSV("status", I1), ViewSV("status_id", I1))
        Next
        ComboBuild(Load_Review, "No Selection", 0)
        OpenSV("SELECT * FROM [qry_careplus_load_reviews] WHERE [compliance_id]=" & pass2 & ";")
        For I1 = 0 To MaxRowSV
            ComboBuild(Load_Review, ViewSV("reviews", I1), ViewSV("reviews_id", I1))
        Next
    End Sub
    Private Sub CarePlus_Load_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Loaded = -1 Then Exit Sub
        ' Set before the Try, so even a failed restore is not retried on a later Shown.
        Loaded = -1
        Try
            OpenSV("tbl_Careplus_startup")
            If MaxRowSV > -1 Then
                ' Only the values 1, 2 and 3 check a radio button; any other value leaves all
                ' three unchecked.
                Dim StartUp As Integer = ViewSV("startup_option", 0)
                If StartUp = 1 Then All_files.Checked = True
                If StartUp = 2 Then Only_Compliance.Checked = True
                If StartUp = 3 Then Conditional_flag.Checked = True
                StartUp = ViewSV("risk_choice", 0)
                ' Matches on the stored id, not the position. A saved risk_choice of 7 that no
                ' longer appears in the list leaves SelectedIndex at -1.
                For I1 = 0 To Load_Risk.Items.Count - 1
                    If ComboItemD(Load_Risk, I1) = StartUp Then Load_Risk.SelectedIndex = I1 : Exit For
                Next
                StartUp = ViewSV("status_choice", 0)
                For I1 = 0 To Load_Status.Items.Count - 1
                    If ComboItemD(Load_Status, I1) = StartUp Then Load_Status.SelectedIndex = I1 : Exit For
                Next
                StartUp = ViewSV("review_choice", 0)
                For I1 = 0 To Load_Review.Items.Count - 1
                    If ComboItemD(Load_Review, I1) = StartUp Then Load_Review.SelectedIndex = I1 : Exit For
                Next
            End If
        Catch ex As Exception
        End Try
        ' Errors in the restore are swallowed, so these lines still run; any combo left at -1
        ' falls back to "No Selection".
        If Load_Risk.Items.Count > 0 Then If Load_Risk.SelectedIndex = -1 Then Load_Risk.SelectedIndex = 0
        If Load_Status.Items.Count > 0 Then If Load_Status.SelectedIndex = -1 Then Load_Status.SelectedIndex = 0
        If Load_Review.Items.Count > 0 Then If Load_Review.SelectedIndex = -1 Then Load_Review.SelectedIndex = 0
    End Sub

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        ' Conditional mode needs at least one combo other than "No Selection", otherwise the
        ' dialog stays open.
        If Conditional_flag.Checked = True Then If Load_Risk.SelectedIndex = 0 And Load_Status.SelectedIndex = 0 And Load_Review.SelectedIndex = 0 Then MsgBox("A conditional flag is yet to be selected to filter on", MsgBoxStyle.Information, Pc) : Exit Sub
        Try
            Dim TopSafeChoice As Integer
            ' If no radio button is checked, TopSafeChoice is saved as 0.
            If All_files.Checked = True Then TopSafeChoice = 1
            If Only_Compliance.Checked = True Then TopSafeChoice = 2
            If Conditional_flag.Checked = True Then TopSafeChoice = 3
            ' Any combo with no selection is saved as id 0.
            Dim riskid, statusid, reviewid As Integer
            If Load_Risk.SelectedIndex > -1 Then riskid = ComboItemD(Load_Risk, -1)
            If Load_Status.SelectedIndex > -1 Then statusid = ComboItemD(Load_Status, -1)
            If Load_Review.SelectedIndex > -1 Then reviewid = ComboItemD(Load_Review, -1)
            ' Updating row 0 when it exists keeps the table at a single settings row.
            OpenSE("tbl_Careplus_startup")
            If MaxRowSE > -1 Then
                EditSE("startup_option", 0, TopSafeChoice)
                EditSE("risk_choice", 0, riskid)
                EditSE("status_choice", 0, statusid)
                EditSE("review_choice", 0, reviewid)
            Else
                AddRowSE()
                RowDataSE("startup_option", TopSafeChoice)
                RowDataSE("risk_choice", riskid)
                RowDataSE("status_choice", statusid)
                RowDataSE("review_choice", reviewid)
                UpdateRowSE()
            End If
            ' Save errors are swallowed, so the dialog still hands back its choices and closes.
            SaveSE()
        Catch ex As Exception
        End Try
        ' pass2 is overwritten with the mode 1, 2 or 3, replacing the compliance id that Load
        ' filtered on.
        If All_files.Checked = True Then pass2 = 1
        If Only_Compliance.Checked = True Then pass2 = 2
        If Conditional_flag.Checked = True Then
            pass2 = 3
            ' pass4 to pass6 are set only in conditional mode; in the other modes they keep
            ' whatever values they held before.
            pass4 = ComboItemD(Load_Risk, -1)
            pass5 = ComboItemD(Load_Status, -1)
            pass6 = ComboItemD(Load_Review, -1)
        End If
        ' 0 tells the caller to load, while Btn_Cancel sets -1.
        pass1 = 0
        Me.Close()
    End Sub
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Conditional_flag_CheckedChanged(sender As Object, e As EventArgs) Handles Conditional_flag.CheckedChanged
        ' The panel is disabled again only by the other two radio buttons' handlers.
        If Conditional_flag.Enabled = True Then Conditional_panel.Enabled = True
    End Sub

    Private Sub All_files_CheckedChanged(sender As Object, e As EventArgs) Handles All_files.CheckedChanged
        Conditional_panel.Enabled = False
    End Sub

    Private Sub Only_Compliance_CheckedChanged(sender As Object, e As EventArgs) Handles Only_Compliance.CheckedChanged
        Conditional_panel.Enabled = False
    End Sub

End Class
