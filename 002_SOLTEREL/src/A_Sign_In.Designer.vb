<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class A_Sign_In
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Load = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Sign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.Date_Label = New System.Windows.Forms.Label()
        Me.Students = New System.Windows.Forms.DataGridView()
        Me.Preview_image = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = ""
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Load, Me.ToolStripButton_Sign, Me.ToolStripButton_Save, Me.ToolStripButton_Close})
        Me.ToolStripButton_Load.Name = "ToolStripButton_Load"
        Me.ToolStripButton_Load.Text = "Load"
        Me.ToolStripButton_Sign.Name = "ToolStripButton_Sign"
        Me.ToolStripButton_Sign.Text = "Sign In / Out"
        Me.ToolStripButton_Save.Name = "ToolStripButton_Save"
        Me.ToolStripButton_Save.Text = "Save"
        Me.ToolStripButton_Save.Enabled = False
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Text = "Close"
        '
        'Date_Label
        '
        Me.Date_Label.Location = New System.Drawing.Point(12, 32)
        Me.Date_Label.Name = "Date_Label"
        Me.Date_Label.Size = New System.Drawing.Size(876, 22)
        Me.Date_Label.TabIndex = 1
        Me.Date_Label.Text = ""
        '
        'Students
        '
        Me.Students.Location = New System.Drawing.Point(12, 58)
        Me.Students.Name = "Students"
        Me.Students.Size = New System.Drawing.Size(876, 530)
        Me.Students.TabIndex = 2
        Me.Students.AllowUserToAddRows = False
        Me.Students.ReadOnly = True
        Me.Students.RowHeadersVisible = False
        Me.Students.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        Me.Students.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Students.Columns.Add("Column0", "Name")
        Me.Students.Columns.Add("Column1", "Alerts")
        Me.Students.Columns.Add("Column2", "Signed In")
        Me.Students.Columns.Add("Column3", "Signed Out")
        Me.Students.Columns.Add(New System.Windows.Forms.DataGridViewImageColumn() With {.Name = "Portrait", .HeaderText = "Portrait", .ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom})
        Me.Students.Columns.Add("Column5", "Student_Id")
        Me.Students.Columns.Add("Column6", "Person_Id")
        Me.Students.Columns.Add("Column7", "Mode")
        Me.Students.Columns.Add("Column8", "Custody")
        Me.Students.Columns.Add("Column9", "Protection")
        Me.Students.Columns.Add("Column10", "Violence")
        Me.Students.Columns.Add("Column11", "Surname")
        Me.Students.Columns.Add("Column12", "Given")
        Me.Students.Columns.Add("Column13", "In_Changed")
        Me.Students.Columns.Add("Column14", "Class_Id")
        Me.Students.Columns.Add("Column15", "Class")
        Me.Students.Columns.Add("Column16", "Dropped Off By")
        Me.Students.Columns.Add("Column17", "Picked Up By")
        Me.Students.Columns.Add("Column18", "Out_Changed")
        Me.Students.Columns.Add("Column19", "Pickup_In_Changed")
        Me.Students.Columns.Add("Column20", "Pickup_Out_Changed")
        Me.Students.Columns.Add("Column21", "In_Stamp")
        Me.Students.Columns.Add("Column22", "Out_Stamp")
        Me.Students.Columns.Add("Column23", "Pickup_In_Stamp")
        Me.Students.Columns.Add("Column24", "Pickup_Out_Stamp")
        Me.Students.Columns(5).Visible = False
        Me.Students.Columns(6).Visible = False
        Me.Students.Columns(7).Visible = False
        Me.Students.Columns(8).Visible = False
        Me.Students.Columns(9).Visible = False
        Me.Students.Columns(10).Visible = False
        Me.Students.Columns(11).Visible = False
        Me.Students.Columns(12).Visible = False
        Me.Students.Columns(13).Visible = False
        Me.Students.Columns(14).Visible = False
        Me.Students.Columns(18).Visible = False
        Me.Students.Columns(19).Visible = False
        Me.Students.Columns(20).Visible = False
        Me.Students.Columns(21).Visible = False
        Me.Students.Columns(22).Visible = False
        Me.Students.Columns(23).Visible = False
        Me.Students.Columns(24).Visible = False
        '
        'Preview_image
        '
        Me.Preview_image.Location = New System.Drawing.Point(0, 0)
        Me.Preview_image.Name = "Preview_image"
        Me.Preview_image.Size = New System.Drawing.Size(100, 75)
        Me.Preview_image.TabIndex = 3
        Me.Preview_image.Visible = False
        '
        'A_Sign_In
        '
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Date_Label)
        Me.Controls.Add(Me.Students)
        Me.Controls.Add(Me.Preview_image)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "A_Sign_In"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sign In / Sign Out"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Load As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Sign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Save As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Date_Label As System.Windows.Forms.Label
    Friend WithEvents Students As System.Windows.Forms.DataGridView
    Friend WithEvents Preview_image As System.Windows.Forms.PictureBox
End Class
