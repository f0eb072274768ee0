<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard_Rostered_On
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dashboard_Rostered_On))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn_button = New System.Windows.Forms.Button()
        Me.attend = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn50 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn51 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn52 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Display_Field_A = New System.Windows.Forms.Label()
        CType(Me.attend, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_button
        '
        Me.btn_button.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_button.Image = CType(resources.GetObject("btn_button.Image"), System.Drawing.Image)
        Me.btn_button.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_button.Location = New System.Drawing.Point(427, 445)
        Me.btn_button.Name = "btn_button"
        Me.btn_button.Size = New System.Drawing.Size(110, 43)
        Me.btn_button.TabIndex = 2
        Me.btn_button.Text = "&Close"
        Me.btn_button.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_button.UseVisualStyleBackColor = True
        '
        'attend
        '
        Me.attend.AllowUserToAddRows = False
        Me.attend.AllowUserToDeleteRows = False
        Me.attend.AllowUserToResizeRows = False
        Me.attend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.attend.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.attend.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn50, Me.DataGridViewTextBoxColumn51, Me.DataGridViewTextBoxColumn52})
        Me.attend.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.attend.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.attend.Location = New System.Drawing.Point(12, 34)
        Me.attend.MultiSelect = False
        Me.attend.Name = "attend"
        Me.attend.RowHeadersVisible = False
        Me.attend.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.attend.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.attend.Size = New System.Drawing.Size(525, 404)
        Me.attend.TabIndex = 41
        '
        'DataGridViewTextBoxColumn50
        '
        Me.DataGridViewTextBoxColumn50.DataPropertyName = "backup_date"
        Me.DataGridViewTextBoxColumn50.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn50.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        '
        'DataGridViewTextBoxColumn51
        '
        Me.DataGridViewTextBoxColumn51.HeaderText = "Event"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.Width = 200
        '
        'DataGridViewTextBoxColumn52
        '
        DataGridViewCellStyle1.Format = "f"
        Me.DataGridViewTextBoxColumn52.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn52.HeaderText = "Duty"
        Me.DataGridViewTextBoxColumn52.MaxInputLength = 40
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.Width = 200
        '
        'Display_Field_A
        '
        Me.Display_Field_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Display_Field_A.ForeColor = System.Drawing.Color.Navy
        Me.Display_Field_A.Location = New System.Drawing.Point(12, 9)
        Me.Display_Field_A.Name = "Display_Field_A"
        Me.Display_Field_A.Size = New System.Drawing.Size(525, 20)
        Me.Display_Field_A.TabIndex = 413
        Me.Display_Field_A.Text = "1"
        Me.Display_Field_A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dashboard_Rostered_On
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 497)
        Me.Controls.Add(Me.Display_Field_A)
        Me.Controls.Add(Me.attend)
        Me.Controls.Add(Me.btn_button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dashboard_Rostered_On"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = ""
        Me.Text = "Rostered On"
        CType(Me.attend, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_button As Button
    Private WithEvents attend As DataGridView
    Friend WithEvents Display_Field_A As Label
    Friend WithEvents DataGridViewTextBoxColumn50 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn51 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn52 As DataGridViewTextBoxColumn
End Class
