' Layout of Format_Plain_English: the files declare its controls but hold no InitializeComponent.
Partial Public Class Format_Plain_English
    ''' <summary>Makes the controls that this form's code uses and lays them out plainly: the strips at the
    ''' top and bottom, the other controls one after another in a scrolling panel (the files hold no
    ''' layout for this form).</summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SuspendLayout()
        Dim layout As New System.Windows.Forms.FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .Name = "Layout_Panel"}
        Me.btn_button = New System.Windows.Forms.Button()
        Me.TXText = New TXTextControl.TextControl()
        Me.Btn_Print = New System.Windows.Forms.Button()
        Me.Button_Bar = New TXTextControl.ButtonBar()
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Text = "btn button"
        layout.Controls.Add(Me.btn_button)
        Me.TXText.Name = "TXText"
        Me.TXText.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.TXText)
        Me.Btn_Print.Name = "Btn_Print"
        Me.Btn_Print.Text = "Btn Print"
        layout.Controls.Add(Me.Btn_Print)
        Me.Button_Bar.Name = "Button_Bar"
        Me.Button_Bar.Size = New System.Drawing.Size(320, 200)
        layout.Controls.Add(Me.Button_Bar)
        Me.Controls.Add(layout)
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "Format_Plain_English"
        Me.Text = "Format Plain English"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
