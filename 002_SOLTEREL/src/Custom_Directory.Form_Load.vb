' Prepares the custom report directory form. The constructor wraps component creation in two
' scaling calls, and the Load handler sizes the per-object arrays, sets up the window, caption,
' help and controls, starts report 0, and records the form's size, position and state. Any load
' failure goes to err instead of propagating.
Partial Public Class Custom_Directory
    Inherits System.Windows.Forms.Form

    'Declares an array of the DECLARE ARRAY TYPE dimensions to enable the container to be re-sized to the original dimensions when the SAVED screen needs to be maximised Back from Minimise.
    Dim ObjectArray(Current_Objects_Upperbound) As Label

    Public Sub New()
        ' The scaling calls bracket InitializeComponent, one before the designer controls exist
        ' and one after.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Custom_Directory_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim Temp_event_value As String

        Try
            Custom_Report_Help = 0
            ReDim Object_background_colour_memory(Current_Objects_Upperbound)
            ReDim Object_start(Current_Objects_Upperbound)
            ' ObjectArray's upper bound is Current_Objects_Upperbound, so each object index gets
            ' 31 flexi slots (0 to 30) and 3 portrait slots (0 to 2).
            For net_loop = 0 To UBound(ObjectArray)
                ReDim Objects(net_loop).Flexi_Object_Active(30)
                ReDim Objects(net_loop).Flexi_Object_Position(30)
                ReDim Objects(net_loop).Flexi_Object_Number(30)
                ReDim Objects(net_loop).Portrait_Object_Active(2)
                ReDim Objects(net_loop).Portrait_Object_Position(2)
                ReDim Objects(net_loop).Portrait_Object_Number(2)
            Next net_loop
            Setup_Window_Size(Me)
            Setup_Caption(Me)
            Caption_title = MyBase.Text
            LoadHelp(Me)
            SetControlArray()
            setup_new_Report(0)
            Turn_Object_Control_on_off(0)
            ' Geometry and state are captured only after window setup has run.
            width_memory = MyBase.Width
            height_memory = MyBase.Height
            top_memory = MyBase.Top
            left_memory = MyBase.Left
            State_memory = MyBase.WindowState
        Catch ex As Exception
            Temp_event_value = ""
            ' An empty event value is passed along with the context label.
            err("Custom Report Directory Load", ex, Temp_event_value, 0)
        End Try
    End Sub

End Class
