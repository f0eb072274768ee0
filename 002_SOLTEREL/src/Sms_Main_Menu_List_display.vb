''' <summary>
''' Shows, in a list box, the members of the SMS list currently selected on the main menu. Load
''' copies that list's name and, through CommonClass.ListItemD, its id into list_id. Once the form
''' is shown, load_list reads the list's settings row and then its member rows through
''' DB_Family_View_Single and fills the box. load_list therefore depends on Load having run first.
''' </summary>
Public Class Sms_Main_Menu_List_display
    Private Sub Email_Main_Menu_List_display_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ''' <summary>
    ''' Auto scaling is set before InitializeComponent and rescaling after it, so the rescale acts
    ''' on the controls once they are built.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        ' Do NOT SET Properties after this point
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Dim list_id As Integer
    Private Sub Email_Main_Menu_List_display_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        list_name.Text = MainMenu.Sms_List_Name.SelectedItem.ToString
        list_id = CommonClass.ListItemD(MainMenu.Sms_List_Name, MainMenu.Sms_List_Name.SelectedIndex)
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        'this just closes the form.
        Close()
    End Sub
    Sub load_list()
        Dim long_fam As Boolean '=true then display family name only
        Dim hold_fam, i, mno As Integer
        Dim name_text, surname, surname_order_by As String
        Dim preferred_name, full_name As String
        Dim Preferred_Name_hidden As Integer
        CursorBusy()
        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_id] =" & Str$(list_id) & ";")

        ' With no settings row, long_fam stays False and members are listed one per person.
        If MaxRowSV > -1 Then
            ' A list_Send of 1 lists one line per family instead of one per person.
            If CInt(ViewSV("list_Send", 0)) = 1 Then
                long_fam = True
            Else
                long_fam = False
            End If

        End If

        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_list_quick_sms] WHERE [list_id] = " & Str$(list_id) & ";")

        ' MaxRowSV is the last row index, so an empty result skips the loop.
        For mno = 0 To MaxRowSV
            If long_fam Then
                i = ViewSV("surname_id", mno)
                ' hold_fam starts at 0 and a line is added only when surname_id changes from the
                ' previous row; ids 5, 5, 7 give two lines.
                If hold_fam <> i Then
                    hold_fam = i
                    members.Items.Add(ViewSV("surname", mno) & " Family")
                End If
            Else
                preferred_name = ViewSV("preferred_name", mno)
                full_name = ViewSV("name", mno)
                Preferred_Name_hidden = ViewSV("Preferred_Name_hidden", mno)
                ' The preferred name is used only when it is non-empty and Preferred_Name_hidden
                ' is 0.
                If Len(preferred_name) > 0 Then
                    If Preferred_Name_hidden = 0 Then 'not hidden
                        name_text = preferred_name
                    Else
                        name_text = full_name
                    End If
                Else
                    name_text = full_name
                End If
                members.Items.Add(ViewSV("surname", mno) & " " & name_text)
            End If

        Next
        ' In family mode this counts family lines, not people.
        record_no.Text = "Members Total = " & Trim(Str$(members.Items.Count))
        CursorFree()
    End Sub

    Private Sub Email_Main_Menu_List_display_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Pending messages are processed so the form can paint before the list is filled.
        Application.DoEvents()

        Call load_list()
    End Sub

    Private Sub members_SelectedIndexChanged(sender As Object, e As EventArgs) Handles members.SelectedIndexChanged

    End Sub
End Class
