' Declares the fields of a designer-generated Windows Forms window class. Its controls, menus and
' toolbar items are each held in a WithEvents field, so that Handles clauses in the class can bind
' event handlers to them. Private fields after them hold the form's working state. No behaviour is
' defined here: the fields only take values when the class assigns them.
Imports System.Data.OleDb
Imports System.Security
Imports System.IO.StringReader
Imports TXTextControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class A_Main_Sms_Control
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These Public WithEvents fields let any code holding the form read or replace a control.
    ''' Assigning a new instance to a WithEvents field detaches the Handles-bound handlers from the
    ''' old object and attaches them to the new one.
    ''' </summary>
    Public WithEvents btn_down As Button
    Public WithEvents btn_up As Button
    Public WithEvents Order As CheckedListBox
    Public WithEvents Tag_Amount As Label
    Public WithEvents Tag_label As Label
    ''' <summary>
    ''' Sms_Text is a TextControl from the TXTextControl library, a rich text editor rather than a
    ''' standard TextBox, so its content is read and written through that library's members.
    ''' </summary>
    Public WithEvents Sms_Text As TXTextControl.TextControl
    Public WithEvents Item_list As ListBox
    Public WithEvents ToolStrip3 As ToolStrip
    Public WithEvents ToolStripButton_Given As ToolStripButton
    Public WithEvents ToolStripButton_Surname As ToolStripButton
    Public WithEvents ToolStripSeparator11 As ToolStripSeparator
    Public WithEvents ToolStripButton1_Clear As ToolStripButton
    Public WithEvents Error_Label As Label
    Public WithEvents ToolStripButton_Close As ToolStripButton
    Public WithEvents ToolStripSeparator5 As ToolStripSeparator
    Public WithEvents ToolStripLabel1 As ToolStripLabel
    Public WithEvents ToolStripButton_Load As ToolStripButton
    Public WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Public WithEvents Create_and_Send As ToolStripMenuItem
    Public WithEvents Create_only As ToolStripMenuItem
    Public WithEvents ToolStripButton1_tracking As ToolStripButton
    Public WithEvents ToolStripButton_Queue As ToolStripButton
    Public WithEvents ToolStripButton_Help As ToolStripButton
    Public WithEvents Return_Id As TextBox
    Public WithEvents Schedule_Pick_Date As DateTimePicker
    Public WithEvents Schedule_Pick_Time As DateTimePicker
    Public WithEvents btn_Daylight As Button
    Public WithEvents Schedule As CheckBox
    Public WithEvents mode_individual As RadioButton
    Public WithEvents Mode_Family As RadioButton
    Public WithEvents ToolStripButton_Filters As ToolStripButton
    Public WithEvents ToolStripButton_test As ToolStripButton
    Public WithEvents ToolStripButton2_History As ToolStripButton
    Public WithEvents ToolStripSeparator7 As ToolStripSeparator
    Public WithEvents ToolStripDropDownButton_Toolbox As ToolStripDropDownButton
    Public WithEvents ToolStripMenuItem_Family As ToolStripMenuItem
    Public WithEvents ToolStripSeparator9 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem_Groups As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem_QuickDate As ToolStripMenuItem
    Public WithEvents ToolStripSeparator10 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem_Manual As ToolStripMenuItem
    Public WithEvents ToolStripSeparator12 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem_Navigate As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem_Exit As ToolStripMenuItem
    Public WithEvents ToolStripButton2_retrieve As ToolStripButton
    Public WithEvents ToolStripSeparator3 As ToolStripSeparator
    Public WithEvents ToolStripButton1 As ToolStripButton
    Public WithEvents ToolStripDropDownButton2 As ToolStripDropDownButton
    Public WithEvents Speller_Switch As ToolStripMenuItem
    Public WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Public WithEvents ToolStripSeparator8 As ToolStripSeparator
    Public WithEvents EditUserDictionaryToolStripMenuItem As ToolStripMenuItem
    Public WithEvents No_Phone_number As CheckBox
    Public WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Public WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Public WithEvents HelpContentsToolStripMenuItem As ToolStripMenuItem
    Public WithEvents HelpIndexToolStripMenuItem As ToolStripMenuItem
    Public WithEvents FenviVioManualToolStripMenuItem As ToolStripMenuItem
    Public WithEvents ToolStripSeparator13 As ToolStripSeparator
    Public WithEvents AboutFenviVioToolStripMenuItem As ToolStripMenuItem
    Public WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Public WithEvents ToolStripSeparator14 As ToolStripSeparator
    Public WithEvents Getting_Started_Menu As ToolStripMenuItem
    Public WithEvents ToolStripButton1_save As ToolStripDropDownButton
    Public WithEvents Tool_Save_Record As ToolStripMenuItem
    Public WithEvents Tool_Save_As As ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip appears on right-click only for controls whose ContextMenuStrip property
    ''' is set to it. The Context_ items below are its entries only once they are added to its Items
    ''' collection.
    ''' </summary>
    Public WithEvents ContextMenu_Clipboard As ContextMenuStrip
    Public WithEvents Context_Cut As ToolStripMenuItem
    Public WithEvents Context_Copy As ToolStripMenuItem
    Public WithEvents Context_Paste As ToolStripMenuItem
    Public WithEvents ToolStripSeparator15 As ToolStripSeparator
    Public WithEvents Context_Undo As ToolStripMenuItem
    Public WithEvents Context_Redo As ToolStripMenuItem
    Public WithEvents ToolStripSeparator16 As ToolStripSeparator
    Public WithEvents Context_Search As ToolStripMenuItem
    Public WithEvents Remember_settings As CheckBox
    ''' <summary>
    ''' Friend limits these two buttons to code in the same assembly, unlike the Public controls
    ''' around them.
    ''' </summary>
    Friend WithEvents btn_untag As Button
    Friend WithEvents btn_tag As Button
    Public WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Public WithEvents ToolStripSeparator17 As ToolStripSeparator
    Public WithEvents ToolStripMenuItem6 As ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private to the form. Integer fields start at 0 and
    ''' String fields at Nothing until something assigns them.
    ''' </summary>
    Dim sms_Sent As Integer
    Dim family_group As Integer
    Dim sorting_list_manually As Integer
    Dim saved_name As String

    Dim by_pass_reset As Integer

    Dim loaded_record As Integer
    ''' <summary>
    ''' Sms_Option through Sms_Low_Amount are held as String. Any arithmetic on Sms_Cost or
    ''' Sms_Low_Amount therefore needs an explicit conversion, and a non-numeric value fails at that
    ''' conversion rather than here.
    ''' </summary>
    Dim Sms_Option As String
    Dim Sms_Name As String
    Dim Sms_Password As String
    Dim Sms_Return_Mobile As String
    Dim Sms_International_Area As String
    Dim Sms_Cost As String
    Dim Sms_First_Digits As String
    Dim Sms_Local_Area As String
    Dim Sms_Low_Amount As String
    Dim Sms_Daylight_Saving As Integer

    Dim Auto_Start_Send As Integer
    Dim mem_family_group As Integer
    Dim Original_caption As String

    Dim tracking_tag_total As Integer
    ''' <summary>
    ''' Single keeps only about seven significant digits. A credit balance of 1234567.89 would be
    ''' stored as 1234568, and small fractional amounts can drift after repeated additions.
    ''' </summary>
    Dim Sms_Credit_Available As Single
    Dim timer_count As Integer
    Dim loaded As Integer

    Dim loading_list As Integer

End Class
