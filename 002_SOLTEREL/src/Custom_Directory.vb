' Declares the controls and per-form state of a Windows Forms window. The controls are numbered
' labels, toolstrip buttons, save and delete menu items, separators, a refresh button and a panel.
' Alongside them sit Integer, String, ResizeableControl and Dimensions fields. Importing
' Work_Area_Class lets its shared members and nested types be named here without qualification.
Imports SOLTEREL.Work_Area_Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Custom_Directory
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared Friend WithEvents, so a method in this class can take its events
    ''' through a Handles clause, and code in the same assembly can reach it.
    ''' </summary>
    Friend WithEvents Objects52 As System.Windows.Forms.Label
    Friend WithEvents Objects51 As System.Windows.Forms.Label
    Friend WithEvents Objects21 As System.Windows.Forms.Label
    Friend WithEvents Objects20 As System.Windows.Forms.Label
    Friend WithEvents Objects19 As System.Windows.Forms.Label
    Friend WithEvents Objects18 As System.Windows.Forms.Label
    Friend WithEvents Objects17 As System.Windows.Forms.Label
    Friend WithEvents Objects16 As System.Windows.Forms.Label
    Friend WithEvents Objects41 As System.Windows.Forms.Label
    Friend WithEvents Objects40 As System.Windows.Forms.Label
    Friend WithEvents Objects39 As System.Windows.Forms.Label
    Friend WithEvents Objects38 As System.Windows.Forms.Label
    Friend WithEvents Objects37 As System.Windows.Forms.Label
    Friend WithEvents Objects36 As System.Windows.Forms.Label
    Friend WithEvents Objects35 As System.Windows.Forms.Label
    Friend WithEvents Objects34 As System.Windows.Forms.Label
    Friend WithEvents Objects33 As System.Windows.Forms.Label
    Friend WithEvents Objects32 As System.Windows.Forms.Label
    Friend WithEvents Tool_Alignment As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These two are plain labels like the numbered Objects fields. Treat them as ordinary Label
    ''' instances when changing layout or handlers.
    ''' </summary>
    Friend WithEvents snap_live_V As System.Windows.Forms.Label
    Friend WithEvents snap_live_H As System.Windows.Forms.Label
    Friend WithEvents Objects100 As System.Windows.Forms.Label
    Friend WithEvents Objects99 As System.Windows.Forms.Label
    Friend WithEvents Objects98 As System.Windows.Forms.Label
    Friend WithEvents Objects97 As System.Windows.Forms.Label
    Friend WithEvents Objects96 As System.Windows.Forms.Label
    Friend WithEvents Objects95 As System.Windows.Forms.Label
    Friend WithEvents Objects94 As System.Windows.Forms.Label
    Friend WithEvents Objects93 As System.Windows.Forms.Label
    Friend WithEvents Objects92 As System.Windows.Forms.Label
    Friend WithEvents Objects90 As System.Windows.Forms.Label
    Friend WithEvents Objects91 As System.Windows.Forms.Label
    Friend WithEvents Objects89 As System.Windows.Forms.Label
    Friend WithEvents Objects88 As System.Windows.Forms.Label
    Friend WithEvents Objects87 As System.Windows.Forms.Label
    Friend WithEvents Objects86 As System.Windows.Forms.Label
    Friend WithEvents Objects85 As System.Windows.Forms.Label
    Friend WithEvents Objects84 As System.Windows.Forms.Label
    Friend WithEvents Objects83 As System.Windows.Forms.Label
    Friend WithEvents Objects82 As System.Windows.Forms.Label
    Friend WithEvents Objects105 As System.Windows.Forms.Label
    Friend WithEvents Objects104 As System.Windows.Forms.Label
    Friend WithEvents Objects103 As System.Windows.Forms.Label
    Friend WithEvents Objects102 As System.Windows.Forms.Label
    Friend WithEvents Objects101 As System.Windows.Forms.Label
    ''' <summary>
    ''' Refresh_button and Panel1 are the only controls here that are neither labels nor toolstrip
    ''' items.
    ''' </summary>
    Friend WithEvents Refresh_button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Objects106 As System.Windows.Forms.Label
    Friend WithEvents Objects107 As System.Windows.Forms.Label
    Friend WithEvents Objects108 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton1_All_Font As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Save_dropdown_menu is a ToolStripDropDownButton. Custom_Save_Record and Custom_Save_As are
    ''' ToolStripMenuItems, the item type such a button lists in its drop-down.
    ''' </summary>
    Friend WithEvents Save_dropdown_menu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents Custom_Save_Record As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Custom_Save_As As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These fields use Dim at class level, so they are Private to the form. Each Integer starts at
    ''' 0 and each String starts at Nothing until assigned, so code reading them first sees those
    ''' values.
    ''' </summary>
    Dim save_canceled As Integer
    ''' <summary>
    ''' rc stays Nothing until a ResizeableControl is assigned, so calling a member through it
    ''' before then throws NullReferenceException.
    ''' </summary>
    Dim rc As ResizeableControl
    Dim page_move_active As Integer
    ''' <summary>
    ''' The two mouse-memory fields are separate Integers, so an X and a Y value are stored and
    ''' reset independently.
    ''' </summary>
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
    Dim preview_save As Integer

    ''' <summary>
    ''' Form and control Width, Height, Top and Left are Integer properties, so their values copy
    ''' into these four fields without conversion.
    ''' </summary>
    Dim width_memory As Integer
    Dim height_memory As Integer
    Dim top_memory As Integer
    Dim left_memory As Integer
    Dim State_memory As Integer

    ''' <summary>
    ''' Object_start is declared without bounds and is Nothing until ReDim or assignment gives it
    ''' storage. Indexing it before then throws NullReferenceException.
    ''' </summary>
    Dim Object_start() As Dimensions

End Class
