<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pre_flight_Analysis_Map_Denisity_Distance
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Pre_flight_Analysis_Map_Denisity_Distance))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Todays_Date = New System.Windows.Forms.DateTimePicker
        Me.Adult_Age_Begins_at = New System.Windows.Forms.NumericUpDown
        Me.Btn_Cancel = New System.Windows.Forms.Button
        Me.Btn_ok = New System.Windows.Forms.Button
        Me.distance_panel = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.find_distance_km_from = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Landmark = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Find_distance_Ref = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Find_distance_Map = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.Adult_Age_Begins_at, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.distance_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(35, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(349, 16)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "In determing the amount of adults the adult age begins at..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(199, 250)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(277, 16)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Age Calculated based on today's date being:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(130, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 16)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Adult Age"
        '
        'Todays_Date
        '
        Me.Todays_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Todays_Date.Location = New System.Drawing.Point(203, 272)
        Me.Todays_Date.Name = "Todays_Date"
        Me.Todays_Date.Size = New System.Drawing.Size(273, 22)
        Me.Todays_Date.TabIndex = 5
        '
        'Adult_Age_Begins_at
        '
        Me.Adult_Age_Begins_at.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Adult_Age_Begins_at.Location = New System.Drawing.Point(202, 212)
        Me.Adult_Age_Begins_at.Name = "Adult_Age_Begins_at"
        Me.Adult_Age_Begins_at.Size = New System.Drawing.Size(54, 26)
        Me.Adult_Age_Begins_at.TabIndex = 4
        Me.Adult_Age_Begins_at.Value = New Decimal(New Integer() {18, 0, 0, 0})
        '
        'Btn_Cancel
        '
        Me.Btn_Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Cancel.Image = CType(resources.GetObject("Btn_Cancel.Image"), System.Drawing.Image)
        Me.Btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Cancel.Location = New System.Drawing.Point(250, 320)
        Me.Btn_Cancel.Name = "Btn_Cancel"
        Me.Btn_Cancel.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Cancel.TabIndex = 22
        Me.Btn_Cancel.Text = "C&ancel"
        Me.Btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Cancel.UseVisualStyleBackColor = True
        '
        'Btn_ok
        '
        Me.Btn_ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ok.Image = CType(resources.GetObject("Btn_ok.Image"), System.Drawing.Image)
        Me.Btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ok.Location = New System.Drawing.Point(366, 320)
        Me.Btn_ok.Name = "Btn_ok"
        Me.Btn_ok.Size = New System.Drawing.Size(110, 43)
        Me.Btn_ok.TabIndex = 21
        Me.Btn_ok.Text = "Con&tinue"
        Me.Btn_ok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_ok.UseVisualStyleBackColor = True
        '
        'distance_panel
        '
        Me.distance_panel.Controls.Add(Me.Label2)
        Me.distance_panel.Controls.Add(Me.find_distance_km_from)
        Me.distance_panel.Controls.Add(Me.Label13)
        Me.distance_panel.Controls.Add(Me.Landmark)
        Me.distance_panel.Controls.Add(Me.Label10)
        Me.distance_panel.Controls.Add(Me.Label12)
        Me.distance_panel.Controls.Add(Me.Find_distance_Ref)
        Me.distance_panel.Controls.Add(Me.Label11)
        Me.distance_panel.Controls.Add(Me.Find_distance_Map)
        Me.distance_panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.distance_panel.Location = New System.Drawing.Point(109, 28)
        Me.distance_panel.Name = "distance_panel"
        Me.distance_panel.Size = New System.Drawing.Size(277, 128)
        Me.distance_panel.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(125, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Km"
        '
        'find_distance_km_from
        '
        Me.find_distance_km_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.find_distance_km_from.Location = New System.Drawing.Point(93, 93)
        Me.find_distance_km_from.MaxLength = 3
        Me.find_distance_km_from.Name = "find_distance_km_from"
        Me.find_distance_km_from.Size = New System.Drawing.Size(26, 22)
        Me.find_distance_km_from.TabIndex = 3
        Me.find_distance_km_from.Text = "1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(52, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 16)
        Me.Label13.TabIndex = 32
        Me.Label13.Text = "Map"
        '
        'Landmark
        '
        Me.Landmark.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Landmark.FormattingEnabled = True
        Me.Landmark.Location = New System.Drawing.Point(92, 4)
        Me.Landmark.Name = "Landmark"
        Me.Landmark.Size = New System.Drawing.Size(171, 24)
        Me.Landmark.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 16)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Landmark"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(21, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 16)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Increment"
        '
        'Find_distance_Ref
        '
        Me.Find_distance_Ref.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find_distance_Ref.Location = New System.Drawing.Point(92, 62)
        Me.Find_distance_Ref.MaxLength = 3
        Me.Find_distance_Ref.Name = "Find_distance_Ref"
        Me.Find_distance_Ref.Size = New System.Drawing.Size(56, 22)
        Me.Find_distance_Ref.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(57, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 16)
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Ref"
        '
        'Find_distance_Map
        '
        Me.Find_distance_Map.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Find_distance_Map.Location = New System.Drawing.Point(92, 34)
        Me.Find_distance_Map.MaxLength = 3
        Me.Find_distance_Map.Name = "Find_distance_Map"
        Me.Find_distance_Map.Size = New System.Drawing.Size(55, 22)
        Me.Find_distance_Map.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(35, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 16)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Reference Starting point..."
        '
        'Pre_flight_Analysis_Map_Denisity_Distance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 380)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.distance_panel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Todays_Date)
        Me.Controls.Add(Me.Adult_Age_Begins_at)
        Me.Controls.Add(Me.Btn_Cancel)
        Me.Controls.Add(Me.Btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pre_flight_Analysis_Map_Denisity_Distance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mapping Analysis Options"
        CType(Me.Adult_Age_Begins_at, System.ComponentModel.ISupportInitialize).EndInit()
        Me.distance_panel.ResumeLayout(False)
        Me.distance_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Todays_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Adult_Age_Begins_at As System.Windows.Forms.NumericUpDown
    Friend WithEvents Btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents Btn_ok As System.Windows.Forms.Button
    Friend WithEvents distance_panel As System.Windows.Forms.Panel
    Friend WithEvents find_distance_km_from As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Landmark As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Find_distance_Ref As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Find_distance_Map As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
