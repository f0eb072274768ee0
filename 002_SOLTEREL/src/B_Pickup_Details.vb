Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

''' <summary>
''' The details of the pickup adult on Master_Table's row Class_Room_Report_Position, beside that
''' row in A_Pickup_Student_Report: D_Pickup_Details for the report's own row, under the same
''' switches.
''' </summary>
Public Class B_Pickup_Details
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' Fills one pickup person's row; each value and its label appear only when its pass flag is
    ''' True and the lookup yields something.
    ''' </summary>
    Private Sub Students_Pickup_Sub_sub_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim wmsg As String = ""
        Dim w2 As String = ""
        Dim w1 As String = ""
        Dim w3 As String = ""

        ' Every box is cleared first because the same controls serve each record, so a value or
        ' label from the previous person would otherwise print again.
        Address.Text = ""
        M_Mobile.Text = ""
        m_Email.Text = ""
        m_Pin.Text = ""
        m_Projector.Text = ""
        Home.Text = ""
        Notes.Text = ""

        lb1.Text = ""
        lb2.Text = ""
        lb3.Text = ""
        lb4.Text = ""
        lb5.Text = ""
        lb6.Text = ""
        lb7.Text = ""

        Dim xMode As Integer = Master_Table.Rows(Class_Room_Report_Position).Item("Mode")
        Dim xAdult As Integer = Val(Master_Table.Rows(Class_Room_Report_Position).Item("Adult_Id"))
        Dim xPerson As Integer = Val(Master_Table.Rows(Class_Room_Report_Position).Item("Person_Id"))

        'Pickup

        If pass12 = True Then
            Address.Text = Find_Current_Pickup_Address(xAdult, xPerson, xMode)
            If Len(Address.Text) > 0 Then
                lb1.Text = "Address:"
            End If
        End If

        If pass15 = True Then
            ' The value comes back through w1, and the label is set only when the lookup returns
            ' True.
            If Find_Current_Mobile_Number(w1, xAdult, xPerson, xMode) = True Then
                M_Mobile.Text = w1
                lb2.Text = "Mobile:"
            End If
        End If

        If pass14 = True Then
            If Find_Current_Email_Address(w2, xAdult, xPerson, xMode) = True Then
                m_Email.Text = w2
                lb3.Text = "Email:"
            End If
        End If

        If pass10 = True Then
            wmsg = Pickup_Current_PIN_Details(xAdult, xPerson, xMode)
            If Len(wmsg) > 0 Then
                m_Pin.Text = wmsg
                lb4.Text = "P.I.N.:"
            End If
        End If


        If pass11 = True Then
            If Find_Current_Projector_Id(w3, xAdult, xPerson, xMode) = True Then
                m_Projector.Text = w3
                lb5.Text = "Pickup ID:"
            End If
        End If

        If pass13 = True Then
            wmsg = Find_Current_Home_Phone(xAdult, xPerson, xMode)
            If Len(wmsg) > 0 Then
                Home.Text = wmsg
                lb6.Text = "Home Ph:"
            End If
        End If

        If pass21 = True Then
            wmsg = Class_Notes_Test(Find_Current_Pickup_Notes(xAdult, xPerson, xMode))
            ' Trimmed, so notes of only spaces count as empty and get no label.
            If Len(Trim(wmsg)) > 0 Then
                Notes.Text = Trim(wmsg)
                lb7.Text = "Notes:"
            End If
        End If
    End Sub

    Private Sub Students_Pickup_Sub_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

    End Sub
End Class
