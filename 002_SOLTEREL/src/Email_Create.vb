''' <summary>
''' The window that makes the queued emails of the main and flexible email windows (its designer name is
''' C_Flexible_Email_Create's): C_Flexible_Email_Create's work on the rows ticked in Datagridview_Global.
''' Those windows' grids are Email_Load_Progress's table (Send, Type, Surname, Given, Email Address, ...
''' or, by family, Send, Type, Family, Email Address, ...) or columns of those headers, so while it runs
''' Datagridview_Global is a copy in the order C_Flexible_Email_Create reads (Send, Surname, Given, Email);
''' the caller's grid is put back on close. pass10 is -1 when cancelled.
''' </summary>
Public Class Email_Create
    Inherits C_Flexible_Email_Create

    Private Callers_Grid As DataGridView
    Private Ordered As New DataGridView With {.AllowUserToAddRows = False}

    Private Sub Email_Create_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Callers_Grid = Datagridview_Global
        ' The callers' columns are found by their headers: Surname (or Family), Given and Email Address.
        Dim surname_col As Integer = -1, given_col As Integer = -1, email_col As Integer = -1
        For Each c As DataGridViewColumn In Callers_Grid.Columns
            Select Case c.HeaderText
                Case "Surname", "Family" : surname_col = c.Index
                Case "Given" : given_col = c.Index
                Case "Email Address" : email_col = c.Index
            End Select
        Next
        Ordered.Columns.Add("Send", "Send")
        Ordered.Columns.Add("Surname", "Surname")
        Ordered.Columns.Add("Given", "Given")
        Ordered.Columns.Add("Email", "Email")
        For Each r As DataGridViewRow In Callers_Grid.Rows
            If r.IsNewRow Then Continue For
            Ordered.Rows.Add(Equals(r.Cells(0).Value, True), If(surname_col > -1, r.Cells(surname_col).Value & "", ""),
                             If(given_col > -1, r.Cells(given_col).Value & "", ""), If(email_col > -1, r.Cells(email_col).Value & "", ""))
        Next
        Datagridview_Global = Ordered
    End Sub

    Private Sub Email_Create_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Callers_Grid IsNot Nothing Then Datagridview_Global = Callers_Grid
        Ordered.Dispose()
    End Sub
End Class
