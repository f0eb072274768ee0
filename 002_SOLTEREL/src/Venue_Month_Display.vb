' Holds the fields of a Windows Forms window: month navigation buttons, a tool strip, labels, grid
' columns and a check box, plus arrays and counters for per-slot dates and counts. The constructor
' builds the form, and Dispose releases its component container before handing off to the base
' form. The arrays all share the bounds 0 To 42, so one index reaches the matching entry in each.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Data.Odbc

Imports Xceed.Ftp
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Venue_Month_Display
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calling InitializeComponent first builds the form before the constructor returns; until
    ''' something assigns them, the WithEvents control fields below hold Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is disposed only on explicit disposal (disposing True) and only if it
            ' was ever created; on a finalizer pass, other managed objects may already be gone.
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
    ''' These seven labels are numbered 36 to 42, the same upper value as the array bounds below.
    ''' </summary>
    Friend WithEvents Data36 As Label
    Friend WithEvents Data37 As Label
    Friend WithEvents Data38 As Label
    Friend WithEvents Data39 As Label
    Friend WithEvents Data40 As Label
    Friend WithEvents Data41 As Label
    Friend WithEvents Data42 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn28 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As DataGridViewTextBoxColumn
    Friend WithEvents Alert_No As DataGridViewTextBoxColumn
    Friend WithEvents Month_backward As Button
    Friend WithEvents Month_forward As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Hover_Label As Label
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents Tool_Close As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents Tool_Filters As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents Tool_New As ToolStripButton
    Friend WithEvents Tool_Availability As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents Tool_Help As ToolStripButton
    Friend WithEvents auto_Start As CheckBox

    Dim Calendar_Not_Active As Integer
    ''' <summary>
    ''' The New initializer runs before the constructor body, so this grid exists apart from any
    ''' designer-built control.
    ''' </summary>
    Dim Data_G As New DataGridView
    ''' <summary>
    ''' Each 0 To 42 array has 43 elements, and String elements start as Nothing.
    ''' </summary>
    Dim Date_Number(0 To 42) As String
    Dim loaded As Integer
    ''' <summary>
    ''' Integer elements start at 0, so an unset slot reads as a zero count.
    ''' </summary>
    Dim Booking_Count(0 To 42) As Integer
    Dim Booking_Popup_Record(0 To 42) As String
    ''' <summary>
    ''' Date elements start at Date.MinValue (1/1/0001) until assigned.
    ''' </summary>
    Dim Report_lower_time(0 To 42) As Date
    Dim Report_upper_time(0 To 42) As Date
    Dim pos As Integer
    Dim End_Pos As Integer
    Dim Booking_Grid_Position(0 To 42) As String
    Dim Refresh_Venue_page As Integer
    Dim Today_Active As Integer
    ''' <summary>
    ''' Like the other fields, this starts at its default, Date.MinValue, until set.
    ''' </summary>
    Dim Current_Date As Date
End Class
