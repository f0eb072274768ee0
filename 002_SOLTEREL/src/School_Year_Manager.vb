''' <summary>
''' The School Year Manager area of the main menu (Program_area_change 16): lists everyone with their
''' school year; a changed year, or Next Year (one year up for everyone at school), marks the row,
''' and Save hands the grid to School_Year_Update, which writes the marked rows. Columns as
''' School_Year_Update reads them: 0 surname, 1 given, 2 school year, 3 person id, 4 surname id,
''' 5 changed (1).
''' </summary>
Public Class School_Year_Manager
    Dim loaded As Integer

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub School_Year_Manager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call Setup_Window_Size(Me)
            Call Setup_Caption(Me)
            Call LoadHelp(Me)
            Change_To_Arial_10_Font(Students)
            Load_Students()
        Catch ex As Exception
            err("School Year Manager Load", ex, "", 0)
        End Try
    End Sub

    Private Sub Load_Students()
        loaded = 0
        Students.Rows.Clear()
        ' The living people with their family's surname and their school year.
        OpenSV("SELECT s.[Surname], p.[Name], p.[preferred_name], p.[Preferred_Name_hidden], d.[School_Year], p.[Person_ID], p.[Surname_ID] FROM ([tbl_people] AS p INNER JOIN [tbl_surname] AS s ON p.[Surname_ID] = s.[Surname_ID]) " &
               "INNER JOIN [tbl_personal_details] AS d ON p.[Person_ID] = d.[Person_ID] WHERE p.[Decease] = 0 ORDER BY s.[Surname], p.[Name];")
        For i = 0 To MaxRowSV
            Students.Rows.Add(ViewSV("Surname", i), ViewSV("Name", i), ViewSV("School_Year", i), ViewSV("Person_ID", i), ViewSV("Surname_ID", i), 0)
        Next
        loaded = -1
    End Sub

    Private Sub Students_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Students.CellValueChanged
        If loaded = -1 And e.RowIndex > -1 And e.ColumnIndex = 2 Then Students.Rows(e.RowIndex).Cells(5).Value = 1
    End Sub

    Private Sub Btn_Next_Year_Click(sender As Object, e As EventArgs) Handles Btn_Next_Year.Click
        If MsgBox("Move everyone with a school year up one year?", vbQuestion + vbYesNo, Pc) = vbNo Then Exit Sub
        For Each r As DataGridViewRow In Students.Rows
            If Val(r.Cells(2).Value) > 0 Then r.Cells(2).Value = Val(r.Cells(2).Value) + 1
        Next
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Students.EndEdit()
        Datagridview_Global = Students
        School_Year_Update.ShowDialog()
        Call Top_Window(Me)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub School_Year_Manager_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    Private Sub School_Year_Manager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Return_To_Main_Menu(Me)
    End Sub
End Class
