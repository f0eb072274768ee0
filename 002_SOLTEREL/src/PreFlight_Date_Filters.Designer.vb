<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFlight_Date_Filters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreFlight_Date_Filters))
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.Application_panel = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Application_Upper = New System.Windows.Forms.DateTimePicker()
        Me.Application_lower = New System.Windows.Forms.DateTimePicker()
        Me.Date_Application = New System.Windows.Forms.CheckBox()
        Me.Date_Referee = New System.Windows.Forms.CheckBox()
        Me.Referee_panel = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Referee_upper = New System.Windows.Forms.DateTimePicker()
        Me.Referee_lower = New System.Windows.Forms.DateTimePicker()
        Me.Date_Incident = New System.Windows.Forms.CheckBox()
        Me.Incident_panel = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Incident_upper = New System.Windows.Forms.DateTimePicker()
        Me.Incident_lower = New System.Windows.Forms.DateTimePicker()
        Me.Date_Event = New System.Windows.Forms.CheckBox()
        Me.Event_panel = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Event_upper = New System.Windows.Forms.DateTimePicker()
        Me.Event_lower = New System.Windows.Forms.DateTimePicker()
        Me.Application_panel.SuspendLayout()
        Me.Referee_panel.SuspendLayout()
        Me.Incident_panel.SuspendLayout()
        Me.Event_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(557, 266)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 12
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Application_panel
        '
        Me.Application_panel.Controls.Add(Me.Label4)
        Me.Application_panel.Controls.Add(Me.Application_Upper)
        Me.Application_panel.Controls.Add(Me.Application_lower)
        Me.Application_panel.Enabled = False
        Me.Application_panel.Location = New System.Drawing.Point(49, 34)
        Me.Application_panel.Name = "Application_panel"
        Me.Application_panel.Size = New System.Drawing.Size(286, 81)
        Me.Application_panel.TabIndex = 83
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(120, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 16)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "To"
        '
        'Application_Upper
        '
        Me.Application_Upper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Application_Upper.Location = New System.Drawing.Point(22, 49)
        Me.Application_Upper.Name = "Application_Upper"
        Me.Application_Upper.Size = New System.Drawing.Size(242, 22)
        Me.Application_Upper.TabIndex = 2
        '
        'Application_lower
        '
        Me.Application_lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Application_lower.Location = New System.Drawing.Point(22, 5)
        Me.Application_lower.Name = "Application_lower"
        Me.Application_lower.Size = New System.Drawing.Size(242, 22)
        Me.Application_lower.TabIndex = 1
        '
        'Date_Application
        '
        Me.Date_Application.AutoSize = True
        Me.Date_Application.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Application.Location = New System.Drawing.Point(24, 12)
        Me.Date_Application.Name = "Date_Application"
        Me.Date_Application.Size = New System.Drawing.Size(227, 20)
        Me.Date_Application.TabIndex = 0
        Me.Date_Application.Text = "Activate Application Date Filtering"
        Me.Date_Application.UseVisualStyleBackColor = True
        '
        'Date_Referee
        '
        Me.Date_Referee.AutoSize = True
        Me.Date_Referee.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Referee.Location = New System.Drawing.Point(356, 12)
        Me.Date_Referee.Name = "Date_Referee"
        Me.Date_Referee.Size = New System.Drawing.Size(209, 20)
        Me.Date_Referee.TabIndex = 3
        Me.Date_Referee.Text = "Activate Referee Date Filtering"
        Me.Date_Referee.UseVisualStyleBackColor = True
        '
        'Referee_panel
        '
        Me.Referee_panel.Controls.Add(Me.Label1)
        Me.Referee_panel.Controls.Add(Me.Referee_upper)
        Me.Referee_panel.Controls.Add(Me.Referee_lower)
        Me.Referee_panel.Enabled = False
        Me.Referee_panel.Location = New System.Drawing.Point(381, 34)
        Me.Referee_panel.Name = "Referee_panel"
        Me.Referee_panel.Size = New System.Drawing.Size(286, 81)
        Me.Referee_panel.TabIndex = 85
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(120, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "To"
        '
        'Referee_upper
        '
        Me.Referee_upper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Referee_upper.Location = New System.Drawing.Point(22, 49)
        Me.Referee_upper.Name = "Referee_upper"
        Me.Referee_upper.Size = New System.Drawing.Size(242, 22)
        Me.Referee_upper.TabIndex = 5
        '
        'Referee_lower
        '
        Me.Referee_lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Referee_lower.Location = New System.Drawing.Point(22, 5)
        Me.Referee_lower.Name = "Referee_lower"
        Me.Referee_lower.Size = New System.Drawing.Size(242, 22)
        Me.Referee_lower.TabIndex = 4
        '
        'Date_Incident
        '
        Me.Date_Incident.AutoSize = True
        Me.Date_Incident.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Incident.Location = New System.Drawing.Point(24, 141)
        Me.Date_Incident.Name = "Date_Incident"
        Me.Date_Incident.Size = New System.Drawing.Size(206, 20)
        Me.Date_Incident.TabIndex = 6
        Me.Date_Incident.Text = "Activate Incident Date Filtering"
        Me.Date_Incident.UseVisualStyleBackColor = True
        '
        'Incident_panel
        '
        Me.Incident_panel.Controls.Add(Me.Label2)
        Me.Incident_panel.Controls.Add(Me.Incident_upper)
        Me.Incident_panel.Controls.Add(Me.Incident_lower)
        Me.Incident_panel.Enabled = False
        Me.Incident_panel.Location = New System.Drawing.Point(49, 163)
        Me.Incident_panel.Name = "Incident_panel"
        Me.Incident_panel.Size = New System.Drawing.Size(286, 81)
        Me.Incident_panel.TabIndex = 87
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(120, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "To"
        '
        'Incident_upper
        '
        Me.Incident_upper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Incident_upper.Location = New System.Drawing.Point(22, 49)
        Me.Incident_upper.Name = "Incident_upper"
        Me.Incident_upper.Size = New System.Drawing.Size(242, 22)
        Me.Incident_upper.TabIndex = 8
        '
        'Incident_lower
        '
        Me.Incident_lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Incident_lower.Location = New System.Drawing.Point(22, 5)
        Me.Incident_lower.Name = "Incident_lower"
        Me.Incident_lower.Size = New System.Drawing.Size(242, 22)
        Me.Incident_lower.TabIndex = 7
        '
        'Date_Event
        '
        Me.Date_Event.AutoSize = True
        Me.Date_Event.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Date_Event.Location = New System.Drawing.Point(356, 141)
        Me.Date_Event.Name = "Date_Event"
        Me.Date_Event.Size = New System.Drawing.Size(194, 20)
        Me.Date_Event.TabIndex = 9
        Me.Date_Event.Text = "Activate Event Date Filtering"
        Me.Date_Event.UseVisualStyleBackColor = True
        '
        'Event_panel
        '
        Me.Event_panel.Controls.Add(Me.Label3)
        Me.Event_panel.Controls.Add(Me.Event_upper)
        Me.Event_panel.Controls.Add(Me.Event_lower)
        Me.Event_panel.Enabled = False
        Me.Event_panel.Location = New System.Drawing.Point(381, 163)
        Me.Event_panel.Name = "Event_panel"
        Me.Event_panel.Size = New System.Drawing.Size(286, 81)
        Me.Event_panel.TabIndex = 89
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(120, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 16)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "To"
        '
        'Event_upper
        '
        Me.Event_upper.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Event_upper.Location = New System.Drawing.Point(22, 49)
        Me.Event_upper.Name = "Event_upper"
        Me.Event_upper.Size = New System.Drawing.Size(242, 22)
        Me.Event_upper.TabIndex = 11
        '
        'Event_lower
        '
        Me.Event_lower.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Event_lower.Location = New System.Drawing.Point(22, 5)
        Me.Event_lower.Name = "Event_lower"
        Me.Event_lower.Size = New System.Drawing.Size(242, 22)
        Me.Event_lower.TabIndex = 10
        '
        'PreFlight_Date_Filters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 321)
        Me.ControlBox = False
        Me.Controls.Add(Me.Date_Event)
        Me.Controls.Add(Me.Event_panel)
        Me.Controls.Add(Me.Date_Incident)
        Me.Controls.Add(Me.Incident_panel)
        Me.Controls.Add(Me.Date_Referee)
        Me.Controls.Add(Me.Referee_panel)
        Me.Controls.Add(Me.Date_Application)
        Me.Controls.Add(Me.Application_panel)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreFlight_Date_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Child Safe Date Filters"
        Me.Application_panel.ResumeLayout(False)
        Me.Application_panel.PerformLayout()
        Me.Referee_panel.ResumeLayout(False)
        Me.Referee_panel.PerformLayout()
        Me.Incident_panel.ResumeLayout(False)
        Me.Incident_panel.PerformLayout()
        Me.Event_panel.ResumeLayout(False)
        Me.Event_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Btn_Close As Button
    Friend WithEvents Application_panel As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Application_Upper As DateTimePicker
    Friend WithEvents Application_lower As DateTimePicker
    Friend WithEvents Date_Application As CheckBox
    Friend WithEvents Date_Referee As CheckBox
    Friend WithEvents Referee_panel As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Referee_upper As DateTimePicker
    Friend WithEvents Referee_lower As DateTimePicker
    Friend WithEvents Date_Incident As CheckBox
    Friend WithEvents Incident_panel As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Incident_upper As DateTimePicker
    Friend WithEvents Incident_lower As DateTimePicker
    Friend WithEvents Date_Event As CheckBox
    Friend WithEvents Event_panel As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Event_upper As DateTimePicker
    Friend WithEvents Event_lower As DateTimePicker
End Class
