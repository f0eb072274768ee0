<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report_Objects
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report_Objects))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Data_Objects = New System.Windows.Forms.CheckedListBox()
        Me.Grouped_objects = New System.Windows.Forms.CheckedListBox()
        Me.Group_objects = New System.Windows.Forms.Label()
        Me.Page_objects = New System.Windows.Forms.CheckedListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Finance_objects = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(506, 456)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 4
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 16)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Available Data Objects"
        '
        'Data_Objects
        '
        Me.Data_Objects.CheckOnClick = True
        Me.Data_Objects.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data_Objects.FormattingEnabled = True
        Me.Data_Objects.Location = New System.Drawing.Point(12, 36)
        Me.Data_Objects.Name = "Data_Objects"
        Me.Data_Objects.Size = New System.Drawing.Size(299, 463)
        Me.Data_Objects.TabIndex = 0
        '
        'Grouped_objects
        '
        Me.Grouped_objects.CheckOnClick = True
        Me.Grouped_objects.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grouped_objects.FormattingEnabled = True
        Me.Grouped_objects.Location = New System.Drawing.Point(323, 164)
        Me.Grouped_objects.Name = "Grouped_objects"
        Me.Grouped_objects.Size = New System.Drawing.Size(299, 106)
        Me.Grouped_objects.TabIndex = 2
        '
        'Group_objects
        '
        Me.Group_objects.AutoSize = True
        Me.Group_objects.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_objects.Location = New System.Drawing.Point(320, 145)
        Me.Group_objects.Name = "Group_objects"
        Me.Group_objects.Size = New System.Drawing.Size(202, 16)
        Me.Group_objects.TabIndex = 55
        Me.Group_objects.Text = "Available Grouped Data Objects"
        '
        'Page_objects
        '
        Me.Page_objects.CheckOnClick = True
        Me.Page_objects.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Page_objects.FormattingEnabled = True
        Me.Page_objects.Location = New System.Drawing.Point(323, 36)
        Me.Page_objects.Name = "Page_objects"
        Me.Page_objects.Size = New System.Drawing.Size(299, 106)
        Me.Page_objects.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(323, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 16)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Available Page Objects"
        '
        'Finance_objects
        '
        Me.Finance_objects.CheckOnClick = True
        Me.Finance_objects.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Finance_objects.FormattingEnabled = True
        Me.Finance_objects.Location = New System.Drawing.Point(323, 292)
        Me.Finance_objects.Name = "Finance_objects"
        Me.Finance_objects.Size = New System.Drawing.Size(299, 72)
        Me.Finance_objects.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(320, 273)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 16)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Finance Area Objects"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(320, 373)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(310, 59)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "All finance objects for Custom Reports are only available for custom reports used in the Financial Records area" &
    " of Pastoral Care."
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(390, 456)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 5
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Report_Objects
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Finance_objects)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Page_objects)
        Me.Controls.Add(Me.Group_objects)
        Me.Controls.Add(Me.Grouped_objects)
        Me.Controls.Add(Me.Data_Objects)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Report_Objects"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "76"
        Me.Text = "Objects"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Data_Objects As System.Windows.Forms.CheckedListBox
    Friend WithEvents Grouped_objects As System.Windows.Forms.CheckedListBox
    Friend WithEvents Group_objects As System.Windows.Forms.Label
    Friend WithEvents Page_objects As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Finance_objects As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Btn_help As Button
End Class
