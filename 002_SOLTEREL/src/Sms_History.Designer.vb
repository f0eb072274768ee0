<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sms_History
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sms_History))
        Me.Sms_Text = New TXTextControl.TextControl()
        Me.Sms_list = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_log = New System.Windows.Forms.Button()
        Me.Btn_print = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Sms_Text
        '
        Me.Sms_Text.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sms_Text.BorderStyle = TXTextControl.BorderStyle.FixedSingle
        Me.Sms_Text.EditMode = TXTextControl.EditMode.ReadOnly
        Me.Sms_Text.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Sms_Text.Location = New System.Drawing.Point(12, 291)
        Me.Sms_Text.Name = "Sms_Text"
        Me.Sms_Text.Size = New System.Drawing.Size(913, 333)
        Me.Sms_Text.TabIndex = 5
        Me.Sms_Text.ViewMode = TXTextControl.ViewMode.PageView
        '
        'Sms_list
        '
        Me.Sms_list.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sms_list.ColumnWidth = 156
        Me.Sms_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sms_list.FormattingEnabled = True
        Me.Sms_list.ItemHeight = 16
        Me.Sms_list.Location = New System.Drawing.Point(128, 12)
        Me.Sms_list.MultiColumn = True
        Me.Sms_list.Name = "Sms_list"
        Me.Sms_list.Size = New System.Drawing.Size(797, 244)
        Me.Sms_list.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(586, 272)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(339, 16)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "The last 200 SMS messages created are recorded here"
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
        'Sms_History
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(937, 636)
        Me.Controls.Add(Me.btn_log)
        Me.Controls.Add(Me.Btn_print)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Sms_list)
        Me.Controls.Add(Me.Sms_Text)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Close)
        Me.MinimizeBox = False
        Me.Name = "Sms_History"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SMS History"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Sms_Text As TXTextControl.TextControl
    Friend WithEvents Sms_list As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn_print As System.Windows.Forms.Button
    Friend WithEvents btn_log As System.Windows.Forms.Button
End Class
