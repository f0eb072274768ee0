' Designer-side declaration of a page-setup form that holds line weight and colour combo boxes,
' line sample shapes, across/down column radio buttons and integer state flags. Dispose releases
' the designer's component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Report_Page_Setup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose call, and it may be Nothing
            ' when no container-backed components exist.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so that base disposal still runs if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events.
    ''' </summary>
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents line_records_weight As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Line_sample2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents line_page_colour As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents line_page_weight As System.Windows.Forms.ComboBox
    Friend WithEvents Page_line_panel As System.Windows.Forms.Panel
    Friend WithEvents Records_line_panel As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Across_Columns As System.Windows.Forms.RadioButton
    Friend WithEvents Down_Columns As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel

    ''' <summary>
    ''' These Dim fields are private to the class, and each instance's integers start at zero.
    ''' </summary>
    Dim loaded As Integer
    Dim Custom_Alignment_change As Integer
    Dim Custom_Change As Integer
    Dim Custom_Divider_Change As Integer
    Dim Custom_Page_Numbering As Integer
    Dim Custom_Alphabetical_change As Integer

End Class
