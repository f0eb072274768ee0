' Arranges the stacking order of the sub-header controls and hides or restores the group header
' while the report formats. The z-order routine reads the active sub-report's row of
' Sub_Header_objects and brings each header to the front, one at a time. The group header's Format
' handler shares Group_Height_memory across calls, so a collapsed header can later get back its
' designed height.
Imports GrapeCity.ActiveReports.Export.Pdf.Section
Imports GrapeCity.ActiveReports.Export

Partial Public Class Section_Flexi
  Inherits GrapeCity.ActiveReports.SectionReport



  Sub Setup_SectionSub_Header_Detail_Z_Order()

    Try

      ' The value -1 means no entry with status -1 was found, so the ordering loop below never
      ' runs.
      Dim zmax As Int32 = -1

      For a = 0 To UBound(Sub_Header_objects, 2)
        If Sub_Header_objects(Active_Sub, a).status = -1 Then
          If zmax < Sub_Header_objects(Active_Sub, a).Zorder Then zmax = Sub_Header_objects(Active_Sub, a).Zorder
        End If
      Next a


      ' Headers are brought forward from the highest Zorder down, so Zorder 0 ends topmost. For
      ' example, Header1 at 2 and Header2 at 0 leaves Header2 on top. With equal Zorder, the
      ' higher index wins. Negative values and indices above 24 are never raised.
      For z = zmax To 0 Step -1
        For a = 0 To UBound(Sub_Header_objects, 2)
          If Sub_Header_objects(Active_Sub, a).status = -1 AndAlso Sub_Header_objects(Active_Sub, a).Zorder = z Then
            Select Case a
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
        Next a
      Next z

    Catch ex As Exception
      Error_Control.err("Custom Report - Section Sub Header Z Order", ex, "", 0)
    End Try

  End Sub


  Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

    If Custom_Section_Deactive_Flexi = True Then

      ' Saving the height only when it is above zero stops repeated Format calls from overwriting
      ' the stored height with 0.
      If GroupHeader1.Height > 0 Then Group_Height_memory = GroupHeader1.Height

      GroupHeader1.CanGrow = False
      GroupHeader1.Height = 0

    Else

      ' Clearing the memory after restoring means the height is only restored once per collapse.
      If Group_Height_memory > 0 Then
        GroupHeader1.Height = Group_Height_memory
        Group_Height_memory = 0
      End If

      GroupHeader1.CanGrow = True

    End If

  End Sub

End Class
