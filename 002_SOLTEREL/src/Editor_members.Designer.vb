<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_Members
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_Members))
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Members_list = New System.Windows.Forms.ListBox()
        Me.Group_Total = New System.Windows.Forms.Label()
        Me.address2 = New System.Windows.Forms.TextBox()
        Me.btn_group_edit = New System.Windows.Forms.Button()
        Me.Group_List = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.Image = CType(resources.GetObject("btn_close.Image"), System.Drawing.Image)
        Me.btn_close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_close.Location = New System.Drawing.Point(255, 574)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(110, 43)
        Me.btn_close.TabIndex = 0
        Me.btn_close.Text = "&Close"
        Me.btn_close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Members_list
        '
        Me.Members_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Members_list.FormattingEnabled = True
        Me.Members_list.ItemHeight = 16
        Me.Members_list.Location = New System.Drawing.Point(12, 27)
        Me.Members_list.Name = "Members_list"
        Me.Members_list.Size = New System.Drawing.Size(353, 420)
        Me.Members_list.TabIndex = 1
        '
        'Group_Total
        '
        Me.Group_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Total.ForeColor = System.Drawing.Color.Navy
        Me.Group_Total.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Group_Total.Location = New System.Drawing.Point(274, 8)
        Me.Group_Total.Name = "Group_Total"
        Me.Group_Total.Size = New System.Drawing.Size(91, 16)
        Me.Group_Total.TabIndex = 32
        Me.Group_Total.Text = "Total = 0"
        Me.Group_Total.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'address2
        '
        Me.address2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.address2.Location = New System.Drawing.Point(12, 453)
        Me.address2.Multiline = True
        Me.address2.Name = "address2"
        Me.address2.ReadOnly = True
        Me.address2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.address2.Size = New System.Drawing.Size(353, 115)
        Me.address2.TabIndex = 2
        '
        'btn_group_edit
        '
        Me.btn_group_edit.Enabled = False
        Me.btn_group_edit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_group_edit.Image = CType(resources.GetObject("btn_group_edit.Image"), System.Drawing.Image)
        Me.btn_group_edit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_group_edit.Location = New System.Drawing.Point(338, 676)
        Me.btn_group_edit.Name = "btn_group_edit"
        Me.btn_group_edit.Size = New System.Drawing.Size(110, 43)
        Me.btn_group_edit.TabIndex = 37
        Me.btn_group_edit.Text = "Edit"
        Me.btn_group_edit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_group_edit.UseVisualStyleBackColor = True
        '
        'Group_List
        '
        Me.Group_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_List.FormattingEnabled = True
        Me.Group_List.ItemHeight = 16
        Me.Group_List.Location = New System.Drawing.Point(426, 393)
        Me.Group_List.Name = "Group_List"
        Me.Group_List.Size = New System.Drawing.Size(256, 132)
        Me.Group_List.TabIndex = 38
        '
        'Editor_Members
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 623)
        Me.Controls.Add(Me.Group_List)
        Me.Controls.Add(Me.btn_group_edit)
        Me.Controls.Add(Me.address2)
        Me.Controls.Add(Me.Group_Total)
        Me.Controls.Add(Me.Members_list)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_Members"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Members"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents Members_list As System.Windows.Forms.ListBox
    Friend WithEvents Group_Total As System.Windows.Forms.Label
    Friend WithEvents address2 As System.Windows.Forms.TextBox
    Friend WithEvents btn_group_edit As System.Windows.Forms.Button
    Friend WithEvents Group_List As System.Windows.Forms.ListBox
End Class
