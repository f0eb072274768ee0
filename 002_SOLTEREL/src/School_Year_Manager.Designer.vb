<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class School_Year_Manager
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Students = New System.Windows.Forms.DataGridView()
        Me.Btn_Next_Year = New System.Windows.Forms.Button()
        Me.Btn_Save = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        CType(Me.Students, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Students.AllowUserToAddRows = False
        Me.Students.AllowUserToDeleteRows = False
        Me.Students.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.Students.Columns.Add("Surname", "Surname")
        Me.Students.Columns.Add("Given", "Given")
        Me.Students.Columns.Add("School_Year", "School Year")
        Me.Students.Columns.Add("Person_ID", "Person_ID")
        Me.Students.Columns.Add("Surname_ID", "Surname_ID")
        Me.Students.Columns.Add("Changed", "Changed")
        Me.Students.Columns(0).ReadOnly = True
        Me.Students.Columns(1).ReadOnly = True
        Me.Students.Columns(3).Visible = False
        Me.Students.Columns(4).Visible = False
        Me.Students.Columns(5).Visible = False
        Me.Students.Location = New System.Drawing.Point(12, 12)
        Me.Students.Name = "Students"
        Me.Students.Size = New System.Drawing.Size(560, 400)
        Me.Students.TabIndex = 0
        Me.Btn_Next_Year.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.Btn_Next_Year.Location = New System.Drawing.Point(230, 424)
        Me.Btn_Next_Year.Name = "Btn_Next_Year"
        Me.Btn_Next_Year.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Next_Year.TabIndex = 1
        Me.Btn_Next_Year.Text = "&Next Year"
        Me.Btn_Save.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.Btn_Save.Location = New System.Drawing.Point(346, 424)
        Me.Btn_Save.Name = "Btn_Save"
        Me.Btn_Save.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Save.TabIndex = 2
        Me.Btn_Save.Text = "&Save"
        Me.Btn_Close.Anchor = CType(10, System.Windows.Forms.AnchorStyles)
        Me.Btn_Close.Location = New System.Drawing.Point(462, 424)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(584, 479)
        Me.Controls.Add(Me.Students)
        Me.Controls.Add(Me.Btn_Next_Year)
        Me.Controls.Add(Me.Btn_Save)
        Me.Controls.Add(Me.Btn_Close)
        Me.KeyPreview = True
        Me.Name = "School_Year_Manager"
        Me.Tag = "0"
        Me.Text = "School Year Manager"
        CType(Me.Students, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Students As System.Windows.Forms.DataGridView
    Friend WithEvents Btn_Next_Year As System.Windows.Forms.Button
    Friend WithEvents Btn_Save As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
