' Declares the controls of a Windows Forms form and the private state shared by the rest of this
' partial class. The controls are labels, buttons, a panel, and tool strip buttons, separators,
' menu items and a drop-down button. Each is held WithEvents, so event handlers in other parts of
' the class can attach to it through Handles clauses. The Dim fields below hold integer, string,
' object and array values that stay alive between events.
Imports GrapeCity.ActiveReports
Imports System.Drawing.Printing
Imports System.ComponentModel
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Custom_Report
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as the IContainer interface, so any container implementation can be assigned; this
    ''' part neither creates nor fills it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Label numbers run out of order and with gaps, for example 16 to 21 and then 32 to 41 with 22
    ''' to 31 absent, so a number in a name is neither a count nor an index of the labels declared
    ''' here.
    ''' </summary>
    Friend WithEvents Objects53 As Label
    Friend WithEvents Objects52 As Label
    Friend WithEvents Objects51 As Label
    Friend WithEvents Objects21 As Label
    Friend WithEvents Objects20 As Label
    Friend WithEvents Objects19 As Label
    Friend WithEvents Objects18 As Label
    Friend WithEvents Objects17 As Label
    Friend WithEvents Objects16 As Label
    Friend WithEvents Objects41 As Label
    Friend WithEvents Objects40 As Label
    Friend WithEvents Objects39 As Label
    Friend WithEvents Objects38 As Label
    Friend WithEvents Objects37 As Label
    Friend WithEvents Objects36 As Label
    Friend WithEvents Objects35 As Label
    Friend WithEvents Objects34 As Label
    Friend WithEvents Objects33 As Label
    Friend WithEvents Objects32 As Label
    Friend WithEvents Tool_Alignment As ToolStripButton
    Friend WithEvents snap_live_V As Label
    Friend WithEvents snap_live_H As Label
    Friend WithEvents Objects100 As Label
    Friend WithEvents Objects99 As Label
    Friend WithEvents Objects98 As Label
    Friend WithEvents Objects97 As Label
    Friend WithEvents Objects96 As Label
    Friend WithEvents Objects95 As Label
    Friend WithEvents Objects94 As Label
    Friend WithEvents Objects93 As Label
    Friend WithEvents Objects92 As Label
    Friend WithEvents Objects90 As Label
    Friend WithEvents Objects91 As Label
    Friend WithEvents Objects89 As Label
    Friend WithEvents Objects88 As Label
    Friend WithEvents Objects87 As Label
    Friend WithEvents Objects86 As Label
    Friend WithEvents Objects85 As Label
    Friend WithEvents Objects84 As Label
    Friend WithEvents Objects83 As Label
    Friend WithEvents Objects82 As Label
    Friend WithEvents Objects104 As Label
    Friend WithEvents Objects103 As Label
    Friend WithEvents Objects102 As Label
    Friend WithEvents Objects101 As Label
    Friend WithEvents Objects105 As Label
    Friend WithEvents Refresh_button As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Objects108 As Label
    Friend WithEvents Objects107 As Label
    Friend WithEvents Objects106 As Label
    Friend WithEvents ToolStripButton1_All_Font As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Getting_Started_Menu As ToolStripMenuItem
    Friend WithEvents Save_dropdown_menu As ToolStripDropDownButton
    Friend WithEvents Custom_Save_Record As ToolStripMenuItem
    Friend WithEvents Custom_Save_As As ToolStripMenuItem
    Friend WithEvents OnlineTutorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private to the class; Integer fields start at 0 and
    ''' String fields at Nothing until some event assigns them.
    ''' </summary>
    Dim save_canceled As Integer
    Dim Template_active As Integer
    ''' <summary>
    ''' Holds Nothing until an instance of the nested ResizeableControl type is assigned.
    ''' </summary>
    Dim rc As Work_Area_Class.ResizeableControl
    Dim page_move_active As Integer
    Dim Xmouse_memory_position As Integer
    Dim Ymouse_memory_position As Integer
    Dim page_moving As Integer
    Dim vline_start_pos As Integer
    Dim Hline_start_pos As Integer
    Dim frame_start_pos As Integer
    Dim label_start_pos As Integer
    Dim tmp As Integer
    Dim Current_file As String
    Dim Caption_title As String
    Dim width_memory As Integer
    Dim height_memory As Integer
    Dim top_memory As Integer
    Dim left_memory As Integer
    Dim State_memory As Integer
    Dim preview_save As Integer
    ''' <summary>
    ''' Both arrays are Nothing until sized, for example with ReDim, so indexing either one before
    ''' that raises a NullReferenceException.
    ''' </summary>
    Dim Object_start() As Custom_Report.Dimensions
    Dim ObjectArray() As Label

End Class
