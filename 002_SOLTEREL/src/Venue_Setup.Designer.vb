<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Venue_Setup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Venue_Setup))
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Venue_add = New System.Windows.Forms.Button()
        Me.Venue_In = New System.Windows.Forms.TextBox()
        Me.Venue_Project = New System.Windows.Forms.ListBox()
        Me.Venue_Panel = New System.Windows.Forms.Panel()
        Me.Btn_Imports = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Administrator_add = New System.Windows.Forms.Button()
        Me.Administrator_in = New System.Windows.Forms.TextBox()
        Me.Table_Administrator = New System.Windows.Forms.ListBox()
        Me.Venue_id = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Event_add = New System.Windows.Forms.Button()
        Me.Event_in = New System.Windows.Forms.TextBox()
        Me.Table_Event = New System.Windows.Forms.ListBox()
        Me.Room_add = New System.Windows.Forms.Button()
        Me.Room_in = New System.Windows.Forms.TextBox()
        Me.Table_Room = New System.Windows.Forms.ListBox()
        Me.Btn_sorted = New System.Windows.Forms.Button()
        Me.Venue_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Delete
        '
        Me.Btn_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Delete.Image = CType(resources.GetObject("Btn_Delete.Image"), System.Drawing.Image)
        Me.Btn_Delete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Delete.Location = New System.Drawing.Point(639, 213)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 15
        Me.Btn_Delete.Text = "Delete"
        Me.Btn_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Delete.UseVisualStyleBackColor = True
        '
        'btn_down
        '
        Me.btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_down.Image = CType(resources.GetObject("btn_down.Image"), System.Drawing.Image)
        Me.btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_down.Location = New System.Drawing.Point(639, 115)
        Me.btn_down.Name = "btn_down"
        Me.btn_down.Size = New System.Drawing.Size(110, 43)
        Me.btn_down.TabIndex = 16
        Me.btn_down.Text = "Down"
        Me.btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(639, 66)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(110, 43)
        Me.btn_up.TabIndex = 17
        Me.btn_up.Text = "Up"
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(639, 441)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 14
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(639, 490)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(639, 539)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 12
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 16)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Venue"
        '
        'Venue_add
        '
        Me.Venue_add.Enabled = False
        Me.Venue_add.Image = CType(resources.GetObject("Venue_add.Image"), System.Drawing.Image)
        Me.Venue_add.Location = New System.Drawing.Point(276, 32)
        Me.Venue_add.Name = "Venue_add"
        Me.Venue_add.Size = New System.Drawing.Size(30, 30)
        Me.Venue_add.TabIndex = 1
        Me.Venue_add.UseVisualStyleBackColor = True
        '
        'Venue_In
        '
        Me.Venue_In.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venue_In.Location = New System.Drawing.Point(13, 36)
        Me.Venue_In.MaxLength = 30
        Me.Venue_In.Name = "Venue_In"
        Me.Venue_In.Size = New System.Drawing.Size(257, 22)
        Me.Venue_In.TabIndex = 0
        '
        'Venue_Project
        '
        Me.Venue_Project.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Venue_Project.FormattingEnabled = True
        Me.Venue_Project.ItemHeight = 16
        Me.Venue_Project.Location = New System.Drawing.Point(13, 66)
        Me.Venue_Project.Name = "Venue_Project"
        Me.Venue_Project.Size = New System.Drawing.Size(293, 516)
        Me.Venue_Project.TabIndex = 2
        '
        'Venue_Panel
        '
        Me.Venue_Panel.Controls.Add(Me.Btn_Imports)
        Me.Venue_Panel.Controls.Add(Me.Label1)
        Me.Venue_Panel.Controls.Add(Me.Administrator_add)
        Me.Venue_Panel.Controls.Add(Me.Administrator_in)
        Me.Venue_Panel.Controls.Add(Me.Table_Administrator)
        Me.Venue_Panel.Controls.Add(Me.Venue_id)
        Me.Venue_Panel.Controls.Add(Me.Label4)
        Me.Venue_Panel.Controls.Add(Me.Label3)
        Me.Venue_Panel.Controls.Add(Me.Event_add)
        Me.Venue_Panel.Controls.Add(Me.Event_in)
        Me.Venue_Panel.Controls.Add(Me.Table_Event)
        Me.Venue_Panel.Controls.Add(Me.Room_add)
        Me.Venue_Panel.Controls.Add(Me.Room_in)
        Me.Venue_Panel.Controls.Add(Me.Table_Room)
        Me.Venue_Panel.Enabled = False
        Me.Venue_Panel.Location = New System.Drawing.Point(316, 13)
        Me.Venue_Panel.Name = "Venue_Panel"
        Me.Venue_Panel.Size = New System.Drawing.Size(304, 576)
        Me.Venue_Panel.TabIndex = 46
        '
        'Btn_Imports
        '
        Me.Btn_Imports.Enabled = False
        Me.Btn_Imports.Image = CType(resources.GetObject("Btn_Imports.Image"), System.Drawing.Image)
        Me.Btn_Imports.Location = New System.Drawing.Point(241, 400)
        Me.Btn_Imports.Name = "Btn_Imports"
        Me.Btn_Imports.Size = New System.Drawing.Size(30, 30)
        Me.Btn_Imports.TabIndex = 49
        Me.Btn_Imports.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 385)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Administrator (Person making Booking)"
        '
        'Administrator_add
        '
        Me.Administrator_add.Enabled = False
        Me.Administrator_add.Image = CType(resources.GetObject("Administrator_add.Image"), System.Drawing.Image)
        Me.Administrator_add.Location = New System.Drawing.Point(271, 400)
        Me.Administrator_add.Name = "Administrator_add"
        Me.Administrator_add.Size = New System.Drawing.Size(30, 30)
        Me.Administrator_add.TabIndex = 10
        Me.Administrator_add.UseVisualStyleBackColor = True
        '
        'Administrator_in
        '
        Me.Administrator_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Administrator_in.Location = New System.Drawing.Point(8, 404)
        Me.Administrator_in.MaxLength = 30
        Me.Administrator_in.Name = "Administrator_in"
        Me.Administrator_in.Size = New System.Drawing.Size(227, 22)
        Me.Administrator_in.TabIndex = 9
        '
        'Table_Administrator
        '
        Me.Table_Administrator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Table_Administrator.FormattingEnabled = True
        Me.Table_Administrator.ItemHeight = 16
        Me.Table_Administrator.Location = New System.Drawing.Point(8, 436)
        Me.Table_Administrator.Name = "Table_Administrator"
        Me.Table_Administrator.Size = New System.Drawing.Size(293, 132)
        Me.Table_Administrator.TabIndex = 11
        '
        'Venue_id
        '
        Me.Venue_id.Location = New System.Drawing.Point(152, 0)
        Me.Venue_id.Name = "Venue_id"
        Me.Venue_id.Size = New System.Drawing.Size(113, 17)
        Me.Venue_id.TabIndex = 44
        Me.Venue_id.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 194)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 16)
        Me.Label4.TabIndex = 43
        Me.Label4.Text = "Event"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 16)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Room"
        '
        'Event_add
        '
        Me.Event_add.Enabled = False
        Me.Event_add.Image = CType(resources.GetObject("Event_add.Image"), System.Drawing.Image)
        Me.Event_add.Location = New System.Drawing.Point(271, 209)
        Me.Event_add.Name = "Event_add"
        Me.Event_add.Size = New System.Drawing.Size(30, 30)
        Me.Event_add.TabIndex = 7
        Me.Event_add.UseVisualStyleBackColor = True
        '
        'Event_in
        '
        Me.Event_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Event_in.Location = New System.Drawing.Point(8, 213)
        Me.Event_in.MaxLength = 40
        Me.Event_in.Name = "Event_in"
        Me.Event_in.Size = New System.Drawing.Size(257, 22)
        Me.Event_in.TabIndex = 6
        '
        'Table_Event
        '
        Me.Table_Event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Table_Event.FormattingEnabled = True
        Me.Table_Event.ItemHeight = 16
        Me.Table_Event.Location = New System.Drawing.Point(8, 245)
        Me.Table_Event.Name = "Table_Event"
        Me.Table_Event.Size = New System.Drawing.Size(293, 132)
        Me.Table_Event.TabIndex = 8
        '
        'Room_add
        '
        Me.Room_add.Enabled = False
        Me.Room_add.Image = CType(resources.GetObject("Room_add.Image"), System.Drawing.Image)
        Me.Room_add.Location = New System.Drawing.Point(271, 20)
        Me.Room_add.Name = "Room_add"
        Me.Room_add.Size = New System.Drawing.Size(30, 30)
        Me.Room_add.TabIndex = 4
        Me.Room_add.UseVisualStyleBackColor = True
        '
        'Room_in
        '
        Me.Room_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Room_in.Location = New System.Drawing.Point(8, 23)
        Me.Room_in.MaxLength = 40
        Me.Room_in.Name = "Room_in"
        Me.Room_in.Size = New System.Drawing.Size(257, 22)
        Me.Room_in.TabIndex = 3
        '
        'Table_Room
        '
        Me.Table_Room.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Table_Room.FormattingEnabled = True
        Me.Table_Room.ItemHeight = 16
        Me.Table_Room.Location = New System.Drawing.Point(8, 53)
        Me.Table_Room.Name = "Table_Room"
        Me.Table_Room.Size = New System.Drawing.Size(293, 132)
        Me.Table_Room.TabIndex = 5
        '
        'Btn_sorted
        '
        Me.Btn_sorted.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_sorted.Image = CType(resources.GetObject("Btn_sorted.Image"), System.Drawing.Image)
        Me.Btn_sorted.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_sorted.Location = New System.Drawing.Point(639, 262)
        Me.Btn_sorted.Name = "Btn_sorted"
        Me.Btn_sorted.Size = New System.Drawing.Size(110, 43)
        Me.Btn_sorted.TabIndex = 52
        Me.Btn_sorted.Text = "Sorted"
        Me.Btn_sorted.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_sorted.UseVisualStyleBackColor = True
        '
        'Venue_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(765, 589)
        Me.Controls.Add(Me.Btn_sorted)
        Me.Controls.Add(Me.Venue_Panel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Venue_add)
        Me.Controls.Add(Me.Venue_In)
        Me.Controls.Add(Me.Venue_Project)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.btn_down)
        Me.Controls.Add(Me.btn_up)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Venue_Setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "266"
        Me.Text = "Venue Booking Setup"
        Me.Venue_Panel.ResumeLayout(False)
        Me.Venue_Panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_Delete As Button
    Friend WithEvents btn_down As Button
    Friend WithEvents btn_up As Button
    Friend WithEvents Btn_help As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Btn_Close As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Venue_add As Button
    Friend WithEvents Venue_In As TextBox
    Friend WithEvents Venue_Project As ListBox
    Friend WithEvents Venue_Panel As Panel
    Friend WithEvents Venue_id As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Event_add As Button
    Friend WithEvents Event_in As TextBox
    Friend WithEvents Table_Event As ListBox
    Friend WithEvents Room_add As Button
    Friend WithEvents Room_in As TextBox
    Friend WithEvents Table_Room As ListBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Administrator_add As Button
    Friend WithEvents Administrator_in As TextBox
    Friend WithEvents Table_Administrator As ListBox
    Friend WithEvents Btn_sorted As Button
    Friend WithEvents Btn_Imports As Button
End Class
