' Holds one part of the Finance form: its control fields, the Dispose override that frees the
' form's component container, and private form-level values whose use lies elsewhere in the class.
' The controls are declared WithEvents, so Handles clauses can bind their events, and the fields
' keep the form's state between events.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Finance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the component container throws,
        ' so the base form always releases its own resources.
        Try
            ' Components are only disposed when disposing is True, not during finalization, and
            ' components stays Nothing if no component was ever added to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses, and reassigning a
    ''' field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Label2 As Label
    Friend WithEvents Old_Record As ListBox
    Friend WithEvents add_date As DateTimePicker
    Friend WithEvents View_Record As RadioButton
    Friend WithEvents Add_Record As RadioButton
    Friend WithEvents Btn_Date_Notes As Button
    Friend WithEvents btn_Analysis As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents PIN_Entry As RadioButton
    Friend WithEvents Next_Person As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents Enter_amount As TextBox
    Friend WithEvents Enter_PIN As TextBox
    Friend WithEvents Entry_Panel As Panel
    Friend WithEvents setup_panel As Panel
    Friend WithEvents btn_Delete As Button
    Friend WithEvents btn_edit_date As Button
    Friend WithEvents Total_Label As Label
    Friend WithEvents ToolStripButton_Process As ToolStripButton
    Friend WithEvents Date_Filter As TextBox
    Friend WithEvents Focus_Box As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents family_portrait As PictureBox
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents P_id As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Portrait_background As PictureBox
    Friend WithEvents Getting_Started_Menu As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem

    Dim Cloud_Date As String        'used for searching the dated records to display when in a particular view in reverse chronological order
    ''' <summary>
    ''' Class-level Dim makes these fields private to Finance; each Integer starts at 0 and each
    ''' String at Nothing until code assigns it.
    ''' </summary>
    Dim loaded As Integer
    Dim Current_Date_id As Integer              'Keeps track of which date is selected
    Dim edit_active As Integer
    Dim change As Integer
    Dim c_date As String
    Dim Full_view As Integer                'allows the viewing of more than one client balance details
    Dim Receipt_Filter_memory As Integer
    Dim P_I_N_Access_Only As Integer
End Class
