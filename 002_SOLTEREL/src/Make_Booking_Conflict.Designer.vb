<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Make_Booking_Conflict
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Make_Booking_Conflict))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.Conflict_List = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Room_list = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lb_Booking = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lb_Event = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lb_Administrator = New System.Windows.Forms.Label()
        Me.lb_created = New System.Windows.Forms.Label()
        Me.Contact_Surname = New System.Windows.Forms.Label()
        Me.contact_email = New System.Windows.Forms.Label()
        Me.Contact_Mobile = New System.Windows.Forms.Label()
        Me.lb_Contact_phone = New System.Windows.Forms.Label()
        Me.lb_Contact_Notes = New System.Windows.Forms.TextBox()
        Me.Contact_Given = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Booking_Type = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Exclusion_Dates = New System.Windows.Forms.ListBox()
        Me.btn_View_all = New System.Windows.Forms.Button()
        Me.lb_alert_Reminder = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btn_address_email = New System.Windows.Forms.Button()
        Me.btn_address_sms = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(685, 584)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 0
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Help
        '
        Me.btn_Help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Help.Image = CType(resources.GetObject("btn_Help.Image"), System.Drawing.Image)
        Me.btn_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Help.Location = New System.Drawing.Point(224, 584)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 43)
        Me.btn_Help.TabIndex = 5
        Me.btn_Help.Text = "&Help"
        Me.btn_Help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Help.UseVisualStyleBackColor = True
        '
        'Conflict_List
        '
        Me.Conflict_List.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conflict_List.FormattingEnabled = True
        Me.Conflict_List.ItemHeight = 20
        Me.Conflict_List.Location = New System.Drawing.Point(132, 11)
        Me.Conflict_List.Name = "Conflict_List"
        Me.Conflict_List.Size = New System.Drawing.Size(143, 144)
        Me.Conflict_List.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 20)
        Me.Label2.TabIndex = 581
        Me.Label2.Text = "Conflicts"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(-73, 169)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(940, 2)
        Me.GroupBox8.TabIndex = 616
        Me.GroupBox8.TabStop = False
        '
        'Room_list
        '
        Me.Room_list.BackColor = System.Drawing.SystemColors.Window
        Me.Room_list.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Room_list.FormattingEnabled = True
        Me.Room_list.ItemHeight = 16
        Me.Room_list.Location = New System.Drawing.Point(132, 184)
        Me.Room_list.Name = "Room_list"
        Me.Room_list.Size = New System.Drawing.Size(280, 68)
        Me.Room_list.TabIndex = 617
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(323, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 20)
        Me.Label1.TabIndex = 619
        Me.Label1.Text = "Booking"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb_Booking
        '
        Me.Lb_Booking.BackColor = System.Drawing.Color.White
        Me.Lb_Booking.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lb_Booking.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lb_Booking.ForeColor = System.Drawing.Color.Navy
        Me.Lb_Booking.Location = New System.Drawing.Point(453, 11)
        Me.Lb_Booking.Name = "Lb_Booking"
        Me.Lb_Booking.Size = New System.Drawing.Size(342, 111)
        Me.Lb_Booking.TabIndex = 620
        Me.Lb_Booking.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(5, 182)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 18)
        Me.Label8.TabIndex = 625
        Me.Label8.Text = "Rooms"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_Event
        '
        Me.lb_Event.BackColor = System.Drawing.SystemColors.Window
        Me.lb_Event.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lb_Event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Event.Location = New System.Drawing.Point(132, 261)
        Me.lb_Event.Name = "lb_Event"
        Me.lb_Event.Size = New System.Drawing.Size(280, 20)
        Me.lb_Event.TabIndex = 626
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 321)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 18)
        Me.Label13.TabIndex = 633
        Me.Label13.Text = "Booking Created"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(5, 465)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(126, 18)
        Me.Label10.TabIndex = 632
        Me.Label10.Text = "Contact Email"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 435)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 18)
        Me.Label11.TabIndex = 631
        Me.Label11.Text = "Contact Mobile"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 406)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(126, 18)
        Me.Label12.TabIndex = 630
        Me.Label12.Text = "Contact Phone"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 350)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 18)
        Me.Label14.TabIndex = 629
        Me.Label14.Text = "Contact Surname"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(5, 262)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 18)
        Me.Label15.TabIndex = 627
        Me.Label15.Text = "Event"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 290)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(126, 18)
        Me.Label16.TabIndex = 628
        Me.Label16.Text = "Administrator"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lb_Administrator
        '
        Me.lb_Administrator.BackColor = System.Drawing.SystemColors.Window
        Me.lb_Administrator.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lb_Administrator.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Administrator.Location = New System.Drawing.Point(132, 289)
        Me.lb_Administrator.Name = "lb_Administrator"
        Me.lb_Administrator.Size = New System.Drawing.Size(280, 20)
        Me.lb_Administrator.TabIndex = 634
        '
        'lb_created
        '
        Me.lb_created.BackColor = System.Drawing.SystemColors.Window
        Me.lb_created.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lb_created.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_created.Location = New System.Drawing.Point(132, 319)
        Me.lb_created.Name = "lb_created"
        Me.lb_created.Size = New System.Drawing.Size(280, 20)
        Me.lb_created.TabIndex = 635
        '
        'Contact_Surname
        '
        Me.Contact_Surname.BackColor = System.Drawing.SystemColors.Window
        Me.Contact_Surname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Contact_Surname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Surname.Location = New System.Drawing.Point(132, 349)
        Me.Contact_Surname.Name = "Contact_Surname"
        Me.Contact_Surname.Size = New System.Drawing.Size(280, 20)
        Me.Contact_Surname.TabIndex = 636
        '
        'contact_email
        '
        Me.contact_email.BackColor = System.Drawing.SystemColors.Window
        Me.contact_email.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.contact_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contact_email.Location = New System.Drawing.Point(132, 464)
        Me.contact_email.Name = "contact_email"
        Me.contact_email.Size = New System.Drawing.Size(280, 20)
        Me.contact_email.TabIndex = 639
        '
        'Contact_Mobile
        '
        Me.Contact_Mobile.BackColor = System.Drawing.SystemColors.Window
        Me.Contact_Mobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Contact_Mobile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Mobile.Location = New System.Drawing.Point(132, 434)
        Me.Contact_Mobile.Name = "Contact_Mobile"
        Me.Contact_Mobile.Size = New System.Drawing.Size(280, 20)
        Me.Contact_Mobile.TabIndex = 638
        '
        'lb_Contact_phone
        '
        Me.lb_Contact_phone.BackColor = System.Drawing.SystemColors.Window
        Me.lb_Contact_phone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lb_Contact_phone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Contact_phone.Location = New System.Drawing.Point(132, 404)
        Me.lb_Contact_phone.Name = "lb_Contact_phone"
        Me.lb_Contact_phone.Size = New System.Drawing.Size(280, 20)
        Me.lb_Contact_phone.TabIndex = 637
        '
        'lb_Contact_Notes
        '
        Me.lb_Contact_Notes.BackColor = System.Drawing.SystemColors.Window
        Me.lb_Contact_Notes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_Contact_Notes.Location = New System.Drawing.Point(453, 184)
        Me.lb_Contact_Notes.MaxLength = 5000
        Me.lb_Contact_Notes.Multiline = True
        Me.lb_Contact_Notes.Name = "lb_Contact_Notes"
        Me.lb_Contact_Notes.ReadOnly = True
        Me.lb_Contact_Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lb_Contact_Notes.Size = New System.Drawing.Size(342, 388)
        Me.lb_Contact_Notes.TabIndex = 640
        '
        'Contact_Given
        '
        Me.Contact_Given.BackColor = System.Drawing.SystemColors.Window
        Me.Contact_Given.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Contact_Given.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contact_Given.Location = New System.Drawing.Point(132, 376)
        Me.Contact_Given.Name = "Contact_Given"
        Me.Contact_Given.Size = New System.Drawing.Size(280, 20)
        Me.Contact_Given.TabIndex = 642
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 377)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 18)
        Me.Label4.TabIndex = 641
        Me.Label4.Text = "Contact Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(316, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 20)
        Me.Label3.TabIndex = 643
        Me.Label3.Text = "Booking Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Booking_Type
        '
        Me.Booking_Type.BackColor = System.Drawing.Color.White
        Me.Booking_Type.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Booking_Type.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Booking_Type.Location = New System.Drawing.Point(453, 132)
        Me.Booking_Type.Name = "Booking_Type"
        Me.Booking_Type.Size = New System.Drawing.Size(342, 28)
        Me.Booking_Type.TabIndex = 644
        Me.Booking_Type.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 521)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 18)
        Me.Label5.TabIndex = 645
        Me.Label5.Text = "Exclusion Dates"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Exclusion_Dates
        '
        Me.Exclusion_Dates.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Exclusion_Dates.FormattingEnabled = True
        Me.Exclusion_Dates.ItemHeight = 16
        Me.Exclusion_Dates.Location = New System.Drawing.Point(133, 520)
        Me.Exclusion_Dates.Name = "Exclusion_Dates"
        Me.Exclusion_Dates.Size = New System.Drawing.Size(279, 52)
        Me.Exclusion_Dates.TabIndex = 646
        '
        'btn_View_all
        '
        Me.btn_View_all.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_View_all.Image = CType(resources.GetObject("btn_View_all.Image"), System.Drawing.Image)
        Me.btn_View_all.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_View_all.Location = New System.Drawing.Point(569, 584)
        Me.btn_View_all.Name = "btn_View_all"
        Me.btn_View_all.Size = New System.Drawing.Size(110, 43)
        Me.btn_View_all.TabIndex = 2
        Me.btn_View_all.Text = "&View All"
        Me.btn_View_all.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_View_all.UseVisualStyleBackColor = True
        '
        'lb_alert_Reminder
        '
        Me.lb_alert_Reminder.BackColor = System.Drawing.SystemColors.Window
        Me.lb_alert_Reminder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lb_alert_Reminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_alert_Reminder.Location = New System.Drawing.Point(132, 493)
        Me.lb_alert_Reminder.Name = "lb_alert_Reminder"
        Me.lb_alert_Reminder.Size = New System.Drawing.Size(35, 20)
        Me.lb_alert_Reminder.TabIndex = 651
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 494)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(126, 18)
        Me.Label7.TabIndex = 652
        Me.Label7.Text = "Alert Reminder"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(171, 494)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(178, 18)
        Me.Label21.TabIndex = 653
        Me.Label21.Text = "Days before Booking Date"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_address_email
        '
        Me.btn_address_email.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_email.Image = CType(resources.GetObject("btn_address_email.Image"), System.Drawing.Image)
        Me.btn_address_email.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_email.Location = New System.Drawing.Point(340, 584)
        Me.btn_address_email.Name = "btn_address_email"
        Me.btn_address_email.Size = New System.Drawing.Size(110, 43)
        Me.btn_address_email.TabIndex = 4
        Me.btn_address_email.Text = "&Email"
        Me.btn_address_email.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_email.UseVisualStyleBackColor = True
        '
        'btn_address_sms
        '
        Me.btn_address_sms.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_address_sms.Image = CType(resources.GetObject("btn_address_sms.Image"), System.Drawing.Image)
        Me.btn_address_sms.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_address_sms.Location = New System.Drawing.Point(453, 584)
        Me.btn_address_sms.Name = "btn_address_sms"
        Me.btn_address_sms.Size = New System.Drawing.Size(110, 43)
        Me.btn_address_sms.TabIndex = 3
        Me.btn_address_sms.Text = "&SMS"
        Me.btn_address_sms.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_address_sms.UseVisualStyleBackColor = True
        '
        'Make_Booking_Conflict
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(811, 634)
        Me.Controls.Add(Me.btn_address_email)
        Me.Controls.Add(Me.btn_address_sms)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lb_alert_Reminder)
        Me.Controls.Add(Me.btn_View_all)
        Me.Controls.Add(Me.Exclusion_Dates)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Booking_Type)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Contact_Given)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lb_Contact_Notes)
        Me.Controls.Add(Me.contact_email)
        Me.Controls.Add(Me.Contact_Mobile)
        Me.Controls.Add(Me.lb_Contact_phone)
        Me.Controls.Add(Me.Contact_Surname)
        Me.Controls.Add(Me.lb_created)
        Me.Controls.Add(Me.lb_Administrator)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lb_Event)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Lb_Booking)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Room_list)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Conflict_List)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.btn_Help)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Make_Booking_Conflict"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "293"
        Me.Text = "Booking Conflict"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents Conflict_List As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Room_list As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Lb_Booking As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lb_Event As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lb_Administrator As System.Windows.Forms.Label
    Friend WithEvents lb_created As System.Windows.Forms.Label
    Friend WithEvents Contact_Surname As System.Windows.Forms.Label
    Friend WithEvents contact_email As System.Windows.Forms.Label
    Friend WithEvents Contact_Mobile As System.Windows.Forms.Label
    Friend WithEvents lb_Contact_phone As System.Windows.Forms.Label
    Friend WithEvents lb_Contact_Notes As System.Windows.Forms.TextBox
    Friend WithEvents Contact_Given As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Booking_Type As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Exclusion_Dates As System.Windows.Forms.ListBox
    Friend WithEvents btn_View_all As System.Windows.Forms.Button
    Friend WithEvents lb_alert_Reminder As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btn_address_email As System.Windows.Forms.Button
    Friend WithEvents btn_address_sms As System.Windows.Forms.Button
End Class
