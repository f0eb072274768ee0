Imports System.Data.OleDb
Imports Custom_Report
Imports System.Drawing.Imaging
Imports System.Net.Mail
Imports System.Math
Imports MailBee.Pop3Mail
Imports MailBee
Imports System.ComponentModel
Imports Xceed.Ftp
Imports Xceed.Zip
Imports Xceed.FileSystem

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Roll
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds designer-registered components and is disposed only when disposing is True. It may be
    ''' Nothing, which is why Dispose tests it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1_Kiosk As System.Windows.Forms.ToolStripButton
    Friend WithEvents Btn_Stats As System.Windows.Forms.Button
    Friend WithEvents Data_Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Typed as a drop-down button although named like a plain button, so code expecting a
    ''' ToolStripButton will not accept it.
    ''' </summary>
    Friend WithEvents ToolStripButton1_Kiosk_Main As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripButton1_Kiosk_1280 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1_Kiosk_1920 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Family11 As System.Windows.Forms.Button
    Friend WithEvents Btn_Attach_all As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents temp_box As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Fields declared with Dim at class level are private to Roll. The Public arrays and
    ''' button_type below are visible to other code in the program.
    ''' </summary>
    Dim Cloud_Date As String
    ' form for recording roll and commenting
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until ReDim sizes it. Any read or write before
    ''' then throws NullReferenceException.
    ''' </summary>
    Public Personal_Info(,) As Integer 'store persons ID #, attendance type 0=not 1=present 2=absent 3=sick,, as well as their familyID
    Public button_type As Integer ' what button type was clicked
    Dim loading_append As Integer ' temp loading of people who were chucked in groups in records
    Dim c_date As String
    Dim Current_Date_id As Integer
    Dim change As Integer
    Dim setting_up_person As Integer
    Dim resetting_attendance As Integer
    Dim family_attendance As Integer
    Dim roll_barcode_entry As Integer
    Dim all_church_transfer As Integer ' moving all people from old church to new
    Dim mouse_adding As Integer
    Dim temp_sender As Object
    Dim visitation_active As Integer
    Dim visitors_change As Integer
    Dim resetting_attendance_items As Integer
    Dim loaded As Integer
    Dim manual_key_mode As Integer

    ''' <summary>
    ''' The debugger treats this as non-user code and steps over it unless a breakpoint is set
    ''' inside.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form release its handle and child controls even if disposing
        ' the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed members such
            ' as components must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
