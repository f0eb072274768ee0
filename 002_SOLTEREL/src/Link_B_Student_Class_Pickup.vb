' Declares the designer half of the pickup-linking form: Friend WithEvents fields for its buttons,
' list boxes, checked lists, panels, tab controls and labels, a group of private Integer fields
' that hold form state, and a Dispose override. Because the class is Partial, VB merges every
' Partial declaration of Link_B_Student_Class_Pickup into one Form type, so these controls and
' state fields are shared across the whole form. Disposal releases the components container before
' handing off to the base Form.
Imports System.ComponentModel
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Link_B_Student_Class_Pickup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses in the form bind to each control's events. Assigning
    ''' a new control to one of these fields moves those bindings to the new instance. Friend also
    ''' exposes the controls to other code in the same assembly.
    ''' </summary>
    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_filters_Parent As Button
    Friend WithEvents Btn_Create_Link As Button
    Friend WithEvents btn_Filter_Student As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents btn_Student_Properties As System.Windows.Forms.Button
    Friend WithEvents btn_Student_Visitor_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Visitor_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Family_File_Pickup_Properties As System.Windows.Forms.Button
    Friend WithEvents btn_Student_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Visitor_Add As System.Windows.Forms.Button
    Friend WithEvents btn_Student_Visitor_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Visitor_Delete As System.Windows.Forms.Button
    ''' <summary>
    ''' Student_DB and Student_Visitor are plain ListBox controls, so they only offer selection. The
    ''' three Pickup lists and Class_Attach are CheckedListBox controls, where each item keeps its
    ''' own check state independent of which item is selected.
    ''' </summary>
    Friend WithEvents Student_DB As System.Windows.Forms.ListBox
    Friend WithEvents Student_Visitor As System.Windows.Forms.ListBox
    Friend WithEvents Pickup_Family_File As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pickup_Visitor As System.Windows.Forms.CheckedListBox
    Friend WithEvents Pickup_PC As System.Windows.Forms.CheckedListBox
    Friend WithEvents Btn_Pickup_From_DB As System.Windows.Forms.Button
    Friend WithEvents Class_Attach As System.Windows.Forms.CheckedListBox
    Friend WithEvents Panel_Pickup_Family_File As System.Windows.Forms.Panel
    Friend WithEvents Panel_Pickup_Visitors As System.Windows.Forms.Panel
    Friend WithEvents Panel_Pickup_PC As System.Windows.Forms.Panel
    Friend WithEvents Panel_Student_DB As System.Windows.Forms.Panel
    Friend WithEvents Panel_Student_Visitor As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Step2 As System.Windows.Forms.GroupBox
    Friend WithEvents Step3 As System.Windows.Forms.GroupBox
    Friend WithEvents Pickup_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Student_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Class_Tab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Btn_Class_Properties As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Class_Students As System.Windows.Forms.ListBox
    Friend WithEvents Class_List As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn_Class_Properties2 As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Link_files As System.Windows.Forms.ListBox
    Friend WithEvents Panel_Link_Files As System.Windows.Forms.Panel
    Friend WithEvents Btn_All_Link_Filters As System.Windows.Forms.Button
    Friend WithEvents Class_Teacher As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Btn_Class_Student_Properties As System.Windows.Forms.Button
    Friend WithEvents Btn_Teachers_properties As System.Windows.Forms.Button
    Friend WithEvents Tab3_Select As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_All_link_filter As System.Windows.Forms.Button
    Friend WithEvents Label_All_Student As System.Windows.Forms.Label
    Friend WithEvents Label_no_pickup As System.Windows.Forms.Label
    Friend WithEvents Dont_Exit As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Department As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As ToolTip

    ''' <summary>
    ''' Class-level Dim fields are Private to the form and hold 0 until assigned. They are typed
    ''' Integer rather than Boolean, so they can store values other than 0 and 1.
    ''' </summary>
    Dim Reset_tab As Integer ' Dim - Reset - Tab as Int32
    Dim Tab_Control_Memory As Integer ' Dim - Tab_Control_Memory - as Int32

    Dim Resetting_Program As Integer ' Dim - Resetting_Program as int32 

    Dim Dont_leave As Integer 'Dim - Dont_leave - as int32

    Dim current_tab As Integer 'Dim - current_tab - as int32 


    Dim Department_Memory As Integer 'dim - Department_Memory as int32 


    Dim loaded As Integer  'dim - loaded - as int32

    Dim Change As Integer 'dim - change - as int32


    Dim First_time_Tab As Integer 'dim - first_time_tab - as int32 

    Dim Changing_Select_Index As Integer ' dim - changing_select_index - as int32 




    Dim Student_load_Option As Integer 'dim - student_load_option as int32 


    Dim Student_load_Class_Filter As Integer 'dim - student_load_class_filter as int32 


    Dim Student_load_No_pickups As Integer 'dim - student_load_no_pickups as int32 

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that MyBase.Dispose runs even if disposing the components
        ' container throws, so the form's window handle and child controls are still released.
        Try
            ' Managed components are released only on the explicit Dispose path, where disposing
            ' is True. On the finalizer path disposing is False and they are left alone. The
            ' Nothing check covers a form whose components container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form receives the same disposing flag, so it applies the same managed
            ' versus unmanaged split to its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
