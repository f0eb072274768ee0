''' <summary>
''' Warns before the user clears any of nine report-object check boxes that were already ticked when
''' the form opened. The Load handler records each ticked box as -1 in a nine-slot array. The Close
''' button handler walks that array and stops at the first recorded box that is now unticked, then
''' asks Yes/No, and No cancels the close. The array indices in Load and the cases in the Select
''' must stay in the same order.
''' </summary>
Public Class Directory_Objects
    ''' <summary>
    ''' Slots 0 to 8 map one-to-one onto the nine check boxes; -1 means ticked at load, and 0 (the
    ''' default) means not ticked.
    ''' </summary>
    Dim objects_mem(8) As Integer
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Dim false_flag As Integer = 0
        ' Example: Address ticked at load sets slot 5 to -1; if it is now unticked, Count 5 sets
        ' the flag and ends the loop. Boxes ticked only after load have slot 0 and are skipped.
        For Count = 0 To 8
            If objects_mem(Count) = -1 Then
                Select Case Count
                    Case 0
                        If Not Surname.Checked Then
                            false_flag = -1 : Exit For
                        End If
                    Case 1
                        If Not Adults_combined.Checked Then
                            false_flag = -1 : Exit For
                        End If
                    Case 2
                        If Not Primary.Checked Then
                            false_flag = -1 : Exit For
                        End If
                    Case 3
                        If Not Secondary.Checked Then
                            false_flag = -1 : Exit For
                        End If
                    Case 4
                        If Not Children.Checked Then
                            false_flag = -1 : Exit For
                        End If
                    Case 5
                        If Not Address.Checked Then
                            false_flag = -1 : Exit For
                        End If
                    Case 6
                        If Not Family_details.Checked Then
                            false_flag = -1 : Exit For
                        End If
                    Case 7
                        If Not Personal_Details.Checked Then
                            false_flag = -1 : Exit For
                        End If
                    Case 8
                        If Not Portrait.Checked Then
                            false_flag = -1 : Exit For
                        End If
                End Select
            End If
        Next
        If false_flag = -1 Then
            If MsgBox("You have chosen at least one object that is currently active on the report to be removed. " & _
                      "Removing an object will remove all property setups on that object." & _
                      Carriage_R_D & "Do you wish to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then
                ' Leaving here skips Me.Close, so the form stays open with the user's changes
                ' intact.
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Sub New()
        Scale_Mode_Auto_Set(Me) ' Auto-scale
        InitializeComponent()

        Scale_Mode_Rescale_Set(Me) ' Auto-scale
    End Sub

    ''' <summary>
    ''' The snapshot is taken once; later ticking does not change it.
    ''' </summary>
    Private Sub Directory_Objects_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Surname.Checked Then objects_mem(0) = -1
        If Adults_combined.Checked Then objects_mem(1) = -1
        If Primary.Checked Then objects_mem(2) = -1
        If Secondary.Checked Then objects_mem(3) = -1
        If Children.Checked Then objects_mem(4) = -1
        If Address.Checked Then objects_mem(5) = -1
        If Family_details.Checked Then objects_mem(6) = -1
        If Personal_Details.Checked Then objects_mem(7) = -1
        If Portrait.Checked Then objects_mem(8) = -1
    End Sub
End Class
