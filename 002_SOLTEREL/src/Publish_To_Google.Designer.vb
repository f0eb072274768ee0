<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Publish_To_Google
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Publish_To_Google))
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.Note_book = New TXTextControl.TextControl()
        Me.SuspendLayout()
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(11, 24)
        Me.ProgressBar.MarqueeAnimationSpeed = 50
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(536, 17)
        Me.ProgressBar.Step = 1
        Me.ProgressBar.TabIndex = 5
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Enabled = False
        Me.btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Image = CType(resources.GetObject("btn_Cancel.Image"), System.Drawing.Image)
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.Location = New System.Drawing.Point(554, 12)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.btn_Cancel.TabIndex = 6
        Me.btn_Cancel.Text = "C&ancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.UseVisualStyleBackColor = True
        '
        'Note_book
        '
        Me.Note_book.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Note_book.Location = New System.Drawing.Point(25, 71)
        Me.Note_book.Name = "Note_book"
        Me.Note_book.Size = New System.Drawing.Size(574, 294)
        Me.Note_book.TabIndex = 7
        Me.Note_book.ViewMode = TXTextControl.ViewMode.Draft
        '
        'Publish_To_Google
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 64)
        Me.ControlBox = False
        Me.Controls.Add(Me.Note_book)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.ProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Publish_To_Google"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Smartphone Contacts Publish Progress"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Note_book As TXTextControl.TextControl
End Class
