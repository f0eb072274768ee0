' Prepares the custom report form: the constructor sizes the object array around scaled designer
' setup, and the Load handler sizes per-object arrays, sets up window, help, controls and report
' 0, then records the window geometry.
Imports SOLTEREL.Custom_Report

Partial Public Class Custom_Report
    Inherits System.Windows.Forms.Form

	Sub New()
		' ObjectArray gets Current_Objects_Upperbound + 1 elements before the designer setup runs.
		ReDim ObjectArray(Current_Objects_Upperbound)

		' This call is required by the designer.
		Common_Scaling.Scale_Mode_Auto_Set(Me)
		InitializeComponent()
		Common_Scaling.Scale_Mode_Rescale_Set(Me)

		' Add any initialization after the InitializeComponent() call.

	End Sub

	Private Sub Custom_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		Dim Loop_counter As Integer
		Dim err_string As String

		Try
			Custom_Report_Help = -1
			ReDim Object_start(Current_Objects_Upperbound)
			ReDim Object_background_colour_memory(Current_Objects_Upperbound)
			For Loop_counter = 0 To UBound(ObjectArray)
				' Each object gets 31 flexi slots (indices 0 to 30) and, below, 3 portrait slots
				' (0 to 2).
				ReDim Objects(Loop_counter).Flexi_Object_Active(30)
				ReDim Objects(Loop_counter).Flexi_Object_Position(30)
				ReDim Objects(Loop_counter).Flexi_Object_Number(30)
				ReDim Objects(Loop_counter).Portrait_Object_Active(2)
				ReDim Objects(Loop_counter).Portrait_Object_Position(2)
				ReDim Objects(Loop_counter).Portrait_Object_Number(2)
			Next Loop_counter
			Setup_Window_Size(Me)
			Setup_Caption(Me)
			Caption_title = Text
			LoadHelp(Me)
			SetControlArray()
			setup_new_Report(0)
			Turn_Object_Control_on_off(0)
			' Stores the window's size, position and state as they stand once setup has finished.
			width_memory = Me.Width
			height_memory = Me.Height
			top_memory = Me.Top
			left_memory = Me.Left
			State_memory = Me.WindowState

			' When address_format is -1, the two town/city labels get their alternative captions.
			If address_format = -1 Then
				Objects90.Text = "Res. Town/City"
				Objects98.Text = "Post. Town/City"

			End If

		Catch ex As Exception
			err_string = ""
			' Any failure during load is passed to err under the "Custom Report Load" label.
			err("Custom Report Load", ex, err_string, 0)
		End Try
	End Sub

End Class
