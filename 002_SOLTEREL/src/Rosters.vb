' Partial form class holding the designer-managed half of the Rosters window: it declares the
' form's buttons, radio buttons and tool-strip menu items as WithEvents fields and disposes the
' designer component container. It also keeps private integer and string fields as form-level
' state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rosters
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if disposing the
        ' component container throws.
        Try
            ' The container is released only on explicit disposal (disposing True), and it stays
            ' Nothing when the form holds no designer components.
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
    ''' Because the controls are WithEvents, methods can attach to their events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents btn_Date_Analysis As System.Windows.Forms.Button
    Friend WithEvents EmailToRequestRosterAvailabilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Date_Order2 As System.Windows.Forms.RadioButton
    Friend WithEvents Date_Order1 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem1_Clear_Single_Absence As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2_Remove_Dates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3_Clear_Roster_Duties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Edit_Comments As System.Windows.Forms.Button

    ''' <summary>
    ''' In a class, Dim means Private, so only Rosters code sees these fields; Integers start at 0
    ''' and Strings at Nothing until assigned.
    ''' </summary>
    Dim current_tab As Integer
    Dim Roster_loaded As Integer
    Dim current_Roster As Integer
    Dim Date_Id As Integer
    Dim Duty_Id As Integer
    Dim loaded As Integer
    Dim date_memory As String
    Dim duty_memory As String
    Dim adding_comment As Integer
    Dim Roster_PreFlight_needs_Resetting As Integer
    Dim delete_Comment As Integer

End Class
