' Declares one part of a Windows Forms form class, which is combined with the class's other parts
' at compile time. The form's grid columns, tool strip items, combo box and labels are Friend
' WithEvents fields. Procedures in any part of the class can attach to their events with Handles
' clauses. A set of private Integer fields holds form-level state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class A_Venue_Booking
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each column field stays Nothing until a column is created and assigned to it, so a Handles
    ''' clause bound to it has no effect before that.
    ''' </summary>
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column12 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As DataGridViewTextBoxColumn
    Friend WithEvents Alert_id As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Tool strip buttons, separators and menu items use the same WithEvents binding, so an event
    ''' such as Click reaches a handler only while the field holds an instance.
    ''' </summary>
    Friend WithEvents Tool_Display As ToolStripButton
    Friend WithEvents Filters_Load As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents Tool_Email As ToolStripMenuItem
    Friend WithEvents Tool_Sms As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Column14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Alert_Count As DataGridViewTextBoxColumn
    ''' <summary>
    ''' The combo box and the two labels are the remaining visible controls declared in this part of
    ''' the class.
    ''' </summary>
    Friend WithEvents Booking_To_Load As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As ToolStripSeparator
    ''' <summary>
    ''' This field is fully qualified, but its type is the same ToolStripMenuItem type as the
    ''' unqualified declarations above it.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Integer fields start at zero when the form is constructed, so code that reads them before
    ''' any assignment sees 0.
    ''' </summary>
    Private Records_have_been_loaded As Integer
    Private current_tab As Integer

    Private loaded As Integer
    Private loading_from_Delete As Integer
    Private Fixed_Bookings As Integer
    Private Expired_Fixed_Dates As Integer
    Private All_Bookings_View As Integer


    ''' <summary>
    ''' These three fields also start at zero, and being Private they can be reached from every
    ''' partial part of this class but not from outside it.
    ''' </summary>
    Private Display_Pattern1 As Integer
    Private Display_Pattern2 As Integer
    Private Expired_Pattern_Dates As Integer

End Class
