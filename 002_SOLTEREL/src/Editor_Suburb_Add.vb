''' <summary>
''' Shows a modal dialog that collects a suburb and postcode and, on OK, adds them as a new row in
''' tbl_suburb_setup with a newly issued unique ID. The caller reads the results from shared
''' variables. pass1 is 1 on cancel or when no ID is issued, and 0 on success. pass2 holds the new
''' ID, and PassA and PassB hold the trimmed suburb and postcode. Enter moves from the suburb box to
''' the postcode box, and a second Enter submits.
''' </summary>
Public Class Editor_Suburb_Add

    Private Sub Editor_Occupation_Add_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The instance is disposed on close, so each use needs a new form.
        Me.Dispose() 'removes the add from memory
    End Sub
    Public Sub New()


        ' This call is required by the Windows Form Designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Editor_Occupation_Add_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The cancel path sets pass1 to 1 so the caller knows nothing was added.
        Startup_Shutdown.pass1 = 1 ' cancel modal
        Me.Close() ' cancel function
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        Try
            Dim temp1 As String
            Dim temp2 As String
            Dim unique_holder As Integer
            ' Trim runs first, so an entry of only spaces has length 0 and is rejected.
            If Len(Trim(Me.postcode_in.Text)) = Nothing Then 'check to see if a postcode is entered
                MsgBox("Please enter a postcode", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            If Len(Trim(Me.suburb_in.Text)) = Nothing Then 'check to see if a suburb is entered
                MsgBox("Please enter a suburb", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            temp1 = Trim(Me.suburb_in.Text)
            temp2 = Trim(Me.postcode_in.Text)

            ' The table is opened before any row is added or saved.
            Call DB_Family_Edit_Single.OpenSE("tbl_suburb_setup")
            ' If no ID is issued, nothing is saved and the dialog closes as cancelled (pass1 = 1).
            If get_unique_id(unique_holder, 12) = True Then  ' updates unique number table with a new unique ID
                Call DB_Family_Edit_Single.AddRowSE()
                Call DB_Family_Edit_Single.RowDataSE("suburb", temp1)
                Call DB_Family_Edit_Single.RowDataSE("suburb_id", unique_holder)
                Call DB_Family_Edit_Single.RowDataSE("postcode", temp2)
                ' position1 is two past MaxRowSE, so a MaxRowSE of 5 gives 7.
                Call DB_Family_Edit_Single.RowDataSE("position1", MaxRowSE + 2)
                Call DB_Family_Edit_Single.UpdateRowSE()
                Call DB_Family_Edit_Single.SaveSE()
                pass2 = unique_holder
                If Cloud_Active = True Then
                    ' The fields are joined with a ☺ separator, e.g. "Newtown☺2042☺57".
                    Call Cloud_Suburb_Occupation.Create_Cloud_Suburb_New_Item(temp1 & "☺" & temp2 & "☺" & unique_holder)
                End If
            Else
                pass1 = 1
                Me.Close()
                Exit Sub
            End If
            PassA = temp1
            PassB = temp2
            pass1 = 0 ' clear modal on current/this form
            Me.Close() 'then close
        Catch ex As Exception
            ' On an error pass1 is left unchanged and the form stays open.
            err("Editor add suburb btn_ok", ex, "", 0)
        End Try
    End Sub

    Private Sub occupation_in_KeyDown(sender As Object, e As KeyEventArgs) Handles suburb_in.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Me.postcode_in.Focus()
        End If
    End Sub

    Private Sub occupation_in_KeyPress(sender As Object, e As KeyPressEventArgs) Handles suburb_in.KeyPress
    End Sub

    Private Sub occupation_in_TextChanged(sender As Object, e As EventArgs) Handles suburb_in.TextChanged
        ' The length is not trimmed, so spaces alone enable OK, but the OK check still rejects
        ' them.
        If Len(suburb_in.Text) > Nothing Then
            btn_Ok.Enabled = True
        Else
            btn_Ok.Enabled = False
        End If
    End Sub

    Private Sub postcode_in_KeyDown(sender As Object, e As KeyEventArgs) Handles postcode_in.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Me.suburb_in.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ' PerformClick sends Enter through the same validation as clicking OK.
            Me.btn_Ok.PerformClick()
        End If
    End Sub

    Private Sub postcode_in_TextChanged(sender As Object, e As EventArgs) Handles postcode_in.TextChanged

    End Sub
End Class
