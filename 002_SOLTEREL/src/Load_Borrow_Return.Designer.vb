<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Load_Borrow_Return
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Load_Borrow_Return))
        Me.Load_All = New System.Windows.Forms.RadioButton()
        Me.Load_loan = New System.Windows.Forms.RadioButton()
        Me.load_OverDue = New System.Windows.Forms.RadioButton()
        Me.Load_Reserved = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Assets = New System.Windows.Forms.CheckedListBox()
        Me.Btn_Load = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_filters = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Load_All
        '
        Me.Load_All.AutoSize = True
        Me.Load_All.Checked = True
        Me.Load_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_All.Location = New System.Drawing.Point(47, 53)
        Me.Load_All.Name = "Load_All"
        Me.Load_All.Size = New System.Drawing.Size(122, 20)
        Me.Load_All.TabIndex = 1
        Me.Load_All.TabStop = True
        Me.Load_All.Text = "Load All People"
        Me.Load_All.UseVisualStyleBackColor = True
        '
        'Load_loan
        '
        Me.Load_loan.AutoSize = True
        Me.Load_loan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_loan.Location = New System.Drawing.Point(47, 89)
        Me.Load_loan.Name = "Load_loan"
        Me.Load_loan.Size = New System.Drawing.Size(242, 20)
        Me.Load_loan.TabIndex = 2
        Me.Load_loan.Text = "Load All People with Assets on Loan"
        Me.Load_loan.UseVisualStyleBackColor = True
        '
        'load_OverDue
        '
        Me.load_OverDue.AutoSize = True
        Me.load_OverDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.load_OverDue.Location = New System.Drawing.Point(47, 126)
        Me.load_OverDue.Name = "load_OverDue"
        Me.load_OverDue.Size = New System.Drawing.Size(246, 20)
        Me.load_OverDue.TabIndex = 3
        Me.load_OverDue.Text = "Load All People with Assets Overdue"
        Me.load_OverDue.UseVisualStyleBackColor = True
        '
        'Load_Reserved
        '
        Me.Load_Reserved.AutoSize = True
        Me.Load_Reserved.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Load_Reserved.Location = New System.Drawing.Point(47, 164)
        Me.Load_Reserved.Name = "Load_Reserved"
        Me.Load_Reserved.Size = New System.Drawing.Size(254, 20)
        Me.Load_Reserved.TabIndex = 4
        Me.Load_Reserved.Text = "Load All People with Assets Reserved"
        Me.Load_Reserved.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(21, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 16)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = "People To Load..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(354, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 92
        Me.Label2.Text = "Assets To Load..."
        '
        'Assets
        '
        Me.Assets.CheckOnClick = True
        Me.Assets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Assets.FormattingEnabled = True
        Me.Assets.Location = New System.Drawing.Point(375, 53)
        Me.Assets.Name = "Assets"
        Me.Assets.Size = New System.Drawing.Size(208, 140)
        Me.Assets.TabIndex = 5
        '
        'Btn_Load
        '
        Me.Btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Load.Image = CType(resources.GetObject("Btn_Load.Image"), System.Drawing.Image)
        Me.Btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Load.Location = New System.Drawing.Point(473, 214)
        Me.Btn_Load.Name = "Btn_Load"
        Me.Btn_Load.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Load.TabIndex = 0
        Me.Btn_Load.Text = "&Load"
        Me.Btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Load.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(241, 214)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 7
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_filters
        '
        Me.Btn_filters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_filters.Image = CType(resources.GetObject("Btn_filters.Image"), System.Drawing.Image)
        Me.Btn_filters.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_filters.Location = New System.Drawing.Point(357, 214)
        Me.Btn_filters.Name = "Btn_filters"
        Me.Btn_filters.Size = New System.Drawing.Size(110, 43)
        Me.Btn_filters.TabIndex = 6
        Me.Btn_filters.Text = "Asset &Filters"
        Me.Btn_filters.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_filters.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(125, 214)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 8
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Load_Borrow_Return
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Assets)
        Me.Controls.Add(Me.Btn_Load)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_filters)
        Me.Controls.Add(Me.Load_Reserved)
        Me.Controls.Add(Me.load_OverDue)
        Me.Controls.Add(Me.Load_loan)
        Me.Controls.Add(Me.Load_All)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Load_Borrow_Return"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "129"
        Me.Text = "Load Options"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Load_All As System.Windows.Forms.RadioButton
    Friend WithEvents Load_loan As System.Windows.Forms.RadioButton
    Friend WithEvents load_OverDue As System.Windows.Forms.RadioButton
    Friend WithEvents Load_Reserved As System.Windows.Forms.RadioButton
    Friend WithEvents Btn_filters As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_Load As System.Windows.Forms.Button
    Friend WithEvents Assets As System.Windows.Forms.CheckedListBox
    Friend WithEvents Btn_help As System.Windows.Forms.Button
End Class
