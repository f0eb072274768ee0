''' <summary>
''' Reads the email queue folders into Global_Table for the main menu's list: each *.Qml file in the
''' send folder is 'Ready' and tagged for sending, each one in the error folder is 'Error'. The columns
''' are Send, Status, Created, Subject, From, To and the queue file name. Email_Count is the number
''' tagged. Each time the dialog is shown it reads the folders anew, then closes itself.
''' </summary>
Public Class Load_Emails
    Inherits System.Windows.Forms.Form

    Friend WithEvents label_status As System.Windows.Forms.Label

    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub InitializeComponent()
        Me.label_status = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.label_status.Dock = System.Windows.Forms.DockStyle.Fill
        Me.label_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.label_status.Text = "Loading the emails in the Queue"
        Me.label_status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ClientSize = New System.Drawing.Size(320, 60)
        Me.Controls.Add(Me.label_status)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.Name = "Load_Emails"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Queue"
        Me.ResumeLayout(False)
    End Sub

    Private Sub Load_Emails_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Me.BeginInvoke(New MethodInvoker(AddressOf Load_And_Close))
    End Sub

    Private Sub Load_And_Close()
        Try
            Application.DoEvents()
            Call Load_Queue()
        Catch ex As Exception
            Call err("Email Queue Load Emails", ex, "", 0)
        End Try
        Me.Close()
    End Sub

    Public Sub Load_Queue()
        Dim table As New System.Data.DataTable
        table.Columns.Add("Send", GetType(Boolean))
        table.Columns.Add("Status", GetType(String))
        table.Columns.Add("Created", GetType(String))
        table.Columns.Add("Subject", GetType(String))
        table.Columns.Add("From", GetType(String))
        table.Columns.Add("To", GetType(String))
        table.Columns.Add("File", GetType(String))

        Email_Count = 0
        Call Add_Folder(table, Email_To_Send_Path, "Ready")
        Call Add_Folder(table, Email_Error_Send_Path, "Error")
        Global_Table = table
    End Sub

    Private Sub Add_Folder(table As System.Data.DataTable, folder As String, status As String)
        If Not IO.Directory.Exists(folder) Then Exit Sub
        Dim files = New IO.DirectoryInfo(folder).GetFiles("*.Qml", IO.SearchOption.TopDirectoryOnly).OrderBy(Function(f) f.Name).ToList()
        For Each fl In files
            Dim subject As String = "", from As String = "", recipients As String = ""
            Try
                Dim message As New MailBee.Mime.MailMessage
                message.LoadMessage(fl.FullName)
                subject = message.Subject
                from = message.From.AsString
                recipients = message.To.AsString
            Catch ex As Exception
                subject = "(unreadable email) " & ex.Message
            End Try
            Dim tagged As Boolean = (status = "Ready")
            If tagged Then Email_Count += 1
            table.Rows.Add(tagged, status, fl.LastWriteTime.ToString("dd/MM/yyyy HH:mm"), subject, from, recipients, fl.Name)
        Next
    End Sub
End Class
