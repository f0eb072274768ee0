''' <summary>
''' Looks up a typed pickup ID, first in the online sign-parent table and then in the offline one,
''' and opens the matching pickup dialog. The search button handler runs the whole chain. Each
''' OpenSV call replaces the current result, which is then read through MaxRowSV and ViewSV, so each
''' query's values must be read before the next query runs. Results are left in the shared pass
''' fields just before the dialog is shown modally, and pressing Enter in the text box runs the same
''' search.
''' </summary>
Public Class Find_Via_Pickup_ID
    Private Sub Find_Via_Pickup_ID_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Find_Via_Pickup_ID_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        Me.Close()

    End Sub

    Private Sub btn_Create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Create.Click
        ' x99 is never assigned, so it stays 0 and every ViewSV read below takes the first row.
        Dim x99 As Integer
        Try
            If Len(Pickup_ID_In.Text) = 0 Then
                MsgBox("Please ender a pickup ID to find", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Exit Sub
            End If

            ' The ID is upper-cased and each double quote is doubled so it can sit inside the
            ' double-quoted literal in the query; for example A"1 becomes "A""1".
            Dim LsString = Replace(UCase(Pickup_ID_In.Text), Chr(34), Chr(34) & Chr(34))

            OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [Pickup_id] =" & Chr(34) & LsString & Chr(34) & ";")

            ' LsIdCount starts at 0 and is set to -1 once a table matches, acting only as a found
            ' flag; LsIdType records which table matched, 1 for online and 2 for offline.
            Dim LsIdCount As Integer
            Dim LsId As Integer
            Dim LsIdType As Integer
            Dim LsAdultId As Integer

            If MaxRowSV > -1 Then
                LsIdCount = -1
                LsIdType = 1
                LsId = ViewSV("person_id", 0)
                LsAdultId = ViewSV("Adult_Id", 0)
            End If

            ' The offline table is searched only when the online one gave no row, so an ID present
            ' in both resolves to the online record.
            If LsIdCount = 0 Then
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Pickup_id] =" & Chr(34) & LsString & Chr(34) & ";")
                If MaxRowSV > -1 Then
                    LsIdCount = -1
                    LsIdType = 2
                    LsAdultId = ViewSV("Adult_Id", 0)
                End If
            End If
            If LsIdCount = 0 Then
                MsgBox("This Pickup ID does not exist on anyones file", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Exit Sub
            End If

            Dim LsIdFirstName As String
            Dim LsIdLastName As String
            Dim LsIdSurnameId As Integer

            If LsIdType = 1 Then
                ' The online match is reloaded by Adult_Id through the surname query, and this
                ' overwrites the person_id read earlier.
                OpenSV("SELECT * FROM [Qry_Sign_Find_Online_Pickup_Surname_Id] Where [Adult_Id]=" & LsAdultId & ";")
                If MaxRowSV > -1 Then
                    LsId = ViewSV("Person_id", x99)
                    LsIdSurnameId = ViewSV("Surname_Id", x99)
                    LsIdFirstName = ViewSV("Name", x99)
                    LsIdLastName = ViewSV("Surname", x99)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    Exit Sub
                End If

                pass1 = LsId
                pass2 = LsIdSurnameId
                pass3 = LsAdultId
                PassA = LsIdFirstName & " " & LsIdLastName
                pass20 = 0
                Property_Pickup_Online.ShowDialog()
            Else
                'offline sign in
                OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [Adult_Id]=" & LsAdultId & ";")
                If MaxRowSV > -1 Then
                    LsIdFirstName = ViewSV("Given", x99)
                    LsIdLastName = ViewSV("Surname", x99)
                Else
                    MsgBox("This record no longer exists", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                    Exit Sub
                End If
                PassA = LsIdFirstName & " " & LsIdLastName
                ' Offline sign-ins pass only the adult ID and the name; the other pass fields are
                ' zeroed so values from an earlier lookup do not carry over.
                pass1 = LsAdultId
                pass2 = 0
                pass3 = 0
                pass15 = 0
                pass20 = 0
                Property_Pickup_Offline.ShowDialog()
            End If

        Catch ex As Exception
            Dim StrMessage = ""
            Err("Pickup Find ID", ex, StrMessage, 0)
        End Try
    End Sub

    Private Sub Pickup_ID_In_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Pickup_ID_In.KeyPress
        ' Character code 13 is the Enter key.
        If Asc(e.KeyChar) = 13 Then
            btn_Create.PerformClick()
        End If
    End Sub

    Private Sub Pickup_ID_In_TextChanged(sender As Object, e As EventArgs) Handles Pickup_ID_In.TextChanged

    End Sub
End Class
