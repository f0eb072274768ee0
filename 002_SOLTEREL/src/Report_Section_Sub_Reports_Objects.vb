''' <summary>
''' The object chooser of the section sub-report designer, as Report_Sub_Reports_Objects is for sub
''' reports: Data_Objects lists the objects the caller loads, ticked where Sub_Section_Objects shows
''' them; the caller reads the ticks back after ShowDialog and disposes the form.
''' </summary>
Public Class Report_Section_Sub_Reports_Objects
    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Report_Section_Sub_Reports_Objects_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(Data_Objects)
        Try
            ' List values are one-based: object index i ticks the item whose ListItemD value is i + 1.
            For count1 As Integer = 0 To Data_Objects.Items.Count - 1
                If Sub_Section_Objects(ListItemD(Data_Objects, count1) - 1).status = True Then
                    Data_Objects.SetItemChecked(count1, True)
                End If
            Next count1
        Catch ex As Exception
            Err("Report Section Sub Objects choose", ex, "", 0)
        End Try
    End Sub
End Class
