<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_Main_Menu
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

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ToolStripButton_test As ToolStripButton
    Friend WithEvents ToolStripButton2_History As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As ToolStripButton
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents Table1 As TabPage
    Public WithEvents Group_List As DataGridView
    Friend WithEvents table2 As TabPage
    Public WithEvents Contact_list As DataGridView
    Friend WithEvents Email_Text As TXTextControl.TextControl
    Friend WithEvents ToolStripButton_Send As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Given As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Surname As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3_Image As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDown_HyperLink As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit_hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View_HyperLinks As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Private WithEvents mnuTable_Properties As ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton_colour As ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripButton1_Clear As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton2 As ToolStripDropDownButton
    Friend WithEvents Speller_Switch As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents EditUserDictionaryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ToolStripButton2_retrieve As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents Email_Button_Bar As TXTextControl.ButtonBar
    Friend WithEvents Subject As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ReadReceipt As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Send_Method As ComboBox
    Friend WithEvents Error_Label As Label
    Friend WithEvents Email_Priotity As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Include_Contacts As CheckBox
    Friend WithEvents Include_Lists As CheckBox
    Friend WithEvents ToolStripButton_Attachments As ToolStripButton
    Friend WithEvents focus_hidden As Label
    Friend WithEvents Column3 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Label4 As Label
    Friend WithEvents Available_list As ComboBox
    Friend WithEvents tag_label As Label
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Focus_Object As TextBox
    Friend WithEvents ToolStripButton1_save As ToolStripDropDownButton
    Friend WithEvents Tool_Save_Record As ToolStripMenuItem
    Friend WithEvents Tool_Save_As As ToolStripMenuItem
    Friend WithEvents ContextMenu_Clipboard As ContextMenuStrip
    Friend WithEvents Context_Cut As ToolStripMenuItem
    Friend WithEvents Context_Copy As ToolStripMenuItem
    Friend WithEvents Context_Paste As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents Context_Undo As ToolStripMenuItem
    Friend WithEvents Context_Redo As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents Context_Search As ToolStripMenuItem
    Friend WithEvents Context_Colour As ToolStripMenuItem
    Friend WithEvents Context_Background As ToolStripMenuItem
End Class
