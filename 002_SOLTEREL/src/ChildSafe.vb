' Declares the controls of a Windows Forms window and the private fields that hold its state. Each
' control sits in a Friend WithEvents field, so any code in the same assembly can reach it and any
' Handles clause on that field follows whatever control the field holds. The controls are list
' boxes, a tab control and its pages, combo boxes, text boxes, labels, buttons, panels, grid
' columns, an image list and menu items. The private fields after the controls are mostly Integer,
' plus two Strings, and they keep their default values until code assigns them.
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports System.Math
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Object
Imports Declarations
Imports Microsoft.VisualBasic
Imports System
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports MailBee
Imports MailBee.Pop3Mail
Imports MailBee.ImapMail
Imports MailBee.Outlook
Imports MailBee.SmtpMail
Imports MailBee.Mime
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ChildSafe
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents binds Handles clauses to the field rather than to one object, so assigning a
    ''' different ListBox here detaches those handlers from the old control and attaches them to the
    ''' new one.
    ''' </summary>
    Friend WithEvents People As System.Windows.Forms.ListBox
    ''' <summary>
    ''' The TabPage fields below are independent references, so holding a page in a field does not
    ''' by itself place it in this TabControl or fix its position among the tabs.
    ''' </summary>
    Friend WithEvents Compliance_tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Risk_label As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox values are read through SelectedItem, SelectedIndex or Text, and SelectedIndex is
    ''' -1 while nothing from the list is chosen, which code reading these three boxes has to allow
    ''' for.
    ''' </summary>
    Friend WithEvents Review As System.Windows.Forms.ComboBox
    Friend WithEvents Status As System.Windows.Forms.ComboBox
    Friend WithEvents Risk As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A CheckedListBox keeps checked state apart from selection, so CheckedItems and SelectedItems
    ''' can differ, and ItemCheck is raised before the new check state is applied.
    ''' </summary>
    Friend WithEvents Procedure As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents focus_text As System.Windows.Forms.TextBox
    Friend WithEvents Event_Filter As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents event_label As System.Windows.Forms.Label
    ''' <summary>
    ''' Keeping grid columns in named fields lets code reach a column directly instead of by index,
    ''' so the reference stays valid even if the column order in its grid changes.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents columnid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents datatgrid_id As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ToolStripButton raises Click like a Button, but it is an item hosted by a ToolStrip rather
    ''' than a Control of its own.
    ''' </summary>
    Friend WithEvents ToolStripButton_Remove As System.Windows.Forms.ToolStripButton
    Friend WithEvents Person_name_label As System.Windows.Forms.Label
    Friend WithEvents memory_name As System.Windows.Forms.ListBox
    Friend WithEvents Notes As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' ListBox items are plain objects, so the text shown for each record is whatever ToString or
    ''' the DisplayMember returns.
    ''' </summary>
    Friend WithEvents Application_records As System.Windows.Forms.ListBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents app_notes As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents application_approved_by As System.Windows.Forms.TextBox
    Friend WithEvents btn_Edit_Application As System.Windows.Forms.Button
    Friend WithEvents Btn_New_application As System.Windows.Forms.Button
    Friend WithEvents Approval As System.Windows.Forms.TextBox
    Friend WithEvents referee_surname As System.Windows.Forms.TextBox
    Friend WithEvents btn_New_Referee As System.Windows.Forms.Button
    Friend WithEvents referee_records As System.Windows.Forms.ListBox
    Friend WithEvents btn_Edit_Referee As System.Windows.Forms.Button
    Friend WithEvents referee_note As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents referee_given As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents referee_address As System.Windows.Forms.TextBox
    Friend WithEvents referee_phone As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents label101 As System.Windows.Forms.Label
    Friend WithEvents incident_recorded_by As System.Windows.Forms.TextBox
    Friend WithEvents incident_recorded As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents incident_status As System.Windows.Forms.TextBox
    Friend WithEvents btn_New_Incident As System.Windows.Forms.Button
    Friend WithEvents incident_records As System.Windows.Forms.ListBox
    Friend WithEvents btn_Edit_Incident As System.Windows.Forms.Button
    Friend WithEvents incident_reported As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents incident_time As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents incident_conclusion As System.Windows.Forms.TextBox
    Friend WithEvents incident_people As System.Windows.Forms.TextBox
    Friend WithEvents incident_investagated As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents incident_recorded_time As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' This ComboBox and the incident_status TextBox above are separate controls, so code that
    ''' changes one does not change the other.
    ''' </summary>
    Friend WithEvents incident_status_combo As System.Windows.Forms.ComboBox
    Friend WithEvents flags As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btn_Audit_Remove As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Controls placed inside a Panel are hidden along with it when the panel's Visible is set to
    ''' False.
    ''' </summary>
    Friend WithEvents Notes_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Application_panel As System.Windows.Forms.Panel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents referee_panel As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Incident_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Audit_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' Controls that use this ImageList pick images by index or key, so reordering the images
    ''' shifts every index-based reference.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' ToolStripMenuItem raises Click when chosen and can hold sub-items of its own in
    ''' DropDownItems.
    ''' </summary>
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' CheckBox exposes Checked as a Boolean and also CheckState, which can be Indeterminate only
    ''' when ThreeState is enabled.
    ''' </summary>
    Friend WithEvents individual_surnames As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes a field Private, and each Integer here starts at 0 when the form is
    ''' created, so a check against 0 is true until code assigns another value.
    ''' </summary>
    Dim unlock_net As Integer
    Dim current_tab As Integer
    Dim loaded As Integer
    Dim current_compliance As Integer
    Dim change As Integer
    ''' <summary>
    ''' A String field starts as Nothing, and VB string comparison treats Nothing as equal to an
    ''' empty string, while instance methods such as Length called on it throw.
    ''' </summary>
    Dim user_name As String
    Dim Risk_Change As Integer
    Dim Status_Change As Integer
    Dim Review_change As Integer
    Dim procedure_change As Integer
    Dim event_change As Integer
    Dim comment_change As Integer
    Dim Update_record As Integer
    ''' <summary>
    ''' Held as a String rather than a Date, so nothing checks or parses the value when it is
    ''' assigned here.
    ''' </summary>
    Dim Final_date As String
    ''' <summary>
    ''' These Integer fields use their whole range, so any value other than 0, including negative
    ''' ones, counts as True when converted to Boolean.
    ''' </summary>
    Dim Test_Validating As Integer
    Dim Disable_Selection As Integer
    Dim procedure_data_exists As Integer
    Dim loading_data As Integer
    Dim Notes_Change As Integer
    Dim Notes_Tab_Status As Integer
    Dim Audit_Active As Integer
    ''' <summary>
    ''' Like the other Integer fields, this starts at 0 and stays there until assigned.
    ''' </summary>
    Dim new_compliance As Integer
End Class
