' Controls how the report's sub-headers stack and whether the first group header is shown. The
' z-order routine reads the Active_Sub row of Sub_Header_objects and reorders Header1 to Header25
' by Zorder. The GroupHeader1 Format handler collapses or restores that section on each format
' according to Startup_Shutdown.Custom_Section_Deactive_SMS, keeping the prior height in
' Group_Height_memory between calls.
Partial Public Class Section_Sms
    Inherits GrapeCity.ActiveReports.SectionReport

    '*******************************************************************************************************************************************************
    'Other Objects
    '*******************************************************************************************************************************************************
	Sub Setup_SectionSub_Header_Detail_Z_Order()
		Try
			' Starts at -1 so that, when no entry has status -1, the descending loop below runs
			' zero times and nothing is reordered.
			Dim check_group_index As Integer = -1
			For sub_index = 0 To UBound(Sub_Header_objects) - 1
				If (Sub_Header_objects(Active_Sub, sub_index).status = -1) Then
					If (check_group_index < Sub_Header_objects(Active_Sub, sub_index).Zorder) Then check_group_index = Sub_Header_objects(Active_Sub, sub_index).Zorder
				End If
			Next

			' Walks Zorder from highest down to 0, so lower values are brought to front last and
			' end on top. For example, with Zorder 2 and then 0, the Zorder 0 header ends above.
			For check_group_index_1 = check_group_index To 0 Step -1
				For sub_index = 0 To UBound(Sub_Header_objects) - 1
					If (Sub_Header_objects(Active_Sub, sub_index).status = -1 AndAlso Sub_Header_objects(Active_Sub, sub_index).Zorder = check_group_index_1) Then
						' Within one Zorder, higher indices are brought forward later. Indices
						' above 24 match no case and stay where they are.
						Select Case sub_index
							Case 0
								Header1.BringToFront()
							Case 1
								Header2.BringToFront()
							Case 2
								Header3.BringToFront()
							Case 3
								Header4.BringToFront()
							Case 4
								Header5.BringToFront()
							Case 5
								Header6.BringToFront()
							Case 6
								Header7.BringToFront()
							Case 7
								Header8.BringToFront()
							Case 8
								Header9.BringToFront()
							Case 9
								Header10.BringToFront()
							Case 10
								Header11.BringToFront()
							Case 11
								Header12.BringToFront()
							Case 12
								Header13.BringToFront()
							Case 13
								Header14.BringToFront()
							Case 14
								Header15.BringToFront()
							Case 15
								Header16.BringToFront()
							Case 16
								Header17.BringToFront()
							Case 17
								Header18.BringToFront()
							Case 18
								Header19.BringToFront()
							Case 19
								Header20.BringToFront()
							Case 20
								Header21.BringToFront()
							Case 21
								Header22.BringToFront()
							Case 22
								Header23.BringToFront()
							Case 23
								Header24.BringToFront()
							Case 24
								Header25.BringToFront()
						End Select
					End If
				Next
			Next
		Catch ex As Exception
			Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
		End Try
	End Sub
	Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader1.Format

		If (Startup_Shutdown.Custom_Section_Deactive_SMS = True) Then
			' Only a height above zero is saved, so later formats of the already collapsed section
			' do not overwrite the stored height with 0.
			If (GroupHeader1.Height > 0) Then Group_Height_memory = GroupHeader1.Height
			GroupHeader1.CanGrow = False
			GroupHeader1.Height = 0
		Else
			' Clearing the memory after restoring means the saved height is applied once, so later
			' formats do not reset it.
			If (Group_Height_memory > 0) Then
				GroupHeader1.Height = Group_Height_memory
				Group_Height_memory = 0
			End If
			GroupHeader1.CanGrow = True
		End If
	End Sub

End Class
