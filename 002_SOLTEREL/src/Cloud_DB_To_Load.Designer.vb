<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cloud_DB_To_Load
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cloud_DB_To_Load))
        Me.Church_Load = New System.Windows.Forms.ListBox()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Church_Load
        '
        Me.Church_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Church_Load.FormattingEnabled = True
        Me.Church_Load.ItemHeight = 20
        Me.Church_Load.Location = New System.Drawing.Point(12, 12)
        Me.Church_Load.Name = "Church_Load"
        Me.Church_Load.Size = New System.Drawing.Size(279, 164)
        Me.Church_Load.TabIndex = 0
        '
        'btn_Process
        '
        Me.btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.Image = CType(resources.GetObject("btn_Process.Image"), System.Drawing.Image)
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.Location = New System.Drawing.Point(181, 184)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.btn_Process.TabIndex = 1
        Me.btn_Process.Text = "Con&tinue"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.UseVisualStyleBackColor = True
        '
        'Cloud_DB_To_Load
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 235)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.Church_Load)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cloud_DB_To_Load"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Which  Cloud DataBase to Load"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Church_Load As ListBox
    Friend WithEvents btn_Process As Button
End Class
