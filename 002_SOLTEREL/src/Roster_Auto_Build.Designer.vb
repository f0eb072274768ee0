<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Roster_Auto_Build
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Roster_Auto_Build))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Project_output = New System.Windows.Forms.CheckedListBox()
        Me.Order = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.btn_Options = New System.Windows.Forms.Button()
        Me.btn_Build = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.finish = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.start = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_untag = New System.Windows.Forms.Button()
        Me.Btn_Tag = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.clean_spots_first = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.build_individual = New System.Windows.Forms.RadioButton()
        Me.build_Teams = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 18)
        Me.Label3.TabIndex = 187
        Me.Label3.Text = "Event"
        '
        'Project_output
        '
        Me.Project_output.CheckOnClick = True
        Me.Project_output.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Project_output.FormattingEnabled = True
        Me.Project_output.Location = New System.Drawing.Point(11, 33)
        Me.Project_output.Name = "Project_output"
        Me.Project_output.Size = New System.Drawing.Size(211, 310)
        Me.Project_output.TabIndex = 0
        '
        'Order
        '
        Me.Order.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Order.FormattingEnabled = True
        Me.Order.Location = New System.Drawing.Point(3, 26)
        Me.Order.Name = "Order"
        Me.Order.Size = New System.Drawing.Size(396, 310)
        Me.Order.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 18)
        Me.Label1.TabIndex = 189
        Me.Label1.Text = "Duty && Order to Build"
        '
        'btn_down
        '
        Me.btn_down.Enabled = False
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(405, 75)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 3
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Enabled = False
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(405, 26)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 2
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'btn_Options
        '
        Me.btn_Options.Enabled = False
        Me.btn_Options.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Options.Image = CType(resources.GetObject("btn_Options.Image"), System.Drawing.Image)
        Me.btn_Options.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Options.Location = New System.Drawing.Point(632, 361)
        Me.btn_Options.Name = "btn_Options"
        Me.btn_Options.Size = New System.Drawing.Size(110, 43)
        Me.btn_Options.TabIndex = 10
        Me.btn_Options.Text = "Options"
        Me.btn_Options.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Options.UseVisualStyleBackColor = True
        '
        'btn_Build
        '
        Me.btn_Build.Enabled = False
        Me.btn_Build.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Build.Image = CType(resources.GetObject("btn_Build.Image"), System.Drawing.Image)
        Me.btn_Build.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Build.Location = New System.Drawing.Point(748, 361)
        Me.btn_Build.Name = "btn_Build"
        Me.btn_Build.Size = New System.Drawing.Size(110, 43)
        Me.btn_Build.TabIndex = 9
        Me.btn_Build.Text = "Build"
        Me.btn_Build.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Build.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(864, 361)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 8
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(516, 361)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 11
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(115, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 340
        Me.Label2.Text = "To"
        '
        'finish
        '
        Me.finish.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.finish.FormattingEnabled = True
        Me.finish.ItemHeight = 16
        Me.finish.Location = New System.Drawing.Point(118, 25)
        Me.finish.Name = "finish"
        Me.finish.Size = New System.Drawing.Size(110, 308)
        Me.finish.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 338
        Me.Label4.Text = "From"
        '
        'start
        '
        Me.start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.start.FormattingEnabled = True
        Me.start.ItemHeight = 16
        Me.start.Location = New System.Drawing.Point(2, 25)
        Me.start.Name = "start"
        Me.start.Size = New System.Drawing.Size(110, 308)
        Me.start.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn_untag)
        Me.Panel1.Controls.Add(Me.Btn_Tag)
        Me.Panel1.Controls.Add(Me.btn_up)
        Me.Panel1.Controls.Add(Me.btn_down)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Order)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(227, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(516, 340)
        Me.Panel1.TabIndex = 341
        '
        'btn_untag
        '
        Me.btn_untag.Enabled = False
        Me.btn_untag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_untag.Image = CType(resources.GetObject("btn_untag.Image"), System.Drawing.Image)
        Me.btn_untag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_untag.Location = New System.Drawing.Point(375, 1)
        Me.btn_untag.Name = "btn_untag"
        Me.btn_untag.Size = New System.Drawing.Size(24, 24)
        Me.btn_untag.TabIndex = 5
        Me.btn_untag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_untag.UseVisualStyleBackColor = True
        '
        'Btn_Tag
        '
        Me.Btn_Tag.Enabled = False
        Me.Btn_Tag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Tag.Image = CType(resources.GetObject("Btn_Tag.Image"), System.Drawing.Image)
        Me.Btn_Tag.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Tag.Location = New System.Drawing.Point(352, 1)
        Me.Btn_Tag.Name = "Btn_Tag"
        Me.Btn_Tag.Size = New System.Drawing.Size(24, 24)
        Me.Btn_Tag.TabIndex = 4
        Me.Btn_Tag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Tag.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.finish)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.start)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(746, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(238, 338)
        Me.Panel2.TabIndex = 342
        '
        'clean_spots_first
        '
        Me.clean_spots_first.AutoSize = True
        Me.clean_spots_first.Checked = True
        Me.clean_spots_first.Enabled = False
        Me.clean_spots_first.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clean_spots_first.Location = New System.Drawing.Point(12, 358)
        Me.clean_spots_first.Name = "clean_spots_first"
        Me.clean_spots_first.Size = New System.Drawing.Size(176, 20)
        Me.clean_spots_first.TabIndex = 12
        Me.clean_spots_first.TabStop = True
        Me.clean_spots_first.Text = "Build Roster from Scratch"
        Me.clean_spots_first.UseVisualStyleBackColor = True
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Enabled = False
        Me.Option2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.Location = New System.Drawing.Point(12, 384)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(155, 20)
        Me.Option2.TabIndex = 13
        Me.Option2.Text = "Fill Empty Duties Only"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'build_individual
        '
        Me.build_individual.AutoSize = True
        Me.build_individual.Checked = True
        Me.build_individual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.build_individual.Location = New System.Drawing.Point(6, 5)
        Me.build_individual.Name = "build_individual"
        Me.build_individual.Size = New System.Drawing.Size(145, 20)
        Me.build_individual.TabIndex = 14
        Me.build_individual.TabStop = True
        Me.build_individual.Text = "Fill using Individuals"
        Me.build_individual.UseVisualStyleBackColor = True
        '
        'build_Teams
        '
        Me.build_Teams.AutoSize = True
        Me.build_Teams.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.build_Teams.Location = New System.Drawing.Point(6, 31)
        Me.build_Teams.Name = "build_Teams"
        Me.build_Teams.Size = New System.Drawing.Size(124, 20)
        Me.build_Teams.TabIndex = 15
        Me.build_Teams.Text = "Fill using Teams"
        Me.build_Teams.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.build_Teams)
        Me.Panel3.Controls.Add(Me.build_individual)
        Me.Panel3.Enabled = False
        Me.Panel3.Location = New System.Drawing.Point(226, 353)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(188, 59)
        Me.Panel3.TabIndex = 347
        '
        'Roster_Auto_Build
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(982, 418)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.clean_spots_first)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn_Options)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Project_output)
        Me.Controls.Add(Me.btn_Build)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Roster_Auto_Build"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "170"
        Me.Text = "Roster Auto Build"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Build As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents btn_Help As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Project_output As CheckedListBox
    Friend WithEvents Order As CheckedListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_Options As Button
    Friend WithEvents btn_down As Button
    Friend WithEvents btn_up As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents finish As ListBox
    Friend WithEvents Label4 As Label
    Friend WithEvents start As ListBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents clean_spots_first As RadioButton
    Friend WithEvents Option2 As RadioButton
    Friend WithEvents build_individual As RadioButton
    Friend WithEvents build_Teams As RadioButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btn_untag As Button
    Friend WithEvents Btn_Tag As Button
End Class
