' Declares a Windows Forms window's editor toolbar, context-menu and table-menu items, a
' ten-column grid, option check boxes and combo boxes, plus private fields for remembered text
' formatting, loading and sorting flags, and mail-server settings. Each control is a Friend
' WithEvents field, so handlers declared with Handles clauses follow whichever instance is
' assigned to it. Every other field is a class-level Dim, which makes it private to each form
' instance and starts it at its type's default value.
Imports System.Drawing
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Devices
Imports dbg = System.Diagnostics.Debug
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Deployment.Application


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class A_Main_Email_control
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Assigning a new item to any of these WithEvents fields detaches Handles-clause handlers from
    ''' the old instance and attaches them to the new one, so replacing a control in code keeps its
    ''' event wiring.
    ''' </summary>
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
    ''' <summary>
    ''' A CheckBox exposes its state through Checked, so code reading this option sees a Boolean,
    ''' unlike the Integer flags further down.
    ''' </summary>
    Friend WithEvents Remember_settings As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton_Signature As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDown_HyperLink As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Create_Hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit_hyperlink As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View_HyperLinks As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The table menu is a nested tree: insert, delete, select and split parents each own their
    ''' leaf items, with ToolStripSeparator fields only dividing groups.
    ''' </summary>
    Friend WithEvents mnuTable As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Insert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Insert_Table As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuItem21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTable_Insert_ColumnToTheLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Insert_ColumnToTheRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuItem24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTable_Insert_RowAbove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Insert_RowBelow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Table As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Column As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Rows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The three delete-cells choices are separate ToolStripMenuItem fields, so each can carry its
    ''' own Click handler.
    ''' </summary>
    Friend WithEvents mnuTable_Delete_Cells_shiftLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells_entireRow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Delete_Cells_entireColumn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Select As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Select_Table As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Select_Row As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Select_Column As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Select_Cell As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Split As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Split_Above As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTable_Split_Below As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Text colour and background colour are offered both from this toolbar drop-down and from the
    ''' Context_Colour and Context_Background menu items.
    ''' </summary>
    Friend WithEvents ToolStripDropDownButton_colour As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TextColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBackgroundColourToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Signature_Label As System.Windows.Forms.Label
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Duplicate_Email As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButton_CC As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Column1 is the grid's only check-box column, and its cell values are Boolean or null,
    ''' whereas Column2 through Column10 hold text cells.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Year and month are chosen through two separate ComboBoxes, so any code that combines them
    ''' has to read both.
    ''' </summary>
    Friend WithEvents Prayer_Year As System.Windows.Forms.ComboBox
    Friend WithEvents Prayer_Month As System.Windows.Forms.ComboBox
    Friend WithEvents Exchange_Prayer As System.Windows.Forms.CheckBox
    Friend WithEvents Exchange_panel As System.Windows.Forms.Panel
    Friend WithEvents Button_Prayer_Setup As System.Windows.Forms.Button
    Friend WithEvents Opt_Send_all_Emails As System.Windows.Forms.CheckBox

#Region "memory"
    ''' <summary>
    ''' The remembered font name is a String, so it is Nothing until assigned.
    ''' </summary>
    Dim Memory_font As String
    ''' <summary>
    ''' Bold, italic and underline are held as Integers rather than Booleans and start at 0 on a new
    ''' form instance.
    ''' </summary>
    Dim Memory_Bold As Integer
    Dim Memory_italic As Integer
    Dim Memory_underline As Integer
    ''' <summary>
    ''' Font size is a Single, matching the type that System.Drawing.Font uses for its size.
    ''' </summary>
    Dim Memory_size As Single
    ''' <summary>
    ''' A Color field starts as the default structure value, which equals Color.Empty, so an unset
    ''' colour can be detected with IsEmpty.
    ''' </summary>
    Dim Memory_Forecolour As Color
    Dim Memory_Backcolour As Color
#End Region
    ''' <summary>
    ''' These Integer state flags start at 0 each time a form instance is created and keep their
    ''' values only for that instance.
    ''' </summary>
    Dim Paragraph_Change As Integer
    Dim email_Sent As Integer
    Dim sorting_list_manually As Integer
    Dim first_time As Integer
    Dim loading_list As Integer
    Dim family_group As Integer
    ''' <summary>
    ''' Starts as Nothing rather than an empty string until assigned.
    ''' </summary>
    Dim saved_name As String
    Dim by_pass_reset As Integer
    Dim loaded_record As Integer
    'Security_Options
    Dim Smtp_server As String
    ''' <summary>
    ''' Authentication, mail option, SSL mode, SSL option, chunking and the auto port choice are all
    ''' plain Integers, so their allowed values are not limited by the type.
    ''' </summary>
    Dim Server_Authentication As Integer
    Dim Mail_User_Name As String
    ''' <summary>
    ''' The user name and password are kept as ordinary String fields for the lifetime of the form
    ''' instance.
    ''' </summary>
    Dim Mail_Password As String
    Dim mail_Authentication As Integer
    Dim Mail_Option As Integer
    Dim Auto_Port_SSL As Integer
    Dim SSL_Mode As Integer
    Dim SSL_Option As Integer
    ''' <summary>
    ''' Port is an Integer that starts at 0 until it is assigned.
    ''' </summary>
    Dim Port As Integer
    Dim Chunking As Integer
    Dim Email_Address As String
    Dim Email_Name As String
    ''' <summary>
    ''' The delay is split across one Integer and two Strings, so code using the time part has to
    ''' convert the text itself.
    ''' </summary>
    Dim Email_Delay As Integer
    Dim Email_Delay_Email As String
    Dim Email_delay_Time As String
    ''' <summary>
    ''' The restriction flag and the amount are separate Integers, and both start at 0.
    ''' </summary>
    Dim Email_Restriction As Integer
    Dim Email_Restriction_Amount As Integer
    Dim Auto_Start_Send As Integer

    ''' <summary>
    ''' Starts as Nothing until it is assigned.
    ''' </summary>
    Dim Original_caption As String
    ''' <summary>
    ''' An Integer, not a Boolean, and 0 when the form instance is created.
    ''' </summary>
    Dim loaded As Integer


End Class
