Public Class Email_Providers
    Private Sub Email_Providers_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Email_Providers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PassA = ""
        Smtp.Items.Add("AAPT")
        Smtp.Items.Add("Aussie Broadband")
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
        Smtp.Items.Add("Westnet")
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If Smtp.SelectedIndex = -1 Then MsgBox("Please select an Internet provider before continuing.", MsgBoxStyle.Information, Pc) : Exit Sub
        Select Case Smtp.SelectedIndex
            Case 0
                PassA = "mail.aapt.net.au"
            Case 1
                PassA = "mail.aussiebroadband.com.au"
            Case 2
                PassA = "mail.bigpond.com"
            Case 3
                PassA = "mail.blink.m2.com.au"
            Case 4
                PassA = "smtp.dodo.com.au"
            Case 5
                PassA = "smtp.gmail.com"
            Case 6
                PassA = "mail.iinet.net.au"
            Case 7
                PassA = "mail.internode.on.net"
            Case 8
                PassA = "smtp.iprimus.com.au"
            Case 9
                PassA = "smtp.office365.com"
            Case 10
                PassA = "mail.onthenet.com.au"
            Case 11
                PassA = "mail.optusnet.com.au"
            Case 12
                PassA = "smtp.ozemail.com.au"
            Case 13
                PassA = "smtp.syd.people.net.au"
            Case 14
                PassA = "mail.tpg.com.au"
            Case 15
                PassA = "mail.westnet.com.au"
        End Select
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
