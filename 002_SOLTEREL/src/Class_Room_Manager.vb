' Designer-generated partial Windows Forms class that declares the form's toolstrip menu items,
' separators and grid columns as WithEvents fields, along with private integer and string fields
' for form state. It also releases the designer's component container when the form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Class_Room_Manager
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods attach through Handles clauses, and assigning a new control
    ''' to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    Friend WithEvents CreateAPickupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Declared as an image column despite its name, so its cells display images rather than text.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewImageColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents PickupPINToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PickupProjectorIDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem_Find_Barcode As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As ToolStripMenuItem

    Dim loaded As Integer
    Dim timer_position As Integer
    Dim Memory_1 As Integer
    Dim Memory_2 As Integer
    Dim Memory_3 As Integer
    Dim Memory_4 As Integer
    Dim Memory_5 As Integer
    Dim Memory_6 As Integer
    Dim Memory_7 As Integer
    Dim Memory_8 As Integer
    Dim Memory_B As String
    Dim Full_view As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form still disposes its own resources even if disposing
        ' the component container throws.
        Try
            ' Managed components are released only on an explicit Dispose, and only if the
            ' designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
