''' <summary>
''' Shows four report header parts in the Data_Objects checklist and ticks each one whose
''' Header_Objects entry has status -1. The constructor places InitializeComponent between two
''' scaling calls, and the Load handler sets the list font before filling the list.
''' </summary>
Public Class Report_Header_Footer_Objects
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it, so
    ''' the designer setup happens between the two scaling steps.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' set scailing
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub Report_Header_Footer_Objects_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Common_Scaling.Change_To_Arial_10_Font(Data_Objects)
        load_in_objects()
    End Sub
    Public Sub load_in_objects()
        Dim value As Integer
        Dim messg As String
        Try
            CommonClass.ListBuild(Data_Objects, "Church Name", 1)
            CommonClass.ListBuild(Data_Objects, "Vision Statement", 2)
            CommonClass.ListBuild(Data_Objects, "Logo", 3)
            CommonClass.ListBuild(Data_Objects, "Title", 4)

            ' Each index becomes a 1-based position within the current range: with lowerbound 10,
            ' index 12 gives value 3, the number given with "Logo".
            For i = Current_Header_Objects_lowerbound To Current_Header_Objects_Upperbound
                If Header_Objects(i).status = -1 Then
                    value = i + 1 - Current_Header_Objects_lowerbound
                    For u = 0 To Data_Objects.Items.Count - 1
                        ' Only the first list item whose number matches is checked.
                        If value = CommonClass.ListItemD(Data_Objects, u) Then
                            Data_Objects.SetItemChecked(u, True)
                            Exit For
                        End If
                    Next
                End If
100:
            Next
        Catch ex As Exception
            ' Errors from building or checking the list go to Error_Control.err with an empty
            ' message.
            messg = ""
            Error_Control.err("Report Header Objects choose", ex, messg, 0)
        End Try
    End Sub

    Private Sub Data_Objects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Data_Objects.SelectedIndexChanged
    End Sub
End Class
