' Declares the controls and the per-instance state fields of a Windows Forms window with incident
' fields and records, audit and project selection, help and close buttons, and implements its
' disposal. The visible controls are Friend WithEvents fields, so handler methods can attach to
' their events through Handles clauses. The Integer and String fields hold state across calls for
' as long as the form instance lives. Dispose first releases the designer's component container,
' then always defers to the base Form.
Imports System.Data.OleDb
Imports SOLTEREL.Tooltip_handler

Imports Xceed.FileSystem
Imports SOLTEREL.Folder_Extensions
Imports TXTextControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Teacher_Child_Safe
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, assigning a different control to one of
    ''' these fields moves any Handles-based event handlers to the new instance and detaches them
    ''' from the old one.
    ''' </summary>
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents incident_conclusion As System.Windows.Forms.TextBox
    Friend WithEvents incident_people As System.Windows.Forms.TextBox
    Friend WithEvents incident_investagated As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents incident_recorded_time As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents label101 As System.Windows.Forms.Label
    Friend WithEvents incident_recorded_by As System.Windows.Forms.TextBox
    Friend WithEvents incident_recorded As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents incident_status As System.Windows.Forms.TextBox
    Friend WithEvents btn_New_Incident As System.Windows.Forms.Button
    ''' <summary>
    ''' This ListBox is the only list of incident records among the fields shown; the incident text
    ''' boxes below it sit beside it on the same form.
    ''' </summary>
    Friend WithEvents incident_records As System.Windows.Forms.ListBox
    Friend WithEvents incident_reported As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents incident_time As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btn_Edit_Incident As System.Windows.Forms.Button
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Audit_Panel As System.Windows.Forms.Panel
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents flags As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_Audit_Remove As System.Windows.Forms.Button
    Friend WithEvents Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Person_name_label As System.Windows.Forms.Label
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents memory_name As System.Windows.Forms.ListBox
    Friend WithEvents focus_text As System.Windows.Forms.TextBox
    Friend WithEvents Event_Filter As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These Dim fields are private to each form instance. The Integer fields start at 0, and the
    ''' String fields user_name and Final_date start as Nothing until code assigns them.
    ''' </summary>
    Dim unlock_net As Integer
    Dim current_tab As Integer
    Dim loaded As Integer
    Dim current_compliance As Integer
    Dim change As Integer
    Dim user_name As String
    Dim Risk_Change As Integer
    Dim Status_Change As Integer
    Dim Review_change As Integer
    Dim procedure_change As Integer
    Dim event_change As Integer
    Dim comment_change As Integer
    Dim Update_record As Integer
    Dim Final_date As String
    Dim Test_Validating As Integer
    Dim Disable_Selection As Integer
    Dim procedure_data_exists As Integer
    Dim loading_data As Integer
    Dim Notes_Change As Integer
    Dim Notes_Tab_Status As Integer
    Dim Audit_Active As Integer
    Dim new_compliance As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, and other managed objects
            ' must not be touched. components can also be Nothing if no component was ever added
            ' to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form then releases its window handle and its child controls. This call is
            ' always made, whatever value disposing has.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
