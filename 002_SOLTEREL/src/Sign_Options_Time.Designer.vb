<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sign_Options_Time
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sign_Options_Time))
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.btn_Accept = New System.Windows.Forms.Button()
        Me.Booking_Time = New System.Windows.Forms.DateTimePicker()
        Me.Time_List = New System.Windows.Forms.ListBox()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Add = New System.Windows.Forms.Button()
        Me.D_Sort = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(27, 342)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 6
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'btn_Accept
        '
        Me.btn_Accept.Enabled = False
        Me.btn_Accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Accept.Image = CType(resources.GetObject("btn_Accept.Image"), System.Drawing.Image)
        Me.btn_Accept.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Accept.Location = New System.Drawing.Point(143, 342)
        Me.btn_Accept.Name = "btn_Accept"
        Me.btn_Accept.Size = New System.Drawing.Size(110, 43)
        Me.btn_Accept.TabIndex = 5
        Me.btn_Accept.Text = "Acce&pt"
        Me.btn_Accept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Accept.UseVisualStyleBackColor = True
        '
        'Booking_Time
        '
        Me.Booking_Time.CustomFormat = "hh:mm tt"
        Me.Booking_Time.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Time.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Booking_Time.Location = New System.Drawing.Point(22, 19)
        Me.Booking_Time.Name = "Booking_Time"
        Me.Booking_Time.ShowUpDown = True
        Me.Booking_Time.Size = New System.Drawing.Size(115, 31)
        Me.Booking_Time.TabIndex = 1
        '
        'Time_List
        '
        Me.Time_List.ColumnWidth = 80
        Me.Time_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_List.FormattingEnabled = True
        Me.Time_List.ItemHeight = 20
        Me.Time_List.Location = New System.Drawing.Point(22, 86)
        Me.Time_List.MultiColumn = True
        Me.Time_List.Name = "Time_List"
        Me.Time_List.Size = New System.Drawing.Size(347, 244)
        Me.Time_List.TabIndex = 4
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Enabled = False
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(259, 14)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 3
        Me.Btn_Delete.Text = "&Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'Btn_Add
        '
        Me.Btn_Add.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Add.Image = CType(resources.GetObject("Btn_Add.Image"), System.Drawing.Image)
        Me.Btn_Add.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Add.Location = New System.Drawing.Point(143, 14)
        Me.Btn_Add.Name = "Btn_Add"
        Me.Btn_Add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Add.TabIndex = 2
        Me.Btn_Add.Text = "Add"
        Me.Btn_Add.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Add.UseVisualStyleBackColor = True
        '
        'D_Sort
        '
        Me.D_Sort.ColumnWidth = 100
        Me.D_Sort.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.D_Sort.FormattingEnabled = True
        Me.D_Sort.ItemHeight = 20
        Me.D_Sort.Location = New System.Drawing.Point(419, 86)
        Me.D_Sort.Name = "D_Sort"
        Me.D_Sort.Size = New System.Drawing.Size(347, 244)
        Me.D_Sort.Sorted = True
        Me.D_Sort.TabIndex = 595
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(243, 18)
        Me.Label1.TabIndex = 596
        Me.Label1.Text = "Available default times to choose from..."
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(259, 342)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Sign_Options_Time
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(390, 393)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.D_Sort)
        Me.Controls.Add(Me.Btn_Add)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Time_List)
        Me.Controls.Add(Me.Booking_Time)
        Me.Controls.Add(Me.btn_Accept)
        Me.Controls.Add(Me.Btn_help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sign_Options_Time"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "359"
        Me.Text = "Default Time"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btn_help As Button
    Friend WithEvents btn_Accept As Button
    Friend WithEvents Booking_Time As DateTimePicker
    Friend WithEvents Time_List As ListBox
    Friend WithEvents Btn_Delete As Button
    Friend WithEvents Btn_Add As Button
    Friend WithEvents D_Sort As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Btn_Close As Button
End Class
