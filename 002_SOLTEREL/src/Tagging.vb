' Declares part of a designer-generated Windows Forms form: a radio button, a tab page, labels,
' four combo boxes, a tree view, toolbar and menu items and an image list, followed by private
' integer fields. The partial keyword lets these declarations combine with the rest of the class
' into one form type.
#Region " Imports "

Imports TXTextControl
Imports TXSpell

Imports System.Data.SqlClient
Imports System.ComponentModel

#End Region


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Tagging
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class bind to these controls' events through Handles
    ''' clauses, and Friend exposes the controls throughout the assembly.
    ''' </summary>
    Friend WithEvents add_email As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Postal_address As System.Windows.Forms.ComboBox
    Friend WithEvents Residential_format As System.Windows.Forms.ComboBox
    Friend WithEvents Given_Format As System.Windows.Forms.ComboBox
    Friend WithEvents Surname_Format As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Report_tree As System.Windows.Forms.TreeView
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1_Format As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Getting_Started_Menu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Each of these private Integer fields starts at zero until assigned.
    ''' </summary>
    Private current_tab As Integer
    Private loaded As Integer
    Private item_count As Integer
    Private tagging_family As Integer
    Private Test_Validating As Integer
    Private Full_view As Integer

End Class
