<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_Flight_NoteBook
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_Flight_NoteBook))
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.notebook_general = New System.Windows.Forms.CheckBox()
        Me.notebook_visitation = New System.Windows.Forms.CheckBox()
        Me.Notebook_Personal = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(255, 16)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 4
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(255, 68)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 3
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'notebook_general
        '
        Me.notebook_general.AutoSize = True
        Me.notebook_general.Checked = True
        Me.notebook_general.CheckState = System.Windows.Forms.CheckState.Checked
        Me.notebook_general.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notebook_general.Location = New System.Drawing.Point(13, 28)
        Me.notebook_general.Name = "notebook_general"
        Me.notebook_general.Size = New System.Drawing.Size(203, 20)
        Me.notebook_general.TabIndex = 0
        Me.notebook_general.Text = "Include Family General Notes"
        Me.notebook_general.UseVisualStyleBackColor = True
        '
        'notebook_visitation
        '
        Me.notebook_visitation.AutoSize = True
        Me.notebook_visitation.Checked = True
        Me.notebook_visitation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.notebook_visitation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.notebook_visitation.Location = New System.Drawing.Point(13, 54)
        Me.notebook_visitation.Name = "notebook_visitation"
        Me.notebook_visitation.Size = New System.Drawing.Size(209, 20)
        Me.notebook_visitation.TabIndex = 1
        Me.notebook_visitation.Text = "Include Family Visitation Notes"
        Me.notebook_visitation.UseVisualStyleBackColor = True
        '
        'Notebook_Personal
        '
        Me.Notebook_Personal.AutoSize = True
        Me.Notebook_Personal.Checked = True
        Me.Notebook_Personal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Notebook_Personal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Notebook_Personal.Location = New System.Drawing.Point(13, 80)
        Me.Notebook_Personal.Name = "Notebook_Personal"
        Me.Notebook_Personal.Size = New System.Drawing.Size(166, 20)
        Me.Notebook_Personal.TabIndex = 2
        Me.Notebook_Personal.Text = "Include Personal Notes"
        Me.Notebook_Personal.UseVisualStyleBackColor = True
        '
        'Pre_Flight_NoteBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 121)
        Me.ControlBox = False
        Me.Controls.Add(Me.Notebook_Personal)
        Me.Controls.Add(Me.notebook_visitation)
        Me.Controls.Add(Me.notebook_general)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_Flight_NoteBook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NoteBook Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents Btn_ok As Button
    Friend WithEvents notebook_general As CheckBox
    Friend WithEvents notebook_visitation As CheckBox
    Friend WithEvents Notebook_Personal As CheckBox
End Class
