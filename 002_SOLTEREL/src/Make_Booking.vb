' Declares the designer half of a Windows Forms form: the controls it hosts, its component
' container, its disposal, and a set of integer, date and control fields that the class's other
' partial code can use. Controls are declared WithEvents so that handlers elsewhere in the class
' can attach through Handles clauses.
Imports System.ComponentModel
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Make_Booking
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call (disposing True), because
            ' on the finalizer path managed objects may already be gone; the container stays
            ' Nothing if no component was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its handle and child controls even
            ' if disposing a component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Pattern_Available_Day As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Created_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents btn_Share As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Date_C As DataGridViewTextBoxColumn
    Friend WithEvents where_c As DataGridViewTextBoxColumn
    Friend WithEvents Label14 As Label
    Friend WithEvents Contact_Given As TextBox
    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_address_email As Button
    Friend WithEvents btn_address_sms As Button
    Friend WithEvents Btn_New As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents Pattern_Book2 As RadioButton
    Friend WithEvents Pattern2_Week As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Pattern2_Day As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Pattern2_Start As DateTimePicker
    Friend WithEvents Pattern2_panel As Panel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Pattern2_Finish As DateTimePicker
    Friend WithEvents Label19 As Label
    Friend WithEvents Btn_Delete As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents Reminder As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Unselect As Button
    Friend WithEvents Select_All As Button
    Friend WithEvents Booking_Date_to As DateTimePicker
    Friend WithEvents Label22 As Label

#Region "Variables"

    ''' <summary>
    ''' Public, so code outside the form can read or assign these dates directly, while the Dim
    ''' fields below are private to the class.
    ''' </summary>
    Public Copy_From As Date
    Public Copy_To As Date
    Dim Dont_Set_date As Integer
    Dim Copy_fail As Integer
    Dim Reset_V_id As Integer
    Dim loaded As Integer
    Dim change As Integer
    ''' <summary>
    ''' Public like Copy_From, so code holding the form can read or set this id.
    ''' </summary>
    Public Venue_Booking_Existing_Id As Integer
    Dim New_booking_mode As Integer
    Dim failed_saved As Integer
    Dim save_book_from_Close_Finction As Integer

    Dim Exclusion_update_change As Integer
    Dim Venue_id As Integer
    Dim Pt_2_Date_change As Integer

#End Region

End Class
