<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Visitation_Load_Setup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Visitation_Load_Setup))
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.family_load = New System.Windows.Forms.RadioButton()
        Me.load_indiviudal = New System.Windows.Forms.RadioButton()
        Me.check_Target = New System.Windows.Forms.CheckBox()
        Me.Load_without_visit_requests = New System.Windows.Forms.RadioButton()
        Me.load_all = New System.Windows.Forms.RadioButton()
        Me.load_visit_request = New System.Windows.Forms.RadioButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(250, 202)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 42)
        Me.Btn_Cancel.TabIndex = 8
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(366, 202)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 42)
        Me.Btn_ok.TabIndex = 7
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.family_load)
        Me.Panel1.Controls.Add(Me.load_indiviudal)
        Me.Panel1.Location = New System.Drawing.Point(21, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(372, 44)
        Me.Panel1.TabIndex = 245
        '
        'family_load
        '
        Me.family_load.AutoSize = True
        Me.family_load.Checked = True
        Me.family_load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.family_load.Location = New System.Drawing.Point(10, 13)
        Me.family_load.Name = "family_load"
        Me.family_load.Size = New System.Drawing.Size(100, 20)
        Me.family_load.TabIndex = 5
        Me.family_load.TabStop = True
        Me.family_load.Text = "Load Family"
        Me.family_load.UseVisualStyleBackColor = True
        '
        'load_indiviudal
        '
        Me.load_indiviudal.AutoSize = True
        Me.load_indiviudal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_indiviudal.Location = New System.Drawing.Point(125, 13)
        Me.load_indiviudal.Name = "load_indiviudal"
        Me.load_indiviudal.Size = New System.Drawing.Size(117, 20)
        Me.load_indiviudal.TabIndex = 6
        Me.load_indiviudal.Text = "Load Individual"
        Me.load_indiviudal.UseVisualStyleBackColor = True
        '
        'check_Target
        '
        Me.check_Target.AutoSize = True
        Me.check_Target.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_Target.Location = New System.Drawing.Point(31, 102)
        Me.check_Target.Name = "check_Target"
        Me.check_Target.Size = New System.Drawing.Size(369, 20)
        Me.check_Target.TabIndex = 3
        Me.check_Target.Text = "Filter families under Target for Completed visits in the year"
        Me.check_Target.UseVisualStyleBackColor = True
        '
        'Load_without_visit_requests
        '
        Me.Load_without_visit_requests.AutoSize = True
        Me.Load_without_visit_requests.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_without_visit_requests.Location = New System.Drawing.Point(31, 74)
        Me.Load_without_visit_requests.Name = "Load_without_visit_requests"
        Me.Load_without_visit_requests.Size = New System.Drawing.Size(288, 20)
        Me.Load_without_visit_requests.TabIndex = 2
        Me.Load_without_visit_requests.Text = "Load in all those without a Visitation Request"
        Me.Load_without_visit_requests.UseVisualStyleBackColor = True
        '
        'load_all
        '
        Me.load_all.AutoSize = True
        Me.load_all.Checked = True
        Me.load_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_all.Location = New System.Drawing.Point(31, 22)
        Me.load_all.Name = "load_all"
        Me.load_all.Size = New System.Drawing.Size(135, 20)
        Me.load_all.TabIndex = 0
        Me.load_all.TabStop = True
        Me.load_all.Text = "Load in All People"
        Me.load_all.UseVisualStyleBackColor = True
        '
        'load_visit_request
        '
        Me.load_visit_request.AutoSize = True
        Me.load_visit_request.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_visit_request.Location = New System.Drawing.Point(31, 48)
        Me.load_visit_request.Name = "load_visit_request"
        Me.load_visit_request.Size = New System.Drawing.Size(270, 20)
        Me.load_visit_request.TabIndex = 1
        Me.load_visit_request.Text = "Load in all those with a Visitation Request"
        Me.load_visit_request.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(419, 100)
        Me.TextBox1.MaxLength = 4
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(44, 22)
        Me.TextBox1.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(31, 129)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(445, 2)
        Me.GroupBox1.TabIndex = 246
        Me.GroupBox1.TabStop = False
        '
        'Visitation_Load_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(488, 250)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.check_Target)
        Me.Controls.Add(Me.Load_without_visit_requests)
        Me.Controls.Add(Me.load_all)
        Me.Controls.Add(Me.load_visit_request)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Visitation_Load_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visitation Load Options"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents family_load As System.Windows.Forms.RadioButton
    Friend WithEvents load_indiviudal As System.Windows.Forms.RadioButton
    Friend WithEvents check_Target As CheckBox
    Friend WithEvents Load_without_visit_requests As RadioButton
    Friend WithEvents load_all As RadioButton
    Friend WithEvents load_visit_request As RadioButton
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents GroupBox1 As GroupBox
End Class
