''' <summary>
''' Lists one library's resources as checkable items and, on Load, hands the caller a bracketed SQL
''' condition on the checked resource ids through shared variables. The Load handler queries the
''' resources for the current library_id and checks every one. The Load button puts the chosen load
''' option in pass2 (1 to 4), the condition in PassA and 0 in pass1. Cancel leaves only pass1 = -1.
''' The filters button opens a separate asset filter dialog and records in Library_Filters_Active
''' whether filters are active.
''' </summary>
Public Class Load_Borrow_Return

    Dim loaded As Integer

    Private Sub Load_Borrow_Return_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Load_Borrow_Return_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    '************************************************************
    Public Sub New()
        MyBase.New

        'this call is required by the windows form designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' turn off scaling for this windows form
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub     '  New

    Private Sub Load_Borrow_Return_Load(sender As Object, e As EventArgs) Handles Me.Load
        '****************************************************************
        Dim counter As Integer
        '*****************************************************************

        If loaded = -1 Then Exit Sub
        ' put all the start up stuff here

        ' change font to arial 10 if selected
        Common_Scaling.Change_To_Arial_10_Font(Assets)

        ' add help
        Help_Setup.LoadHelp(Me)

        ' load the ASSETS
        OpenSV("SELECT * " _
            & "FROM [qry_library_resource_load] " _
            & "WHERE [library_id]=" & library_id & ";")

        For counter = 0 To MaxRowSV
            Call ListBuild(Assets,
                           ViewSV("resource", counter),
                           ViewSV("resource_id", counter))
            Assets.SetItemChecked(counter, True)
        Next counter

    End Sub

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        Dim strasset As String
        Dim counter As Integer
        Dim doneit As Integer

        strasset = ""

        ' These tests run in order, so the last checked option wins; if none is checked, pass2
        ' keeps its earlier value.
        If Load_All.Checked = True Then pass2 = 1
        If Load_loan.Checked = True Then pass2 = 2
        If load_OverDue.Checked = True Then pass2 = 3
        If Load_Reserved.Checked = True Then pass2 = 4

        ' Assets
        For counter = 0 To Assets.Items.Count - 1
            ' Checked items with values 3 and 7 build "([resource_id]=3 OR [resource_id]=7)", and
            ' the closing bracket is added after the loop.
            If Assets.GetItemChecked(counter) = True Then
                If Len(strasset) = 0 Then
                    strasset = strasset _
                        & "([resource_id]="
                    strasset = strasset _
                       & ListItemD(Assets, counter)

                    doneit = -1
                Else
                    strasset = strasset _
                               & " OR " _
                               & "[resource_id]="

                    strasset = strasset _
                        & ListItemD(Assets, counter)

                End If
            End If
        Next counter

        ' doneit becomes -1 only when the first checked item starts the string, so 0 here means
        ' nothing was checked and the form stays open.
        If doneit = 0 Then
            MsgBox("Please choose an Asset to load before continuing",
                    MsgBoxStyle.Information,
                    Pc)

            Exit Sub

        End If

        If doneit = -1 Then
            strasset = strasset & ")"
            doneit = 0
        End If

        PassA = strasset
        pass1 = 0

        Me.Close()

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub Load_Borrow_Return_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub

    Private Sub Btn_filters_Click(sender As Object, e As EventArgs) Handles Btn_filters.Click
        Library_Asset_Filters.ShowDialog()
        ' The filter dialog reports through pass3, and 0 means no asset filters are set, which
        ' also resets the button icon.
        If pass3 = 0 Then
            Library_Filters_Active = 0
            Btn_filters.Image = My.Resources.Filter_None
        Else
            Library_Filters_Active = -1
            Btn_filters.Image = My.Resources.Filter_Active
        End If

    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

End Class
