<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cleanup_Bookings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cleanup_Bookings))
        Me.Booking_Date = New System.Windows.Forms.DateTimePicker()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Btn_Book = New System.Windows.Forms.Button()
        Me.Clean_Exclusion = New System.Windows.Forms.RadioButton()
        Me.Clean_Fixed = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Venue_Project = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Clean_Pattern2 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'Booking_Date
        '
        Me.Booking_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Date.Location = New System.Drawing.Point(170, 177)
        Me.Booking_Date.Name = "Booking_Date"
        Me.Booking_Date.Size = New System.Drawing.Size(280, 26)
        Me.Booking_Date.TabIndex = 3
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(340, 218)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 4
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(108, 218)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 5
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Btn_Book
        '
        Me.Btn_Book.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Book.Image = CType(resources.GetObject("Btn_Book.Image"), System.Drawing.Image)
        Me.Btn_Book.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Book.Location = New System.Drawing.Point(224, 218)
        Me.Btn_Book.Name = "Btn_Book"
        Me.Btn_Book.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Book.TabIndex = 4
        Me.Btn_Book.Text = "Clea&n"
        Me.Btn_Book.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Book.UseVisualStyleBackColor = True
        '
        'Clean_Exclusion
        '
        Me.Clean_Exclusion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clean_Exclusion.Location = New System.Drawing.Point(87, 113)
        Me.Clean_Exclusion.Name = "Clean_Exclusion"
        Me.Clean_Exclusion.Size = New System.Drawing.Size(363, 24)
        Me.Clean_Exclusion.TabIndex = 2
        Me.Clean_Exclusion.Text = "Clean all Pattern Bookings Exclusion Dates"
        Me.Clean_Exclusion.UseVisualStyleBackColor = True
        '
        'Clean_Fixed
        '
        Me.Clean_Fixed.Checked = True
        Me.Clean_Fixed.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clean_Fixed.Location = New System.Drawing.Point(87, 53)
        Me.Clean_Fixed.Name = "Clean_Fixed"
        Me.Clean_Fixed.Size = New System.Drawing.Size(284, 24)
        Me.Clean_Fixed.TabIndex = 0
        Me.Clean_Fixed.TabStop = True
        Me.Clean_Fixed.Text = "Clean All Fixed Date Bookings"
        Me.Clean_Fixed.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(79, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 20)
        Me.Label12.TabIndex = 640
        Me.Label12.Text = "Before..."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Venue_Project
        '
        Me.Venue_Project.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Venue_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venue_Project.FormattingEnabled = True
        Me.Venue_Project.Location = New System.Drawing.Point(87, 10)
        Me.Venue_Project.Name = "Venue_Project"
        Me.Venue_Project.Size = New System.Drawing.Size(243, 28)
        Me.Venue_Project.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 641
        Me.Label1.Text = "Venue"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Clean_Pattern2
        '
        Me.Clean_Pattern2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clean_Pattern2.Location = New System.Drawing.Point(87, 83)
        Me.Clean_Pattern2.Name = "Clean_Pattern2"
        Me.Clean_Pattern2.Size = New System.Drawing.Size(363, 24)
        Me.Clean_Pattern2.TabIndex = 1
        Me.Clean_Pattern2.Text = "Clean all Pattern 2 Bookings"
        Me.Clean_Pattern2.UseVisualStyleBackColor = True
        '
        'Cleanup_Bookings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 268)
        Me.Controls.Add(Me.Clean_Pattern2)
        Me.Controls.Add(Me.Venue_Project)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Clean_Exclusion)
        Me.Controls.Add(Me.Clean_Fixed)
        Me.Controls.Add(Me.Btn_Book)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Booking_Date)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Cleanup_Bookings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "276"
        Me.Text = "Cleanup Bookings"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Booking_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Btn_Book As System.Windows.Forms.Button
    Friend WithEvents Clean_Exclusion As System.Windows.Forms.RadioButton
    Friend WithEvents Clean_Fixed As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Venue_Project As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Clean_Pattern2 As System.Windows.Forms.RadioButton
End Class
