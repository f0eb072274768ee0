<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report_Startup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report_Startup))
        Me.btn_Load = New System.Windows.Forms.Button()
        Me.btn_Create = New System.Windows.Forms.Button()
        Me.load_list = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Available_Templates = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'btn_Load
        '
        Me.btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Load.Image = CType(resources.GetObject("btn_Load.Image"), System.Drawing.Image)
        Me.btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Load.Location = New System.Drawing.Point(308, 82)
        Me.btn_Load.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Load.Name = "btn_Load"
        Me.btn_Load.Size = New System.Drawing.Size(141, 43)
        Me.btn_Load.TabIndex = 3
        Me.btn_Load.Text = "Load Existing"
        Me.btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Load.UseVisualStyleBackColor = True
        '
        'btn_Create
        '
        Me.btn_Create.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create.Image = CType(resources.GetObject("btn_Create.Image"), System.Drawing.Image)
        Me.btn_Create.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Create.Location = New System.Drawing.Point(308, 31)
        Me.btn_Create.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Create.Name = "btn_Create"
        Me.btn_Create.Size = New System.Drawing.Size(141, 43)
        Me.btn_Create.TabIndex = 2
        Me.btn_Create.Text = "New Report"
        Me.btn_Create.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create.UseVisualStyleBackColor = True
        '
        'load_list
        '
        Me.load_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_list.FormattingEnabled = True
        Me.load_list.ItemHeight = 16
        Me.load_list.Location = New System.Drawing.Point(18, 31)
        Me.load_list.Name = "load_list"
        Me.load_list.Size = New System.Drawing.Size(283, 292)
        Me.load_list.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(116, 16)
        Me.Label3.TabIndex = 284
        Me.Label3.Text = "Available Reports"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 335)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 16)
        Me.Label1.TabIndex = 285
        Me.Label1.Text = "Available Templates"
        '
        'Available_Templates
        '
        Me.Available_Templates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_Templates.FormattingEnabled = True
        Me.Available_Templates.ItemHeight = 16
        Me.Available_Templates.Location = New System.Drawing.Point(18, 354)
        Me.Available_Templates.Name = "Available_Templates"
        Me.Available_Templates.Size = New System.Drawing.Size(283, 180)
        Me.Available_Templates.TabIndex = 1
        '
        'Report_Startup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 545)
        Me.Controls.Add(Me.Available_Templates)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.load_list)
        Me.Controls.Add(Me.btn_Load)
        Me.Controls.Add(Me.btn_Create)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Report_Startup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Report Startup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Load As System.Windows.Forms.Button
    Friend WithEvents btn_Create As System.Windows.Forms.Button
    Friend WithEvents load_list As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Available_Templates As System.Windows.Forms.ListBox
End Class
