Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_flight_Labels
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_flight_Labels))
        Me.Btn_Cancel = New System.Windows.Forms.Button()
        Me.Btn_ok = New System.Windows.Forms.Button()
        Me.Label_position = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.label = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.label_to_run = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.States_Line = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(155, 203)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 3
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(271, 203)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 0
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'Label_position
        '
        Me.Label_position.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_position.Location = New System.Drawing.Point(326, 77)
        Me.Label_position.MaxLength = 3
        Me.Label_position.Name = "Label_position"
        Me.Label_position.Size = New System.Drawing.Size(55, 22)
        Me.Label_position.TabIndex = 1
        Me.Label_position.Text = "1"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(31, 158)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(337, 42)
        Me.Label15.TabIndex = 104
        Me.Label15.Text = "On multi column sheets the labels are created down the first column before starti" &
    "ng at the top of the next column."
        '
        'label
        '
        Me.label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label.Location = New System.Drawing.Point(31, 113)
        Me.label.Name = "label"
        Me.label.Size = New System.Drawing.Size(350, 45)
        Me.label.TabIndex = 103
        Me.label.Text = "To assist using label sheets that have been partially used you can start the labe" &
    "l report from any label position."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(66, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(254, 16)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "Start the report from label position number"
        '
        'label_to_run
        '
        Me.label_to_run.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.label_to_run.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_to_run.FormattingEnabled = True
        Me.label_to_run.Location = New System.Drawing.Point(34, 38)
        Me.label_to_run.Name = "label_to_run"
        Me.label_to_run.Size = New System.Drawing.Size(347, 24)
        Me.label_to_run.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(31, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(350, 17)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Label to Run..."
        '
        'States_Line
        '
        Me.States_Line.AutoSize = True
        Me.States_Line.Checked = True
        Me.States_Line.CheckState = System.Windows.Forms.CheckState.Checked
        Me.States_Line.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Line.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.States_Line.Location = New System.Drawing.Point(166, 6)
        Me.States_Line.Name = "States_Line"
        Me.States_Line.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.States_Line.Size = New System.Drawing.Size(215, 20)
        Me.States_Line.TabIndex = 4
        Me.States_Line.Text = "Place 'State' field on its own line"
        Me.States_Line.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.States_Line.UseVisualStyleBackColor = True
        Me.States_Line.Visible = False
        '
        'Pre_flight_Labels
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(413, 254)
        Me.ControlBox = False
        Me.Controls.Add(Me.States_Line)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.label_to_run)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_position)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.label)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_flight_Labels"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Labels Position"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Cancel As Button
    Friend WithEvents Btn_ok As Button
    Friend WithEvents Label_position As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents label As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents label_to_run As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents States_Line As CheckBox
End Class
