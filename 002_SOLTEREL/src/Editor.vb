' Declares the Editor window as a Windows Forms form, with the designer-generated attribute
' marking the class as one the Windows Forms designer maintains. The first block of fields holds
' the form's controls and grid columns. The second block holds private working state: a current
' person id, string arrays of detail values, per-section change markers, and Integer fields that
' serve as flags. The Imports bring report export (PDF, HTML, XML, Excel), OleDb data access,
' cryptography, mail, FTP, Windows service and FileIO namespaces into scope, but only for this
' file's code.
Imports MailBee
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Export.Xml
Imports GrapeCity.ActiveReports.Export.Html
Imports GrapeCity.ActiveReports.Export.Excel
Imports GrapeCity.ActiveReports.Export.Excel.Section
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.ServiceProcess
Imports Microsoft.VisualBasic.FileIO
Imports System.Net.Mail
Imports Xceed.Ftp


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method attach to these controls' events through a Handles clause. Visual
    ''' Basic keeps that handler attached when a new control instance is assigned to the field.
    ''' Friend makes each control reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents Label53 As Label
    Friend WithEvents ToolStripButton1_Visitation As ToolStripButton
    Friend WithEvents Visit_Target As TextBox
    Friend WithEvents Label73 As Label
    ''' <summary>
    ''' The names are designer defaults, so the declared type is the only guide to each column.
    ''' In_date is a check box column, so its cells hold a checked state rather than date text.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents Group_Name As DataGridViewTextBoxColumn
    Friend WithEvents In_date As DataGridViewCheckBoxColumn
    Friend WithEvents Out_Date As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents ImageList3 As ImageList
    Friend WithEvents btn_personal As Button
    Friend WithEvents btn_address As Button
    Friend WithEvents Memo_Opening As CheckBox
    Friend WithEvents ToolNew As ToolStripDropDownButton
    Friend WithEvents New_Add_Record As ToolStripMenuItem
    Friend WithEvents New_Pre_fill As ToolStripMenuItem
    Friend WithEvents Financer_cover As Panel
    Friend WithEvents Label74 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Getting_Started_Menu As ToolStripMenuItem
    Friend WithEvents OnlineTutorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btn_visit_view As Button
    Friend WithEvents Marital_Status As Button
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Btn_Registry_Link As Button
    Friend WithEvents OptionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CccToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents File_Menu_Auto_save As ToolStripMenuItem
    Friend WithEvents ImportExternalDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Cloud_pin_label As Label
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents Visit_Ascending As Button
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Comments As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Visit_Decending As Button
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Like every Integer field here, this starts at 0 until it is assigned, so 0 is what unset
    ''' state reads as.
    ''' </summary>
    Private Person_id As Integer
    Private name_memory As String
    ''' <summary>
    ''' These arrays are declared without bounds, so each is Nothing until a ReDim or an assignment
    ''' gives it one. Indexing one before that throws a NullReferenceException. A ReDim without
    ''' Preserve discards the existing contents.
    ''' </summary>
    Private Detail_Temp() As String
    Private Detail_Data() As String
    Private Detail_Hidden() As Integer

    Private import_active As Integer
    Private current_portrait_loaded As String

    ''' <summary>
    ''' This flag is an Integer even though the comment calls it a Boolean. Tests must compare
    ''' against a number. When a Boolean is converted into it, True becomes -1 rather than 1, so
    ''' code that checks for 1 would miss a value set from True.
    ''' </summary>
    Private dont_update_focus As Integer 'Boolean

    Private moving_list As Integer 'Boolean
    Private List_Box_Memory_Postion As Integer
    Private updating_list As Integer 'Boolean
    Private list_type As Integer
    Private Family_Members_Highlight_Memory As Integer 'Family_Members_Highlight_Memory = Person_Id
    Private Family_Entry_list_Memory As Integer
    Private Family_Entry_position_Memory As Integer
    Private lock_memory As Integer
    Private Delay_Portrait_Click As Integer
    Private Can_Open_Portrait As Integer


    Private Global_Change As Integer
    Private change_position As Integer
    Private master_change_position As Integer

    ''' <summary>
    ''' Each section has its own unsized change array. Their lengths are independent, so each one
    ''' has to be sized separately before any element is read or written.
    ''' </summary>
    Private Detail_change() As Integer
    Private status_change() As Integer
    Private Pin_change() As Integer
    Private Occupation_change() As Integer
    Private In_group_change() As Integer
    Private Active_Ministry_change() As Integer
    Private Potential_ministry_change() As Integer
    Private medical_change() As Integer
    Private relationship_change() As Integer
    Private Individual_date_change() As Integer
    Private flexi_change() As Integer
    Private Sms_change() As Integer
    Private Email_Change() As Integer
    Private family_group_change As Integer
    Private Date_Edit_Create_Change As Integer
    Private Family_Makeup_Change As Integer
    Private family_date_change As Integer
    Private family_event_change As Integer
    Private Other_contacts_change As Integer
    Private Visitation_change As Integer
    Private Visitation_Target_change As Integer
    Private Address_change As Integer
    Private File_memo_change As Integer
    Private last_portrait_load_active As Integer
    Private Surname_changed As Integer
    Private primary_name_Ch As Integer
    Private Date_last_edit_Change As Integer
    Private Family_condition_changed As Integer
    Private Name_change As Integer


    Private Blank_photo_active As Integer
    Private First_time_load_new_file As Integer
    Private moving_list_automatically As Integer

    Private dont_update_visitation_change As Integer
    Private loading_medical_test As Integer

    Private dont_reset_personal_details As Integer

    Private repositioning_medical_list As Integer
    Private repositioning_relationship_list As Integer

    ''' <summary>
    ''' This string starts as Nothing. The Visual Basic = operator treats Nothing as equal to an
    ''' empty string, but calling a method on it still throws.
    ''' </summary>
    Private Final_date As String

    Private Update_record As Integer

    Private Test_Validating As Integer ' Boolean

    Private Loading_Setups As Integer

    Private menu_option_position As Integer

    Private Surname_Id As Integer
    Private Family_Status_Primary As Integer
    Private Family_Status_Secondary As Integer
    Private Family_File_Mode As Integer
    Private person_id_string As String
    Private Transfer_Exists As Integer

    Private Audio_Note As String
    Private Portrait_memory As String
    Private Last_portrait_loaded As Integer
    Private personal_information_change As Integer

    ''' <summary>
    ''' Id_position is two-dimensional. ReDim Preserve can change only its last dimension, so
    ''' growing the first dimension loses the stored values.
    ''' </summary>
    Private Id_Used() As Integer
    Private Id_position(,) As Integer
    Private Change_position_order() As Integer

    Private loading_new_family_file As Integer
    Private Dont_Save_Data As Integer
    Private Cancel_all_operations As Integer
    Private Dont_play_audio_note_on_reload As Integer

    Private loading_master_grid As Integer ' Boolean

    Private automatic_family_list_change As Integer
    ''' <summary>
    ''' Declared as Object, this can hold a value of any type. Reading it as a color needs a cast or
    ''' late binding, and a value of the wrong type fails only when it is used.
    ''' </summary>
    Private Background_Family_color As Object
    Private Go_home As Integer
    Private allow_exit_editor As Integer
    Private sec As String

    ''' <summary>
    ''' These four arrays are separate allocations. If code reads a name, email, mobile and
    ''' birthdate through one shared index, all four must be sized alike, or the shorter ones throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private people_names() As String
    Private people_email() As String
    Private people_mobile() As String
    Private people_birthdate() As String

    Private loading_visitation As Integer
    Private alter_Change_allowed As Integer
    Private Go_home_value As Integer
    Private Relationship_focus As Integer
    ''' <summary>
    ''' The notes and images arrays are likewise independent. Each must be allocated on its own
    ''' before use.
    ''' </summary>
    Private transfer_notes_memory() As String
    Private transfer_images_memory() As String


    ''' <summary>
    ''' The local and destination path arrays are separate as well. If entries are paired by index,
    ''' both arrays need the same length.
    ''' </summary>
    Private local_path_file() As String
    Private Dest_path_file() As String

End Class
