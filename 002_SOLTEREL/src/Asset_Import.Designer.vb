<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Asset_Import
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Asset_Import))
        Me.People = New System.Windows.Forms.CheckedListBox()
        Me.btn_Load = New System.Windows.Forms.Button()
        Me.Import = New System.Windows.Forms.ListBox()
        Me.Btn_close = New System.Windows.Forms.Button()
        Me.btn_link = New System.Windows.Forms.Button()
        Me.btn_unlink = New System.Windows.Forms.Button()
        Me.Available = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Btn_choose = New System.Windows.Forms.Button()
        Me.Btn_begin = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'People
        '
        Me.People.CheckOnClick = True
        Me.People.Enabled = False
        Me.People.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.People.FormattingEnabled = True
        Me.People.HorizontalScrollbar = True
        Me.People.Location = New System.Drawing.Point(11, 267)
        Me.People.Name = "People"
        Me.People.Size = New System.Drawing.Size(740, 208)
        Me.People.TabIndex = 4
        '
        'btn_Load
        '
        Me.btn_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Load.Image = CType(resources.GetObject("btn_Load.Image"), System.Drawing.Image)
        Me.btn_Load.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Load.Location = New System.Drawing.Point(163, 482)
        Me.btn_Load.Name = "btn_Load"
        Me.btn_Load.Size = New System.Drawing.Size(143, 43)
        Me.btn_Load.TabIndex = 5
        Me.btn_Load.Text = "Load Import File"
        Me.btn_Load.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Load.UseVisualStyleBackColor = True
        '
        'Import
        '
        Me.Import.Enabled = False
        Me.Import.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Import.FormattingEnabled = True
        Me.Import.ItemHeight = 16
        Me.Import.Location = New System.Drawing.Point(354, 31)
        Me.Import.Name = "Import"
        Me.Import.Size = New System.Drawing.Size(397, 212)
        Me.Import.TabIndex = 3
        '
        'Btn_close
        '
        Me.Btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_close.Image = CType(resources.GetObject("Btn_close.Image"), System.Drawing.Image)
        Me.Btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_close.Location = New System.Drawing.Point(610, 481)
        Me.Btn_close.Name = "Btn_close"
        Me.Btn_close.Size = New System.Drawing.Size(143, 43)
        Me.Btn_close.TabIndex = 8
        Me.Btn_close.Text = "&Close"
        Me.Btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_close.UseVisualStyleBackColor = True
        '
        'btn_link
        '
        Me.btn_link.Enabled = False
        Me.btn_link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_link.Image = CType(resources.GetObject("btn_link.Image"), System.Drawing.Image)
        Me.btn_link.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_link.Location = New System.Drawing.Point(235, 31)
        Me.btn_link.Name = "btn_link"
        Me.btn_link.Size = New System.Drawing.Size(100, 43)
        Me.btn_link.TabIndex = 1
        Me.btn_link.Text = "Link"
        Me.btn_link.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_link.UseVisualStyleBackColor = True
        '
        'btn_unlink
        '
        Me.btn_unlink.Enabled = False
        Me.btn_unlink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_unlink.Image = CType(resources.GetObject("btn_unlink.Image"), System.Drawing.Image)
        Me.btn_unlink.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_unlink.Location = New System.Drawing.Point(235, 80)
        Me.btn_unlink.Name = "btn_unlink"
        Me.btn_unlink.Size = New System.Drawing.Size(100, 43)
        Me.btn_unlink.TabIndex = 2
        Me.btn_unlink.Text = "UnLink"
        Me.btn_unlink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_unlink.UseVisualStyleBackColor = True
        '
        'Available
        '
        Me.Available.Enabled = False
        Me.Available.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available.FormattingEnabled = True
        Me.Available.ItemHeight = 16
        Me.Available.Location = New System.Drawing.Point(11, 31)
        Me.Available.Name = "Available"
        Me.Available.Size = New System.Drawing.Size(201, 212)
        Me.Available.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 16)
        Me.Label1.TabIndex = 161
        Me.Label1.Text = "Available fields to Link"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(351, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(211, 16)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "First line of import file to setup links"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 248)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(213, 16)
        Me.Label3.TabIndex = 163
        Me.Label3.Text = "Available Asset Items for importing"
        '
        'Btn_choose
        '
        Me.Btn_choose.Enabled = False
        Me.Btn_choose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_choose.Image = CType(resources.GetObject("Btn_choose.Image"), System.Drawing.Image)
        Me.Btn_choose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_choose.Location = New System.Drawing.Point(312, 482)
        Me.Btn_choose.Name = "Btn_choose"
        Me.Btn_choose.Size = New System.Drawing.Size(143, 43)
        Me.Btn_choose.TabIndex = 6
        Me.Btn_choose.Text = "Select All"
        Me.Btn_choose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_choose.UseVisualStyleBackColor = True
        '
        'Btn_begin
        '
        Me.Btn_begin.Enabled = False
        Me.Btn_begin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_begin.Image = CType(resources.GetObject("Btn_begin.Image"), System.Drawing.Image)
        Me.Btn_begin.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_begin.Location = New System.Drawing.Point(461, 482)
        Me.Btn_begin.Name = "Btn_begin"
        Me.Btn_begin.Size = New System.Drawing.Size(143, 43)
        Me.Btn_begin.TabIndex = 7
        Me.Btn_begin.Text = "Import Now"
        Me.Btn_begin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_begin.UseVisualStyleBackColor = True
        '
        'Asset_Import
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.Btn_begin)
        Me.Controls.Add(Me.Btn_choose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Available)
        Me.Controls.Add(Me.btn_unlink)
        Me.Controls.Add(Me.btn_link)
        Me.Controls.Add(Me.Btn_close)
        Me.Controls.Add(Me.Import)
        Me.Controls.Add(Me.btn_Load)
        Me.Controls.Add(Me.People)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Asset_Import"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Asset Import"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents People As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_Load As System.Windows.Forms.Button
    Friend WithEvents Import As System.Windows.Forms.ListBox
    Friend WithEvents Btn_close As System.Windows.Forms.Button
    Friend WithEvents btn_link As System.Windows.Forms.Button
    Friend WithEvents btn_unlink As System.Windows.Forms.Button
    Friend WithEvents Available As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Btn_choose As System.Windows.Forms.Button
    Friend WithEvents Btn_begin As System.Windows.Forms.Button
End Class
