' Declares the designer-generated side of a Windows Forms window: the Dispose override that frees
' the designer's component container, the control fields for labels, group boxes, buttons, toolbar
' items, a clipboard context menu and a timer, and a block of form-level variables. The controls
' are declared WithEvents, so methods with Handles clauses attach to whatever instance each field
' holds. The plain Dim fields share state across the form's members and start at their type
' defaults until assigned.
Imports TXSpell
Imports TXTextControl
Imports BasicAudio

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class B_Flexible_Sms_Control
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base class cleanup run even when disposing the component container
        ' throws.
        Try
            ' disposing is False when called from the finalizer, where other managed objects must
            ' not be touched; components stays Nothing when no non-visual component needed a
            ' container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form call releases the window handle and disposes the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the assembly, and WithEvents moves
    ''' Handles-bound handlers to any new instance assigned to the field.
    ''' </summary>
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents label_Total_tag_txt As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label_total_txt_To_send As System.Windows.Forms.Label
    Friend WithEvents Label_tracking_txt_To_send As System.Windows.Forms.Label
    Friend WithEvents Label_people_txt_To_send As System.Windows.Forms.Label
    Friend WithEvents Label_people_cost As System.Windows.Forms.Label
    Friend WithEvents Label_tag_cost As System.Windows.Forms.Label
    ''' <summary>
    ''' PowerPacks line shapes are not controls themselves and are drawn through a ShapeContainer
    ''' host.
    ''' </summary>
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_cost_per_txt As System.Windows.Forms.Label
    Friend WithEvents Label_Txt_available As System.Windows.Forms.Label
    Friend WithEvents Label_Available_Credit As System.Windows.Forms.Label
    Friend WithEvents Label_label_cost As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1_achive As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_account As System.Windows.Forms.Button
    Friend WithEvents No_Connection As System.Windows.Forms.Label
    Friend WithEvents connection_established As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update these
    ''' controls without Invoke.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton2_retrieve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Speller_Switch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditUserDictionaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents No_Phone_number As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_save As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Tool_Save_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_Save_As As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip only appears for controls whose ContextMenuStrip property is set to it.
    ''' </summary>
    Friend WithEvents ContextMenu_Clipboard As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Context_Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Undo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Context_Redo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Context_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_untag As System.Windows.Forms.Button
    Friend WithEvents btn_tag As System.Windows.Forms.Button

    ''' <summary>
    ''' Class-level Dim fields are Private, so only this class can reach them; Integer fields start
    ''' at 0 and String fields at Nothing, and any read before assignment sees those values.
    ''' </summary>
    Dim text_tab_loaded As Integer
    Dim sorting_list_manually As Integer
    Dim family_group As Integer
    Dim saved_name As String
    Dim by_pass_reset As Integer
    Dim loaded_record As Integer

    ''' <summary>
    ''' These String fields stay Nothing until assigned, so string operations on them before then
    ''' can throw a NullReferenceException.
    ''' </summary>
    Dim Sms_Option As String
    Dim Sms_Name As String
    Dim Sms_Password As String

    Dim Sms_Return_Mobile As String
    Dim Sms_International_Area As String
    ''' <summary>
    ''' Sms_Cost is held as text while Sms_Credit_Available is a Single, so arithmetic between them
    ''' needs an explicit conversion of the string.
    ''' </summary>
    Dim Sms_Cost As String

    Dim Sms_First_Digits As String
    Dim Sms_Local_Area As String
    Dim Sms_Low_Amount As String
    Dim Sms_Daylight_Saving As Integer
    Dim Auto_Start_Send As Integer
    Dim mem_family_group As Integer
    Dim mem_sms_mode As Integer
    Dim Schedule_Time As String
    Dim Original_caption As String
    Dim tracking_tag_total As Integer
    ''' <summary>
    ''' Single keeps about seven significant digits, so sums of many small amounts can drift
    ''' slightly.
    ''' </summary>
    Dim Sms_Credit_Available As Single

    Dim timer_count As Integer

    Dim exit_program As Integer
End Class
