<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Email_History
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Email_History))
        Me.Email_list = New System.Windows.Forms.ListBox()
        Me.btn_log = New System.Windows.Forms.Button()
        Me.Btn_print = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.subject = New System.Windows.Forms.TextBox()
        Me.Email_Text = New TXTextControl.TextControl()
        Me.SuspendLayout()
        '
        'Email_list
        '
        Me.Email_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_list.ColumnWidth = 156
        Me.Email_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email_list.FormattingEnabled = True
        Me.Email_list.ItemHeight = 16
        Me.Email_list.Location = New System.Drawing.Point(128, 12)
        Me.Email_list.MultiColumn = True
        Me.Email_list.Name = "Email_list"
        Me.Email_list.Size = New System.Drawing.Size(797, 196)
        Me.Email_list.TabIndex = 4
        '
        'btn_log
        '
        Me.btn_log.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_log.Image = CType(resources.GetObject("btn_log.Image"), System.Drawing.Image)
        Me.btn_log.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_log.Location = New System.Drawing.Point(12, 61)
        Me.btn_log.Name = "btn_log"
        Me.btn_log.Size = New System.Drawing.Size(110, 43)
        Me.btn_log.TabIndex = 1
        Me.btn_log.Text = "Log"
        Me.btn_log.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_log.UseVisualStyleBackColor = True
        '
        'Btn_print
        '
        Me.Btn_print.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_print.Image = CType(resources.GetObject("Btn_print.Image"), System.Drawing.Image)
        Me.Btn_print.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_print.Location = New System.Drawing.Point(12, 110)
        Me.Btn_print.Name = "Btn_print"
        Me.Btn_print.Size = New System.Drawing.Size(110, 43)
        Me.Btn_print.TabIndex = 2
        Me.Btn_print.Text = "P&rint"
        Me.Btn_print.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_print.UseVisualStyleBackColor = True
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(12, 159)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 3
        Me.Btn_Delete.Text = "&Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(12, 12)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(663, 225)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(262, 16)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "The last 200 emails sent are recorded here"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 225)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 16)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Subject"
        '
        'subject
        '
        Me.subject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.subject.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.subject.Location = New System.Drawing.Point(128, 219)
        Me.subject.Name = "subject"
        Me.subject.ReadOnly = True
        Me.subject.Size = New System.Drawing.Size(529, 26)
        Me.subject.TabIndex = 5
        '
        'Email_Text
        '
        Me.Email_Text.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email_Text.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Email_Text.Location = New System.Drawing.Point(12, 251)
        Me.Email_Text.Name = "Email_Text"
        Me.Email_Text.Size = New System.Drawing.Size(913, 401)
        Me.Email_Text.TabIndex = 6
        Me.Email_Text.ViewMode = TXTextControl.ViewMode.PageView
        '
        'Email_History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(937, 664)
        Me.Controls.Add(Me.Email_Text)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.subject)
        Me.Controls.Add(Me.btn_log)
        Me.Controls.Add(Me.Btn_print)
        Me.Controls.Add(Me.Email_list)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Close)
        Me.MinimizeBox = False
        Me.Name = "Email_History"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS History"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Email_list As System.Windows.Forms.ListBox
    Friend WithEvents Btn_print As System.Windows.Forms.Button
    Friend WithEvents btn_log As System.Windows.Forms.Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents subject As TextBox
    Friend WithEvents Email_Text As TXTextControl.TextControl
End Class
