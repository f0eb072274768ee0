''' <summary>
''' Select a provider from the list of supported Internet Service Providers here
''' </summary>
''' <remarks></remarks>
Public Class Email_Providers


    Private Sub Email_Providers_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Email_Providers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PassA = ""
        Smtp.Items.Add("AAPT")
        Smtp.Items.Add("Bigpond")
        Smtp.Items.Add("Blink Internet")
        Smtp.Items.Add("Dodo")
        Smtp.Items.Add("Gmail")
        Smtp.Items.Add("iiNet")
        Smtp.Items.Add("Internode")
        Smtp.Items.Add("iPrimus")
        Smtp.Items.Add("Office365")
        Smtp.Items.Add("OntheNet")
        Smtp.Items.Add("Optusnet")
        Smtp.Items.Add("Ozemail")
        Smtp.Items.Add("People Telecom")

        Smtp.Items.Add("TPG")

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If Smtp.SelectedIndex = -1 Then
            MsgBox("Please select an Internet provider before continuing.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Return
        Else
            Select Case Smtp.SelectedIndex
                Case = 0
                    PassA = "mail.aapt.net.au"
                Case = 1
                    PassA = "mail.bigpond.com"
                Case = 2
                    PassA = "mail.blink.m2.com.au"
                Case = 3
                    PassA = "smtp.dodo.com.au"

                Case = 4
                    PassA = "smtp.gmail.com"

                Case = 5
                    PassA = "mail.iinet.net.au"
                Case = 6
                    PassA = "mail.internode.on.net"
                Case = 7
                    PassA = "smtp.iprimus.com.au"
                Case = 8
                    PassA = "smtp.office365.com"
                Case = 9
                    PassA = "mail.onthenet.com.au"
                Case = 10
                    PassA = "mail.optusnet.com.au"
                Case = 11
                    PassA = "smtp.ozemail.com.au"
                Case = 12
                    PassA = "smtp.syd.people.net.au"

                Case = 13
                    PassA = "mail.tpg.com.au"

            End Select

        End If

        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    Private Sub Smtp_DoubleClick(sender As Object, e As EventArgs) Handles Smtp.DoubleClick
        Btn_Close.PerformClick()

    End Sub

    Private Sub Smtp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Smtp.SelectedIndexChanged

    End Sub
End Class
