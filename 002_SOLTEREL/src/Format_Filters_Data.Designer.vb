<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Format_Filters_Data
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Format_Filters_Data))
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_close = New System.Windows.Forms.Button()
        Me.withdata = New System.Windows.Forms.CheckedListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.withoutdata = New System.Windows.Forms.CheckedListBox()
        Me.btn_clear = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(393, 460)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 3
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_close
        '
        Me.Btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_close.Image = CType(resources.GetObject("Btn_close.Image"), System.Drawing.Image)
        Me.Btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_close.Location = New System.Drawing.Point(509, 460)
        Me.Btn_close.Name = "Btn_close"
        Me.Btn_close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_close.TabIndex = 2
        Me.Btn_close.Text = "&Close"
        Me.Btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_close.UseVisualStyleBackColor = True
        '
        'withdata
        '
        Me.withdata.CheckOnClick = True
        Me.withdata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.withdata.FormattingEnabled = True
        Me.withdata.Location = New System.Drawing.Point(23, 55)
        Me.withdata.Name = "withdata"
        Me.withdata.Size = New System.Drawing.Size(276, 395)
        Me.withdata.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(267, 40)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Find all people with information in the following fields"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(340, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(267, 40)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Find all people with No information in the following fields"
        '
        'withoutdata
        '
        Me.withoutdata.CheckOnClick = True
        Me.withoutdata.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.withoutdata.FormattingEnabled = True
        Me.withoutdata.Location = New System.Drawing.Point(343, 55)
        Me.withoutdata.Name = "withoutdata"
        Me.withoutdata.Size = New System.Drawing.Size(276, 395)
        Me.withoutdata.TabIndex = 1
        '
        'btn_clear
        '
        Me.btn_clear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_clear.Image = CType(resources.GetObject("btn_clear.Image"), System.Drawing.Image)
        Me.btn_clear.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_clear.Location = New System.Drawing.Point(277, 460)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(110, 43)
        Me.btn_clear.TabIndex = 4
        Me.btn_clear.Text = "Reset"
        Me.btn_clear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_clear.UseVisualStyleBackColor = True
        '
        'Format_Filters_Data
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 510)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.withoutdata)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.withdata)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Format_Filters_Data"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "70"
        Me.Text = "Data Filters..."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Btn_close As System.Windows.Forms.Button
    Friend WithEvents withdata As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents withoutdata As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn_clear As System.Windows.Forms.Button
End Class
