<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Move_Pickup_To_Church_DB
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Move_Pickup_To_Church_DB))
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Group_Filter = New System.Windows.Forms.ComboBox()
        Me.Available_members = New System.Windows.Forms.ListBox()
        Me.Transfer_New_File = New System.Windows.Forms.RadioButton()
        Me.transfer_existing = New System.Windows.Forms.RadioButton()
        Me.btn_Move_To_DB = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(513, 337)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 6
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(745, 337)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Group_Filter
        '
        Me.Group_Filter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Group_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Group_Filter.FormattingEnabled = True
        Me.Group_Filter.Location = New System.Drawing.Point(12, 15)
        Me.Group_Filter.Name = "Group_Filter"
        Me.Group_Filter.Size = New System.Drawing.Size(275, 24)
        Me.Group_Filter.TabIndex = 1
        '
        'Available_members
        '
        Me.Available_members.ColumnWidth = 160
        Me.Available_members.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Available_members.FormattingEnabled = True
        Me.Available_members.ItemHeight = 16
        Me.Available_members.Location = New System.Drawing.Point(12, 55)
        Me.Available_members.MultiColumn = True
        Me.Available_members.Name = "Available_members"
        Me.Available_members.Size = New System.Drawing.Size(843, 276)
        Me.Available_members.TabIndex = 4
        '
        'Transfer_New_File
        '
        Me.Transfer_New_File.AutoSize = True
        Me.Transfer_New_File.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Transfer_New_File.Location = New System.Drawing.Point(533, 19)
        Me.Transfer_New_File.Name = "Transfer_New_File"
        Me.Transfer_New_File.Size = New System.Drawing.Size(156, 20)
        Me.Transfer_New_File.TabIndex = 3
        Me.Transfer_New_File.Text = "Transfer to a New File"
        Me.Transfer_New_File.UseVisualStyleBackColor = True
        '
        'transfer_existing
        '
        Me.transfer_existing.AutoSize = True
        Me.transfer_existing.Checked = True
        Me.transfer_existing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.transfer_existing.Location = New System.Drawing.Point(339, 19)
        Me.transfer_existing.Name = "transfer_existing"
        Me.transfer_existing.Size = New System.Drawing.Size(182, 20)
        Me.transfer_existing.TabIndex = 2
        Me.transfer_existing.TabStop = True
        Me.transfer_existing.Text = "Transfer to an Existing File"
        Me.transfer_existing.UseVisualStyleBackColor = True
        '
        'btn_Move_To_DB
        '
        Me.btn_Move_To_DB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Move_To_DB.Image = CType(resources.GetObject("btn_Move_To_DB.Image"), System.Drawing.Image)
        Me.btn_Move_To_DB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Move_To_DB.Location = New System.Drawing.Point(629, 337)
        Me.btn_Move_To_DB.Name = "btn_Move_To_DB"
        Me.btn_Move_To_DB.Size = New System.Drawing.Size(110, 43)
        Me.btn_Move_To_DB.TabIndex = 5
        Me.btn_Move_To_DB.Text = "Move To" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Church &DB"
        Me.btn_Move_To_DB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Move_To_DB.UseVisualStyleBackColor = True
        '
        'Move_Pickup_To_Church_DB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(865, 385)
        Me.Controls.Add(Me.btn_Move_To_DB)
        Me.Controls.Add(Me.Group_Filter)
        Me.Controls.Add(Me.Available_members)
        Me.Controls.Add(Me.Transfer_New_File)
        Me.Controls.Add(Me.transfer_existing)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Move_Pickup_To_Church_DB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "370"
        Me.Text = "Move  Pickup Visitor To Church Database"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Group_Filter As System.Windows.Forms.ComboBox
    Friend WithEvents Available_members As System.Windows.Forms.ListBox
    Friend WithEvents Transfer_New_File As System.Windows.Forms.RadioButton
    Friend WithEvents transfer_existing As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Move_To_DB As System.Windows.Forms.Button
End Class
