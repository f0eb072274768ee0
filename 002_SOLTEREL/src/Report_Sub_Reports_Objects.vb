''' <summary>
''' Form that shows which data objects the current sub-report uses: the constructor wraps
''' InitializeComponent with the scale-mode calls, and on load Data_Objects is set to Arial 10 and
''' ticked from Sub_Objects for Current_Sub_Active.
''' </summary>
Public Class Report_Sub_Reports_Objects
    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Report_Header_Footer_Objects_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(Data_Objects)

        load_in_objects()

    End Sub

    Sub load_in_objects()
        Try

            For count As Integer = 0 To Data_Objects.Items.Count - 1
                If Sub_Objects(Current_Sub_Active, count).status = True Then
                    For count1 As Integer = 0 To Data_Objects.Items.Count - 1
                        ' Item data is 1-based while Sub_Objects slots are 0-based, so an active
                        ' slot 0 ticks the item whose ListItemD value is 1.
                        If count + 1 = ListItemD(Data_Objects, count1) Then
                            Data_Objects.SetItemChecked(count1, True)
                            Exit For
                        End If
                    Next count1
                End If
100:
            Next count
        Catch ex As Exception
            ' A failure is passed to Err with a context label rather than raised.
            Err("Report Header Objects choose", ex, "", 0)
        End Try
    End Sub


End Class
