<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Registry_Find
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents btn_address_open As System.Windows.Forms.Button
    Friend WithEvents btn_address_map As System.Windows.Forms.Button
    Friend WithEvents btn_address_email As System.Windows.Forms.Button
    Friend WithEvents btn_address_sms As System.Windows.Forms.Button
    Friend WithEvents Find_Tab As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Commitment As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Marriage As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Funeral As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Comittment_Officiating As System.Windows.Forms.ComboBox
    Friend WithEvents Commitment_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Commitment_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Sponsor_list As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Marriage_Officiating As System.Windows.Forms.ComboBox
    Friend WithEvents Marriage_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Directors As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Funeral_Officiating As System.Windows.Forms.ComboBox
    Friend WithEvents Funeral_Location As System.Windows.Forms.ComboBox
    Friend WithEvents Funeral_Interment As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Commitment_Date_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Commitment_Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Marriage_Date_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Marriage_Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Funeral_Date_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Funeral_Date_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents history_surname_id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Commitment_Order_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Commitment_Order_Surname As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Marriage_Order_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Marriage_Order_Surname As System.Windows.Forms.RadioButton
    Friend WithEvents Funeral_Order_Date As System.Windows.Forms.RadioButton
    Friend WithEvents Funeral_Order_Surname As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Commitment_findagain As System.Windows.Forms.Button
    Friend WithEvents Btn_Marriage_Find_Again As System.Windows.Forms.Button
    Friend WithEvents Btn_Funeral_Find_Again As System.Windows.Forms.Button
    Friend WithEvents c_Year_record As System.Windows.Forms.ComboBox
    Friend WithEvents C_Date As System.Windows.Forms.RadioButton
    Friend WithEvents C_Year As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents M_Date As System.Windows.Forms.RadioButton
    Friend WithEvents M_Year_record As System.Windows.Forms.ComboBox
    Friend WithEvents M_Year As System.Windows.Forms.RadioButton
    Friend WithEvents F_Date As System.Windows.Forms.RadioButton
    Friend WithEvents F_Year_record As System.Windows.Forms.ComboBox
    Friend WithEvents F_Year As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Comm_Search As System.Windows.Forms.TextBox
    Friend WithEvents Marriage_Search As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Funeral_Search As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btn_untag As Button
    Friend WithEvents btn_tag As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button

    Dim loaded As Integer
    Dim Commitment_tag As Integer
    Dim Marriage_tag As Integer
    Dim Funeral_tag As Integer
    Dim text_search As String
    Dim fnd_search As Integer
End Class
