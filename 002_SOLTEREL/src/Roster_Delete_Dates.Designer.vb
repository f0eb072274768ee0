<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Delete_Dates
    Inherits System.Windows.Forms.Form

    'Form overrides dispose method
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Delete_Dates))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Remove = New System.Windows.Forms.Button()
        Me.Project = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.start = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.finish = New System.Windows.Forms.ListBox()
        Me.Options2 = New System.Windows.Forms.RadioButton()
        Me.Options1 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(415, 333)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 5
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(183, 333)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 7
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'btn_Remove
        '
        Me.btn_Remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Remove.Image = CType(resources.GetObject("btn_Remove.Image"), System.Drawing.Image)
        Me.btn_Remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Remove.Location = New System.Drawing.Point(299, 333)
        Me.btn_Remove.Name = "btn_Remove"
        Me.btn_Remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_Remove.TabIndex = 6
        Me.btn_Remove.Text = "Remove"
        Me.btn_Remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Remove.UseVisualStyleBackColor = True
        '
        'Project
        '
        Me.Project.CheckOnClick = True
        Me.Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project.FormattingEnabled = True
        Me.Project.Location = New System.Drawing.Point(13, 96)
        Me.Project.Name = "Project"
        Me.Project.Size = New System.Drawing.Size(280, 225)
        Me.Project.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 18)
        Me.Label3.TabIndex = 182
        Me.Label3.Text = "Event"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(296, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 16)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "From"
        '
        'start
        '
        Me.start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.start.FormattingEnabled = True
        Me.start.ItemHeight = 16
        Me.start.Location = New System.Drawing.Point(299, 96)
        Me.start.Name = "start"
        Me.start.Size = New System.Drawing.Size(110, 228)
        Me.start.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(412, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 186
        Me.Label1.Text = "To"
        '
        'finish
        '
        Me.finish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finish.FormattingEnabled = True
        Me.finish.ItemHeight = 16
        Me.finish.Location = New System.Drawing.Point(415, 96)
        Me.finish.Name = "finish"
        Me.finish.Size = New System.Drawing.Size(110, 228)
        Me.finish.TabIndex = 4
        '
        'Options2
        '
        Me.Options2.AutoSize = True
        Me.Options2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Options2.Location = New System.Drawing.Point(13, 37)
        Me.Options2.Name = "Options2"
        Me.Options2.Size = New System.Drawing.Size(267, 20)
        Me.Options2.TabIndex = 1
        Me.Options2.Text = "Remove Only the People from the Duties"
        Me.Options2.UseVisualStyleBackColor = True
        '
        'Options1
        '
        Me.Options1.AutoSize = True
        Me.Options1.Checked = True
        Me.Options1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Options1.Location = New System.Drawing.Point(13, 11)
        Me.Options1.Name = "Options1"
        Me.Options1.Size = New System.Drawing.Size(207, 20)
        Me.Options1.TabIndex = 0
        Me.Options1.TabStop = True
        Me.Options1.Text = "Remove All Dates from Roster"
        Me.Options1.UseVisualStyleBackColor = True
        '
        'Roster_Delete_Dates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 383)
        Me.Controls.Add(Me.Options2)
        Me.Controls.Add(Me.Options1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.finish)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.start)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Project)
        Me.Controls.Add(Me.btn_Remove)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Delete_Dates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "168"
        Me.Text = "Delete Dates"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Remove As System.Windows.Forms.Button
    Friend WithEvents Project As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents start As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents finish As System.Windows.Forms.ListBox
    Friend WithEvents Options2 As System.Windows.Forms.RadioButton
    Friend WithEvents Options1 As System.Windows.Forms.RadioButton
End Class
