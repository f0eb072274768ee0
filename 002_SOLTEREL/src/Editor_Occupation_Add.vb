''' <summary>
''' Adds an occupation to tbl_occupation_setup, or finds one that is already there, and reports back
''' through shared values. pass1 holds the outcome: 0 means done and 1 means cancelled. pass2 holds
''' the occupation id, and PassA holds the text, which is set only for a newly added entry. The OK
''' button reads the trimmed input and searches the table, ignoring case. It adds a row only when
''' the search finds nothing and a unique id is issued. Pressing Enter in the input box runs the
''' same OK path.
''' </summary>
Public Class Editor_Occupation_Add
    Private Sub Editor_Occupation_Add_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Editor_Occupation_Add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel leaves pass1 at 1, the same value as when no id can be issued.
        pass1 = 1
        Close()
    End Sub

    Private Sub btn_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Ok.Click
        Dim y1 As Integer
        Dim uid As Integer
        Try
            ' Checked after trimming, because the Enabled rule on the OK button still lets a
            ' spaces-only entry through.
            If Len(Trim(occupation_in.Text)) = 0 Then
                MsgBox("Please enter an occupation before continuing")
                Exit Sub
            End If
            Dim tmp = Trim(occupation_in.Text)

            OpenSE("tbl_occupation_setup")
            ' The loop has no Exit For, so when more than one row matches, pass2 ends with the id
            ' of the last match.
            For x = 0 To MaxRowSE
                If UCase(tmp) = UCase(ViewSE("occupation", x)) Then
                    pass2 = ViewSE("occupation_id", x)
                    y1 = -1
                End If
            Next
            ' y1 starts at 0 and is set to -1 only when a match is found, so this branch runs only
            ' for new occupations.
            If y1 = 0 Then
                ' If no id is issued nothing is saved, and the add is reported as cancelled.
                If get_unique_id(uid, 11) = -1 Then
                    AddRowSE()
                    RowDataSE("occupation", tmp)
                    RowDataSE("occupation_id", uid)
                    RowDataSE("position1", MaxRowSE + 2)
                    UpdateRowSE()
                    SaveSE()
                    pass2 = uid
                    ' The cloud item is the text and the id joined by ChrW(9786), for example
                    ' "Nurse" and 42 give "Nurse" & ChrW(9786) & "42".
                    If Cloud_Active = -1 Then Create_Cloud_Occupation_New_Item(tmp & ChrW(9786) & uid)
                    PassA = tmp
                Else
                    pass1 = 1
                    Me.Close()
                    Exit Sub
                End If


            End If


            ' This is reached both for an existing match and for a new row, so pass2 holds the id
            ' in either case.
            pass1 = 0
            Me.Close()
        Catch ex As Exception
            ' On an exception pass1 is not changed here, so the caller sees whatever value it held
            ' before.
            err("Editor occupation add window", ex, "", 0)
            Me.Close()
        End Try


    End Sub


    Private Sub occupation_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles occupation_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key stops Enter from reaching the text box before the OK click runs.
            e.SuppressKeyPress = True

            btn_Ok.PerformClick()
            Exit Sub
        End If

    End Sub

    Private Sub occupation_in_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles occupation_in.KeyPress


    End Sub

    Private Sub occupation_in_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles occupation_in.TextChanged
        If Len(occupation_in.Text) > 0 Then
            btn_Ok.Enabled = True
        Else
            btn_Ok.Enabled = False
        End If
    End Sub
End Class
