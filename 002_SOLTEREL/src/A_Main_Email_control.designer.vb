Partial Class A_Main_Email_control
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

    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btn_List As System.Windows.Forms.Button
    Friend WithEvents Tag_Amount As System.Windows.Forms.Label
    Friend WithEvents Tag_label As System.Windows.Forms.Label
    Private WithEvents Email_List As System.Windows.Forms.DataGridView
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Friend WithEvents manual_group As System.Windows.Forms.GroupBox
    Friend WithEvents Other_Surname As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_Email As System.Windows.Forms.CheckBox
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Order As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Email_Priotity As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Send_Method As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ReadReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Attachment_list As System.Windows.Forms.ListBox
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents bnt_Attachment As System.Windows.Forms.Button
    Friend WithEvents mode_individual As System.Windows.Forms.RadioButton
    Friend WithEvents Mode_Family As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Load As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_and_Send As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Create_only As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1_tracking As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Queue As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Given As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Surname As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator

End Class
