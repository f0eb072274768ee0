<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editor_PIN_View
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editor_PIN_View))
        Me.PIN_List = New System.Windows.Forms.DataGridView()
        Me.Pin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.surname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Given = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Btn_Close = New System.Windows.Forms.Button()
        CType(Me.PIN_List, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PIN_List
        '
        Me.PIN_List.AllowUserToAddRows = False
        Me.PIN_List.AllowUserToDeleteRows = False
        Me.PIN_List.AllowUserToResizeColumns = False
        Me.PIN_List.AllowUserToResizeRows = False
        Me.PIN_List.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PIN_List.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.PIN_List.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PIN_List.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Pin, Me.surname, Me.Given})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PIN_List.DefaultCellStyle = DataGridViewCellStyle2
        Me.PIN_List.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.PIN_List.ImeMode = System.Windows.Forms.ImeMode.Close
        Me.PIN_List.Location = New System.Drawing.Point(11, 12)
        Me.PIN_List.MultiSelect = False
        Me.PIN_List.Name = "PIN_List"
        Me.PIN_List.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PIN_List.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.PIN_List.RowHeadersVisible = False
        Me.PIN_List.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.PIN_List.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PIN_List.Size = New System.Drawing.Size(627, 519)
        Me.PIN_List.TabIndex = 1
        '
        'Pin
        '
        Me.Pin.HeaderText = "P.I.N."
        Me.Pin.Name = "Pin"
        Me.Pin.ReadOnly = True
        '
        'surname
        '
        Me.surname.HeaderText = "Surname"
        Me.surname.Name = "surname"
        Me.surname.ReadOnly = True
        Me.surname.Width = 250
        '
        'Given
        '
        Me.Given.HeaderText = "Given"
        Me.Given.Name = "Given"
        Me.Given.ReadOnly = True
        Me.Given.Width = 250
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(529, 537)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Editor_PIN_View
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 587)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.PIN_List)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editor_PIN_View"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "P.I.N. that have been assigned"
        CType(Me.PIN_List, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents PIN_List As System.Windows.Forms.DataGridView
    Friend WithEvents Pin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents surname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Given As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
