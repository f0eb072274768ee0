<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Audio_Manager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Audio_Manager))
        Me.Audio_note_Active = New System.Windows.Forms.CheckBox()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btn_Make_Recording = New System.Windows.Forms.Button()
        Me.Audio_Notes = New System.Windows.Forms.ListBox()
        Me.Btn_Play = New System.Windows.Forms.Button()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.Current = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_import = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Audio_note_Active
        '
        Me.Audio_note_Active.AutoSize = True
        Me.Audio_note_Active.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Audio_note_Active.Location = New System.Drawing.Point(15, 50)
        Me.Audio_note_Active.Name = "Audio_note_Active"
        Me.Audio_note_Active.Size = New System.Drawing.Size(278, 20)
        Me.Audio_note_Active.TabIndex = 7
        Me.Audio_note_Active.Text = "Play Audio Note when entering a family file"
        Me.Audio_note_Active.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OK.Image = CType(resources.GetObject("btn_OK.Image"), System.Drawing.Image)
        Me.btn_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_OK.Location = New System.Drawing.Point(485, 395)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(153, 43)
        Me.btn_OK.TabIndex = 6
        Me.btn_OK.Text = "Add Audio Note"
        Me.btn_OK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(485, 297)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(153, 43)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "&Help"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btn_Make_Recording
        '
        Me.btn_Make_Recording.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Make_Recording.Image = CType(resources.GetObject("btn_Make_Recording.Image"), System.Drawing.Image)
        Me.btn_Make_Recording.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Make_Recording.Location = New System.Drawing.Point(485, 130)
        Me.btn_Make_Recording.Name = "btn_Make_Recording"
        Me.btn_Make_Recording.Size = New System.Drawing.Size(153, 43)
        Me.btn_Make_Recording.TabIndex = 2
        Me.btn_Make_Recording.Text = "Make Recording"
        Me.btn_Make_Recording.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Make_Recording.UseVisualStyleBackColor = True
        '
        'Audio_Notes
        '
        Me.Audio_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Audio_Notes.FormattingEnabled = True
        Me.Audio_Notes.ItemHeight = 16
        Me.Audio_Notes.Location = New System.Drawing.Point(13, 81)
        Me.Audio_Notes.Name = "Audio_Notes"
        Me.Audio_Notes.Size = New System.Drawing.Size(451, 404)
        Me.Audio_Notes.TabIndex = 0
        '
        'Btn_Play
        '
        Me.Btn_Play.Enabled = False
        Me.Btn_Play.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Play.Image = CType(resources.GetObject("Btn_Play.Image"), System.Drawing.Image)
        Me.Btn_Play.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Play.Location = New System.Drawing.Point(485, 81)
        Me.Btn_Play.Name = "Btn_Play"
        Me.Btn_Play.Size = New System.Drawing.Size(153, 43)
        Me.Btn_Play.TabIndex = 1
        Me.Btn_Play.Text = "Play Note"
        Me.Btn_Play.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Play.UseVisualStyleBackColor = True
        '
        'btn_remove
        '
        Me.btn_remove.Enabled = False
        Me.btn_remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove.Image = CType(resources.GetObject("btn_remove.Image"), System.Drawing.Image)
        Me.btn_remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove.Location = New System.Drawing.Point(485, 346)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(153, 43)
        Me.btn_remove.TabIndex = 5
        Me.btn_remove.Text = "Remove Note"
        Me.btn_remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove.UseVisualStyleBackColor = True
        '
        'Current
        '
        Me.Current.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Current.ForeColor = System.Drawing.Color.Navy
        Me.Current.Location = New System.Drawing.Point(12, 28)
        Me.Current.Name = "Current"
        Me.Current.Size = New System.Drawing.Size(614, 19)
        Me.Current.TabIndex = 160
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(614, 19)
        Me.Label1.TabIndex = 161
        Me.Label1.Text = "Current Audio Note attached to family"
        '
        'btn_import
        '
        Me.btn_import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_import.Image = CType(resources.GetObject("btn_import.Image"), System.Drawing.Image)
        Me.btn_import.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_import.Location = New System.Drawing.Point(485, 179)
        Me.btn_import.Name = "btn_import"
        Me.btn_import.Size = New System.Drawing.Size(153, 43)
        Me.btn_import.TabIndex = 3
        Me.btn_import.Text = "Import Audio"
        Me.btn_import.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_import.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.Location = New System.Drawing.Point(485, 444)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(153, 43)
        Me.Button1.TabIndex = 162
        Me.Button1.Text = "&Close"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Editor_Audio_Manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 497)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_import)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Current)
        Me.Controls.Add(Me.btn_remove)
        Me.Controls.Add(Me.Btn_Play)
        Me.Controls.Add(Me.Audio_Notes)
        Me.Controls.Add(Me.btn_Make_Recording)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.Audio_note_Active)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_Audio_Manager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "41"
        Me.Text = "Audio Note Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Audio_note_Active As CheckBox
    Friend WithEvents btn_OK As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents btn_Make_Recording As Button
    Friend WithEvents Audio_Notes As ListBox
    Friend WithEvents Btn_Play As Button
    Friend WithEvents btn_remove As Button
    Friend WithEvents Current As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_import As Button
    Friend WithEvents Button1 As Button
End Class
