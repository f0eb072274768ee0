<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Floating_Tree_Control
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Floating_Tree_Control))
        Me.Btn_Process = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Report_tree = New System.Windows.Forms.TreeView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Individual_format = New System.Windows.Forms.RadioButton()
        Me.family_format = New System.Windows.Forms.RadioButton()
        Me.btn_format = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Process
        '
        Me.Btn_Process.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Process.Image = CType(resources.GetObject("Btn_Process.Image"), System.Drawing.Image)
        Me.Btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Process.Location = New System.Drawing.Point(313, 578)
        Me.Btn_Process.Name = "Btn_Process"
        Me.Btn_Process.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Process.TabIndex = 1
        Me.Btn_Process.Text = "&Process"
        Me.Btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Process.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(429, 578)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 3
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Report_tree
        '
        Me.Report_tree.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Report_tree.HideSelection = False
        Me.Report_tree.Location = New System.Drawing.Point(11, 7)
        Me.Report_tree.Name = "Report_tree"
        Me.Report_tree.Size = New System.Drawing.Size(528, 560)
        Me.Report_tree.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 16)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Report Mode"
        '
        'Individual_format
        '
        Me.Individual_format.AutoSize = True
        Me.Individual_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Individual_format.Location = New System.Drawing.Point(80, 21)
        Me.Individual_format.Name = "Individual_format"
        Me.Individual_format.Size = New System.Drawing.Size(83, 20)
        Me.Individual_format.TabIndex = 5
        Me.Individual_format.Text = "Individual"
        Me.Individual_format.UseVisualStyleBackColor = True
        '
        'family_format
        '
        Me.family_format.AutoSize = True
        Me.family_format.Checked = True
        Me.family_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_format.Location = New System.Drawing.Point(8, 21)
        Me.family_format.Name = "family_format"
        Me.family_format.Size = New System.Drawing.Size(66, 20)
        Me.family_format.TabIndex = 4
        Me.family_format.TabStop = True
        Me.family_format.Text = "Family"
        Me.family_format.UseVisualStyleBackColor = True
        '
        'btn_format
        '
        Me.btn_format.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_format.Image = CType(resources.GetObject("btn_format.Image"), System.Drawing.Image)
        Me.btn_format.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_format.Location = New System.Drawing.Point(197, 578)
        Me.btn_format.Name = "btn_format"
        Me.btn_format.Size = New System.Drawing.Size(110, 43)
        Me.btn_format.TabIndex = 2
        Me.btn_format.Text = "For&mat"
        Me.btn_format.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_format.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Individual_format)
        Me.Panel1.Controls.Add(Me.family_format)
        Me.Panel1.Location = New System.Drawing.Point(7, 573)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(173, 47)
        Me.Panel1.TabIndex = 39
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Floating_Tree_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 627)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_format)
        Me.Controls.Add(Me.Report_tree)
        Me.Controls.Add(Me.Btn_Process)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Floating_Tree_Control"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reports"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_Process As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Report_tree As System.Windows.Forms.TreeView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Individual_format As System.Windows.Forms.RadioButton
    Friend WithEvents family_format As System.Windows.Forms.RadioButton
    Friend WithEvents btn_format As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
