' Lets the user pick an address label or name tag layout and a starting label position before
' labels are run. On Load, the shared pass4 value picks which list fills the combo, and a repeat
' load in an unchanged mode skips the rebuild. OK writes the chosen ID, a zero-based start
' position in pass2 and the state-only flag to shared variables. Any other close leaves pass2 at
' -1.
Imports System.Windows.Forms

Public Class Pre_flight_Labels
    ''' <summary>
    ''' Set to -1 after the first Shown event; together with current_mode it lets Load skip
    ''' rebuilding the list.
    ''' </summary>
    Dim loaded As Integer
    Dim current_mode As Integer
    Private Sub custom_width_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Label_position.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub custom_width_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_position.TextChanged
    End Sub

    Private Sub Labels_Position_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Public Sub New()

        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Labels_Position_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim index As Integer

        ' Both flags start at -1 here, and only Btn_ok_Click replaces pass2.
        pass2 = -1
        Pre_flight_Labels_Run = -1
        ' A reopen in the same mode keeps the existing list and selection.
        If loaded = -1 And current_mode = pass4 Then Exit Sub
        current_mode = pass4

        label_to_run.Items.Clear()

        ' Mode 1 lists address label layouts and any other mode lists name tags; each item carries
        ' its name as text and its ID as data.
        If current_mode = 1 Then
            Call OpenGSV("Qry_Load_label")
            For index = 0 To MaxrowsGSV
                Call ComboBuild(label_to_run, ViewGSV("Label_name", index), ViewGSV("ID", index))
            Next
        Else
            Call OpenGSV("Qry_Load_tag")
            For index = 0 To MaxrowsGSV
                Call ComboBuild(label_to_run, ViewGSV("tag_name", index), ViewGSV("ID", index))
            Next
        End If

        ' The state-line option is shown only for address labels when address_format is 0.
        If address_format = 0 And current_mode = 1 Then States_Line.Visible = True Else States_Line.Visible = False

        ' Preselecting the first item lets OK run at once, so the setup message appears only when
        ' the list is empty.
        If label_to_run.Items.Count > 0 Then label_to_run.SelectedIndex = 0 : Exit Sub   'added on 5/1/21 to prevent the need to update an option before running labels like this

        If current_mode = 1 Then
            MsgBox("Address labels are yet to be setup in the global setup area of Pastoral Care", vbOKOnly Or vbInformation, Pc)
        Else
            MsgBox("Name Tags are yet to be setup in the global setup area of Pastoral Care", vbOKOnly Or vbInformation, Pc)
        End If

    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Cancel.Click
        ' We are cancelling the run attempt
        pass2 = -1
        Me.Close()
    End Sub

    Private Sub Btn_ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_ok.Click

        If label_to_run.SelectedIndex = -1 Then
            If current_mode = 1 Then
                MsgBox("Unable to run this report as the Address labels are yet to be setup in the global setup area of Pastoral Care", vbOKOnly Or vbInformation, Pc)
            Else
                MsgBox("Unable to run this report as the Name Tags are yet to be setup in the global setup area of Pastoral Care", vbOKOnly Or vbInformation, Pc)
            End If
            Exit Sub
        End If

        If current_mode = 1 Then
            label_tag_id = ComboItemD(label_to_run, label_to_run.SelectedIndex)
        Else
            Name_Tag_Id = ComboItemD(label_to_run, label_to_run.SelectedIndex)
        End If

        ' Example: a blank or "0" position becomes "1", giving pass2 = 0. An entry of "3" gives
        ' pass2 = 2.
        If Val(Label_position.Text) < 1 Then Label_position.Text = "1"
        pass2 = Val(Label_position.Text) - 1

        ' Checked maps to 0 and unchecked to -1.
        If States_Line.Checked = True Then Mailing_Label_State_Only = 0 Else Mailing_Label_State_Only = -1

        Me.Close()

    End Sub
    Private Sub Labels_Position_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call CursorFree()
        loaded = -1
    End Sub

    Private Sub label_to_run_SelectedIndexChanged(sender As Object, e As EventArgs) Handles label_to_run.SelectedIndexChanged

    End Sub
End Class
