''' <summary>
''' Lets the user view and change the registry options: whether auto-save is on, and a two-way
''' choice for each of commitment, marriage and funeral searches and loads. On load the stored
''' values are read from tbl_registry_options into shared Registry_ variables, which then set the
''' check box and radio buttons. On any close the controls are turned back into 0/1 values, written
''' to the same table and, when the cloud is active, also sent as one joined string. Both directions
''' must use the same button-to-value mapping, or saved settings reload inverted.
''' </summary>
Public Class Registry_Options

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent builds the controls, and
    ''' Scale_Mode_Rescale_Set runs after, once the controls exist.
    ''' </summary>
    Sub New()
        '
        ' Required for Windows Form Designer support
        '

        Call Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        '
        Scale_Mode_Rescale_Set(Me)



    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving happens here, so every way of closing stores the current settings, including the
    ''' Close button.
    ''' </summary>
    Private Sub Registry_Options_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        If Auto_Save.Checked = True Then Registry_Auto_Save = 1 Else Registry_Auto_Save = 0
        ' In each pair the first button named means 0 and the other means 1; for example,
        ' RadioButton1 checked gives Registry_Commitment_Search = 0.
        If RadioButton1.Checked = True Then Registry_Commitment_Search = 0 Else Registry_Commitment_Search = 1
        If RadioButton4.Checked = True Then Registry_Marriage_Search = 0 Else Registry_Marriage_Search = 1
        If RadioButton6.Checked = True Then Registry_Funeral_Search = 0 Else Registry_Funeral_Search = 1
        If RadioButton8.Checked = True Then Registry_Commitment_Load = 0 Else Registry_Commitment_Load = 1
        If RadioButton10.Checked = True Then Registry_Marriage_Load = 0 Else Registry_Marriage_Load = 1
        If RadioButton12.Checked = True Then Registry_Funeral_Load = 0 Else Registry_Funeral_Load = 1

        ' The Search values are written to the columns named _Move, the same columns the Load
        ' handler reads them from.
        Call OpenSE("tbl_registry_options")
        Call EditSE("Registry_Auto_Save", 0, Registry_Auto_Save)
        Call EditSE("Registry_Commitment_Move", 0, Registry_Commitment_Search)
        Call EditSE("Registry_Marriage_Move", 0, Registry_Marriage_Search)
        Call EditSE("Registry_Funeral_Move", 0, Registry_Funeral_Search)
        Call EditSE("Registry_Commitment_Load", 0, Registry_Commitment_Load)
        Call EditSE("Registry_Marriage_Load", 0, Registry_Marriage_Load)
        Call EditSE("Registry_Funeral_Load", 0, Registry_Funeral_Load)
        Call SaveSE()

        ' The seven values are joined in table order, each followed by "☺"; settings 1,0,1,0,0,1,1
        ' give "1☺0☺1☺0☺0☺1☺1☺".
        If Cloud_Active = -1 Then
            Call Create_Cloud_Registry_Options_Setup_Update(Registry_Auto_Save & "☺" &
                                                            Registry_Commitment_Search & "☺" &
                                                            Registry_Marriage_Search & "☺" &
                                                            Registry_Funeral_Search & "☺" &
                                                            Registry_Commitment_Load & "☺" &
                                                            Registry_Marriage_Load & "☺" &
                                                            Registry_Funeral_Load & "☺")
        End If


        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Key presses go to the help handler together with the form's Tag.
    ''' </summary>
    Private Sub Registry_Options_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Call LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Registry_Options_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim r%

        Call OpenSV("tbl_registry_options")
        ' If the table has no rows, the shared values keep whatever they already held, and the
        ' controls below are set from those.
        If MaxRowSV > -1 Then
            ' r% is never assigned, so it stays at its default of 0 and every read takes the first
            ' row.
            Registry_Auto_Save = ViewSV("Registry_Auto_Save", r%)
            Registry_Commitment_Search = ViewSV("Registry_Commitment_Move", r%)
            Registry_Marriage_Search = ViewSV("Registry_Marriage_Move", r%)
            Registry_Funeral_Search = ViewSV("Registry_Funeral_Move", r%)
            Registry_Commitment_Load = ViewSV("Registry_Commitment_Load", r%)
            Registry_Marriage_Load = ViewSV("Registry_Marriage_Load", r%)
            Registry_Funeral_Load = ViewSV("Registry_Funeral_Load", r%)
            Registry_Double_Click = ViewSV("Registry_Double_Click", r%)
        End If


        If Registry_Auto_Save = 1 Then
            Auto_Save.Checked = True
        Else
            Auto_Save.Checked = False
        End If
        ' This is the inverse of the closing handler: 0 checks the first button of the pair, and
        ' any other value checks its partner.
        If Registry_Commitment_Search = 0 Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If

        If Registry_Marriage_Search = 0 Then
            RadioButton4.Checked = True
        Else
            RadioButton3.Checked = True
        End If

        If Registry_Funeral_Search = 0 Then
            RadioButton6.Checked = True
        Else
            RadioButton5.Checked = True
        End If
        If Registry_Commitment_Load = 0 Then
            RadioButton8.Checked = True
        Else
            RadioButton7.Checked = True
        End If

        If Registry_Marriage_Load = 0 Then
            RadioButton10.Checked = True
        Else
            RadioButton9.Checked = True
        End If

        If Registry_Funeral_Load = 0 Then
            RadioButton12.Checked = True
        Else
            RadioButton11.Checked = True
        End If


    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        Call LoadHelpButton(Me.Tag)
    End Sub

End Class
