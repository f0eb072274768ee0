''' <summary>
''' Builds Master_Table2 by counting, for each row of Master_Table, the rows with that person_id in
''' the first table of Dtset_S_V, and storing the count with the surname and given name. The work
''' runs in Shown behind a progress bar, then the form closes itself, and closing defers Dispose
''' through BeginInvoke.
''' </summary>
Public Class Library_Personal_Stats_Run
    Private Sub Library_Asset_Stats_Run_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Library_Asset_Stats_Run_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Library_Asset_Stats_Run_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try

            '' get count borrowed
            Dim Current_Code_Asset As Integer
            Dim pass2 As Integer
            Master_Table2.Columns.Clear()
            ' Reset drops all rows and columns, so the three columns are rebuilt fresh on every
            ' run.
            Master_Table2.Reset()


            Master_Table2.Columns.Add("Borrowed", GetType(Integer))
            Master_Table2.Columns.Add("Surname", GetType(String))
            Master_Table2.Columns.Add("Given", GetType(String))
            OpenSV("SELECT * FROM [Tbl_Library_history]" + PassA + ";")
            If Master_Table.Rows.Count > 0 Then
                ' With zero rows Maximum keeps its old value and the loop does nothing.
                ProgressBar.Maximum = Master_Table.Rows.Count
            End If
            For lp = 0 To Master_Table.Rows.Count - 1
                ProgressBar.Value = lp
                ProgressBar.Refresh()
                ' Column 3 holds the person id, and Val reads leading digits, so "12a" gives 12
                ' and plain text gives 0.
                Current_Code_Asset = Val(Master_Table.Rows(lp)(3))
                pass2 = 0
                ' If the id is 7 and three rows have person_id 7, pass2 ends at 3.
                For Each row As DataRow In Dtset_S_V.Tables(0).Select("person_id=" & Current_Code_Asset)

                    pass2 = pass2 + 1
                Next

                Dim asset_surname As String = Master_Table.Rows(lp)(0)
                Dim asset_given As String = Master_Table.Rows(lp)(1)
                ' With this flag set, people with no matches are left out; otherwise every row is
                ' listed, zero counts included.
                If Startup_Shutdown.pass2 = True Then
                    If pass2 > 0 Then
                        Master_Table2.Rows.Add(pass2, asset_surname, asset_given)
                    End If
                Else
                    Master_Table2.Rows.Add(pass2, asset_surname, asset_given)
                End If

            Next


            Close() ' Mono fails a dialog disposed in Shown
        Catch ex As Exception
            Dim EM As String = ""
            err("Library Personal Stats Run", ex, EM, 0)
            Close() ' Mono fails a dialog disposed in Shown
        End Try

    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub
End Class
