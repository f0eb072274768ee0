''' <summary>
''' Lets the user choose one of a student's classes for a pickup or dropoff. On load it fills
''' Class_Attach with department classes and ticks the ones the student is in, using the online or
''' offline query chosen by pass2. It then copies the ticked classes into List1. Confirming with the
''' button or a double-click puts the chosen class id in pass1 and its text in PassA, then closes
''' the form.
''' </summary>
Public Class E_Which_Group_To_Use
    Private Sub E_Which_Group_To_Use_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Pass1 is the student ID
        'Pass2 0 - Offline   1 - Online
        'Pass3 = 0 - Pickup  1 - Dropoff
        If pass3 = 1 Then
            Label1.Text = "Please Select which Class to Drop Off..."
        Else
            Label1.Text = "Please Select which Class to Pickup..."
        End If
        Label2.Text = PassB & " to"

        load_Department_Class(Class_Attach, Nothing)

        If pass2 = 1 Then  'Online Students
            ' Online students are matched by person_id here, while offline ones are matched by
            ' student_id in the query below.
            OpenSV("SELECT * FROM [Qry_Sign_Find_Student_Class_Online] WHERE [person_id]=" & pass1 & ";")
            For X = 0 To MaxRowSV
                Dim Ct As Integer = ViewSV("Class_id", X)
                For Y = 0 To Class_Attach.Items.Count - 1
                    ' Exit For stops at the first entry with the same class id, so a duplicated id
                    ' is ticked only once.
                    If ListItemD(Class_Attach, Y) = Ct Then
                        Class_Attach.SetItemChecked(Y, True)
                        Exit For
                    End If
                Next Y
            Next X
        Else
            OpenSV("SELECT * FROM [Qry_Sign_Find_Student_Class_Offline] WHERE [student_id]=" & pass1 & ";")
            For X = 0 To MaxRowSV
                Dim Ct As Integer = ViewSV("Class_id", X)
                For Y = 0 To Class_Attach.Items.Count - 1
                    If ListItemD(Class_Attach, Y) = Ct Then
                        Class_Attach.SetItemChecked(Y, True)
                        Exit For
                    End If
                Next Y
            Next X
        End If
        ' Only ticked classes reach List1, in list order, so with no matches List1 stays empty and
        ' nothing gets preselected.
        For Each Itm In Class_Attach.CheckedItems
            Dim Index As Integer = Class_Attach.Items.IndexOf(Itm)
            Dim Str As String = Class_Attach.Items.Item(Index).ToString
            Dim Number As Integer = ListItemD(Class_Attach, Index)
            ListBuild(List1, Str, Number)
        Next

        If List1.Items.Count > 0 Then List1.SelectedIndex = 0
    End Sub

    Private Sub E_Which_Group_To_Use_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If List1.SelectedIndex = -1 Then
            MsgBox("Please select a Class before Continuing", vbInformation, Pc) : Exit Sub
        End If
        ' pass1 is overwritten here, so after closing it holds the class id, not the student id.
        pass1 = ListItemD(List1, -1) : PassA = ListDesc(List1, -1) : Close()
    End Sub

    Private Sub List1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles List1.SelectedIndexChanged
    End Sub

    Private Sub List1_DoubleClick(sender As Object, e As EventArgs) Handles List1.DoubleClick
        Btn_Close.PerformClick()
    End Sub
End Class
