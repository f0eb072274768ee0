' Declares part of a Windows Forms window, with controls for commitment, groom, bride and funeral
' entries and a report tree with preview pictures and toolbar buttons. It also declares private
' flags, record numbers and connect ids that the rest of the class shares. Test_Validate is the
' only logic here. It clears Test_Validating, asks the form to validate the focused control, then
' reads the flag back. The order matters: the reset must come before Me.Validate, and the read
' only after Validate returns.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Registry_Church
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets methods in any part of this partial class attach to these controls'
    ''' events with Handles clauses. Assigning a new control to one of these fields moves those
    ''' handlers onto the new control.
    ''' </summary>
    Friend WithEvents Groom_link As Label
    Friend WithEvents btn_Groom_View_all_Links As Button
    Friend WithEvents Bride_Family_Link As Label
    Friend WithEvents Bride_link As Label
    Friend WithEvents btn_Bride_View_all_Links As Button
    Friend WithEvents Btn_Bride_Break_Link As Button
    Friend WithEvents btn_Funeral_View_all_Links As Button
    Friend WithEvents funeral_Family_Link As Label
    Friend WithEvents Funeral_link As Label
    Friend WithEvents Btn_Funeral_Break_Link As Button
    Friend WithEvents Label84 As Label
    Friend WithEvents Groom_Preffered_Given As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents Bride_Preffered_Given As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents Funeral_Preffered_Given As TextBox
    Friend WithEvents Comm_title As ComboBox
    Friend WithEvents Label94 As Label
    Friend WithEvents Label96 As Label
    Friend WithEvents Groom_Title As ComboBox
    Friend WithEvents Label95 As Label
    Friend WithEvents Bride_Title As ComboBox
    Friend WithEvents Label97 As Label
    Friend WithEvents Funeral_Title As ComboBox
    Friend WithEvents Label99 As Label
    Friend WithEvents Relative_Title As ComboBox
    Friend WithEvents Label98 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Commitment_certificate As TextBox
    Friend WithEvents Label101 As Label
    Friend WithEvents Funeral_Cetificate As TextBox
    Friend WithEvents Label102 As Label
    Friend WithEvents Submission_date As TextBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ToolStripButton_Process As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents Report_tree As TreeView
    Friend WithEvents Preview_cover As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents ToolStripButton_format As ToolStripButton
    Friend WithEvents Preview_Background As PictureBox
    Friend WithEvents Preview_Report As PictureBox
    Friend WithEvents Label103 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents Btn_Commitment_Map As Button
    Friend WithEvents Btn_Commitment_Email As Button
    Friend WithEvents Btn_Commitment_SMS As Button
    Friend WithEvents Btn_Groom_Map As Button
    Friend WithEvents Btn_Groom_Email As Button
    Friend WithEvents Btn_Groom_SMS As Button
    Friend WithEvents Btn_Bride_Map As Button
    Friend WithEvents Btn_Bride_Email As Button
    Friend WithEvents Btn_Bride_Sms As Button
    Friend WithEvents Btn_Funeral_Map As Button
    Friend WithEvents Btn_Funeral_Email As Button
    Friend WithEvents Btn_Funeral_Sms As Button
    Friend WithEvents Label106 As Label
    Friend WithEvents Label105 As Label
    Friend WithEvents Btn_Birthdate As Button
    Friend WithEvents Btn_Commit_Date As Button
    Friend WithEvents btn_Groom_Date As Button
    Friend WithEvents Btn_Bride_birth As Button
    Friend WithEvents Btn_Funeral_date As Button
    Friend WithEvents Btn_Funeral_Passed As Button
    Friend WithEvents Btn_Funeral_Birthdate As Button
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim fields are Private to this class. They start at 0, or Nothing for the String
    ''' fields, so every flag reads as 0 until some code sets it.
    ''' </summary>
    Dim Full_view As Integer
    Dim loading_Comm_record As Integer
    Dim Notes_focus As Integer
    Dim Sponsor_Change As Integer
    Dim No_Setup_Records As Integer
    Dim forced_saved As Integer
    Dim Test_Validating As Integer
    ''' <summary>Runs the Validating of the control that has the focus, as the editor's does: -1 when a
    ''' handler set Test_Validating to refuse the value, else 0.</summary>
    Private Function Test_Validate() As Integer
        ' Reset first, so a -1 left over from an earlier check cannot make this call refuse a
        ' value that now passes.
        Test_Validating = 0
        ' Validating handlers run synchronously inside this call. The Boolean that Validate
        ' returns is ignored, and the outcome is taken only from Test_Validating.
        Me.Validate()
        ' Only -1 counts as a refusal. If a handler leaves the flag at 0, or sets it to another
        ' value such as 1, the function returns 0.
        If Test_Validating = -1 Then Return -1
        Return 0
    End Function
    Dim Commitment_Change As Integer
    Dim Marriage_Change As Integer
    Dim Funeral_Change As Integer
    ''' <summary>
    ''' Int32 is the same type as Integer. Each of the four sections (commitment, groom, bride,
    ''' funeral) keeps its own person id, surname id and surname, so storing a link for one section
    ''' never overwrites another section's link.
    ''' </summary>
    Dim Commitement_Connect_Person_id As Int32
    Dim Commitement_Connect_Surname_id As Int32
    Dim Commitement_Connect_Surname As String
    Dim Groom_Connect_Person_id As Int32
    Dim Groom_Connect_Surname_id As Int32
    Dim Groom_Connect_surname As String
    Dim Bride_Connect_Person_id As Int32
    Dim Bride_Connect_Surname_id As Int32
    Dim Bride_Connect_Surname As String
    Dim Funeral_Connect_Person_id As Int32
    Dim Funeral_Connect_Surname_id As Int32
    Dim Funeral_Connect_Surname As String
    Dim Break_link_active As Integer
    Dim loaded As Integer
    ''' <summary>
    ''' There is one current-record number for each of the commitment, marriage and funeral
    ''' sections, matching the three change flags declared above.
    ''' </summary>
    Dim Current_Commitment_Record As Integer
    Dim Current_Marriage_Record As Integer
    Dim Current_Funeral_Record As Integer
End Class
