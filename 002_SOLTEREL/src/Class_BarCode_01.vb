Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' Class room bar codes 1 (1582, 1594): the fixed-layout sibling of the name tag bar codes (Class_BarCode_08,
''' whose layout comes from a saved label format): a student's (or, outside student bar code mode, an adult's)
''' bar code with the name under it, from the Master_Table that the class pre-flight built, passing the tagging
''' filter as Class_BarCode_08 does, with the medical alert (pass34) and pickup id (pass35) when asked for.
''' Class_BarCode_02 to _07, _10 and _11 are this with their own columns and row height.
''' </summary>
Public Class Class_BarCode_01
    Inherits People_List_Report

    Protected Barcode1 As New Barcode With {.Name = "Barcode1", .Left = 0.4!, .Width = 2.2!, .Height = 0.45!}
    ''' <summary>Prints the bar code's id as text too (the Personal ID# layout).</summary>
    Protected Show_Id As Boolean

    Public Sub New()
        Me.New(1, 0.97!)
    End Sub

    Protected Sub New(columns As Integer, height As Single)
        MyBase.New(2, columns, New Integer() {})
        Adds_To_Send_List = False
        Detail1.Height = height
        Detail1.Controls.Add(Barcode1)
        For Each box In {surname, Adult_name, children_Name, Details}
            box.Left = 0.4!
            box.Width = 6.8! / columns - 0.4!
        Next
        Adult_name.Top = 0.47!
        surname.Top = 0.67!
        children_Name.Visible = False
        Details.Top = 0.87!
    End Sub

    Protected Overrides Sub Open_Tables()
        If pass35 = -1 Then
            Table_Switch(8) = True
            Table_Switch(15) = True
            Setup_Class_Report_Data_Tables()
        End If
    End Sub

    Protected Overrides Function Next_Row() As Boolean
        Do
            pos += 1
            If pos > Master_Table.Rows.Count - 1 Then Return False
        Loop Until Tagged(Master_Table.Rows(pos))
        Dim row As DataRow = Master_Table.Rows(pos)
        surname.Text = row.Item("Surname")
        Adult_name.Text = row.Item("Name")
        Dim id As String
        If Class_Bar_Code_Mode = 1 Then
            id = Val(row.Item("Student_Id")) & "S"
        Else
            id = Val(row.Item("adult_Id")) & "A"
        End If
        Barcode1.Text = id
        Dim lines As New List(Of String)
        If Show_Id Then lines.Add("ID# " & id)
        If pass34 = -1 AndAlso row.Item("Medical") = 1 Then lines.Add("Medical Alert")
        If pass35 = -1 Then
            Dim pickup As String = Student_Details_Report_Pickup_Details(pos, -1)
            If Len(pickup) > 0 Then lines.Add("Pickup ID = " & pickup)
        End If
        Details.Text = String.Join(vbCrLf, lines)
        Return True
    End Function

    ''' <summary>Whether the row passes the class room tagging filter (student, adult or teacher ids).</summary>
    Private Function Tagged(row As DataRow) As Boolean
        Select Case Class_Room_Tagging_filter
            Case 1
                Return Class_Room_Tagging_filter_find(Val(row.Item("Student_Id")))
            Case 2
                Return Class_Room_Tagging_filter_find(Val(row.Item("adult_Id")))
            Case 3
                Return Class_Room_Tagging_filter_find(Val(row.Item("Teacher_Id")))
        End Select
        Return True
    End Function
End Class
