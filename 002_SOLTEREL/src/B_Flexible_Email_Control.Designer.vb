<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class B_Flexible_Email_Control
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

    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents manual_group As System.Windows.Forms.GroupBox
    Friend WithEvents Other_Surname As System.Windows.Forms.CheckBox
    Friend WithEvents Hidden_Email As System.Windows.Forms.CheckBox
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Order As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Email_Priotity As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btn_edit As System.Windows.Forms.Button
    Private WithEvents Email_List As System.Windows.Forms.DataGridView
    Friend WithEvents Tag_Amount As System.Windows.Forms.Label
    Friend WithEvents Tag_label As System.Windows.Forms.Label
    Friend WithEvents ReadReceipt As System.Windows.Forms.CheckBox
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Subject As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Item_list As System.Windows.Forms.ListBox
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Given As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Surname As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3_Image As System.Windows.Forms.ToolStripButton
    Private WithEvents mnuTable As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem21 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Insert_ColumnToTheLeft As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_ColumnToTheRight As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuItem24 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Insert_RowAbove As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Insert_RowBelow As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Column As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Delete_Rows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells_shiftLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells_entireRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells_entireColumn As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Table As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Row As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Select_Column As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Select_Cell As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split_Above As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuTable_Split_Below As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents mnuTable_Properties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton_colour As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Attachment_list As System.Windows.Forms.ListBox
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents bnt_Attachment As System.Windows.Forms.Button
    Friend WithEvents Error_Label As System.Windows.Forms.Label
    Friend WithEvents Send_Method As System.Windows.Forms.ComboBox
    Friend WithEvents btn_List As System.Windows.Forms.Button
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
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton1_Clear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Spell_Image As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripDropDown_HyperLink As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit_hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View_HyperLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents No_Email_address As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Email_Letter As System.Windows.Forms.ListBox
    Friend WithEvents custom_Letter As System.Windows.Forms.CheckBox
    Friend WithEvents btn_details_edit As System.Windows.Forms.Button
    Friend WithEvents Personal_details As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton_Save As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_Save_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Save_As As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_Clipboard As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Colour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Background As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Visit_Address As System.Windows.Forms.ComboBox
    Friend WithEvents Visit_label As System.Windows.Forms.Label
    Friend WithEvents Signature_Label As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton_Signature As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents Duplicate_Email As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton_CC As System.Windows.Forms.ToolStripButton
End Class
