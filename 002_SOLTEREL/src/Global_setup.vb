Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Runtime.CompilerServices
Imports System.Net.Mail
Imports Microsoft.Win32
Imports SOLTEREL.Common_routines
Imports SOLTEREL.Database_routines
Imports SOLTEREL.Data_collection

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Global_setup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Dim at class level in a class is Private to this form. Each Integer flag below starts at 0
    ''' when the form is created, so 0 is the unset state until code assigns another value.
    ''' </summary>
    Dim Render_display As Integer 'stop reset when loading display

    Dim reset_checked As Integer
    Dim startup_table_change As Integer
    Dim Church_Name_Change As Integer
    Dim Email_Change As Integer
    Dim cancel As Integer
    Dim change As Integer
    Dim Email_tracking_change As Integer 'if changes have been made
    Dim setup_email_tracking_highlight As Integer

    Dim loading As Integer
    Dim SMS_Change As Integer
    Dim loading_sms As Integer
    Dim sms_password_Cha As Integer
    Dim username_change As Integer
    Dim sms_tracking_change As Integer
    Dim email_Sender_change As Integer
    Dim audio_note_change As Integer
    Dim new_record As Integer
    Dim Entering_tab As Integer
    Dim Email_track_first_show As Integer
    Dim Sms_track_first_show As Integer
    Friend mapping_change As Integer
    Dim Update_record As Integer
    ''' <summary>
    ''' Final_ref starts as Nothing, not as an empty string. In Visual Basic, Final_ref = "" is True
    ''' for Nothing, but calling a member such as .Length on it throws.
    ''' </summary>
    Dim Final_ref As String
    Dim mapping_first_time As Integer
    Dim Tag_change As Integer
    Dim Label_change As Integer
    Dim update_in_process As Integer
    Dim Need_to_update_label_to_DB As Integer
    Dim Need_to_update_tag_to_DB As Integer
    ''' <summary>
    ''' label_item_id and Tag_item_id start at 0 like the other Integer fields, so 0 is their value
    ''' before any assignment.
    ''' </summary>
    Dim label_item_id As Integer
    ''' <summary>
    ''' Tag_integer and Tag_string are sized where declared, as the label arrays are: integer slots 0
    ''' to 32 (32 is spare1) and string slots 0 to 7, as load_tag fills them.
    ''' </summary>
    Dim Tag_integer(32) As Integer
    Dim Tag_string(7) As String
    Dim Tag_item_id As Integer
    Dim Current_Tag_pos As Integer
    Dim splash_change As Integer

    ''' <summary>
    ''' loaded starts at 0 for every new instance of the form, so a reopened settings screen begins
    ''' as not loaded again.
    ''' </summary>
    Dim loaded As Integer 'finished loading screen display is showing

End Class
