<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreFlight_Library_Reserves_Filters
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Assets = New System.Windows.Forms.CheckedListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Category = New System.Windows.Forms.CheckedListBox()
        Me.Reserved_Date = New System.Windows.Forms.CheckBox()
        Me.Reserved_From = New System.Windows.Forms.DateTimePicker()
        Me.Reserved_To = New System.Windows.Forms.DateTimePicker()
        Me.Stage_Group = New System.Windows.Forms.GroupBox()
        Me.All_Reserves = New System.Windows.Forms.RadioButton()
        Me.Not_Contacted = New System.Windows.Forms.RadioButton()
        Me.Not_On_Loan = New System.Windows.Forms.RadioButton()
        Me.Order_Group = New System.Windows.Forms.GroupBox()
        Me.O_ID = New System.Windows.Forms.RadioButton()
        Me.O_Title = New System.Windows.Forms.RadioButton()
        Me.O_Reserved = New System.Windows.Forms.RadioButton()
        Me.O_Person = New System.Windows.Forms.RadioButton()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Process = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Resources"
        '
        'Assets
        '
        Me.Assets.Location = New System.Drawing.Point(12, 32)
        Me.Assets.Name = "Assets"
        Me.Assets.Size = New System.Drawing.Size(215, 140)
        Me.Assets.TabIndex = 1
        Me.Assets.CheckOnClick = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Categories"
        '
        'Category
        '
        Me.Category.Location = New System.Drawing.Point(240, 32)
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(215, 140)
        Me.Category.TabIndex = 3
        Me.Category.CheckOnClick = True
        '
        'Reserved_Date
        '
        Me.Reserved_Date.Location = New System.Drawing.Point(12, 184)
        Me.Reserved_Date.Name = "Reserved_Date"
        Me.Reserved_Date.Size = New System.Drawing.Size(160, 22)
        Me.Reserved_Date.TabIndex = 4
        Me.Reserved_Date.Text = "Reserved between"
        '
        'Reserved_From
        '
        Me.Reserved_From.Location = New System.Drawing.Point(176, 184)
        Me.Reserved_From.Name = "Reserved_From"
        Me.Reserved_From.Size = New System.Drawing.Size(130, 22)
        Me.Reserved_From.TabIndex = 5
        Me.Reserved_From.Enabled = False
        '
        'Reserved_To
        '
        Me.Reserved_To.Location = New System.Drawing.Point(316, 184)
        Me.Reserved_To.Name = "Reserved_To"
        Me.Reserved_To.Size = New System.Drawing.Size(130, 22)
        Me.Reserved_To.TabIndex = 6
        Me.Reserved_To.Enabled = False
        '
        'Stage_Group
        '
        Me.Stage_Group.Location = New System.Drawing.Point(12, 214)
        Me.Stage_Group.Name = "Stage_Group"
        Me.Stage_Group.Size = New System.Drawing.Size(444, 100)
        Me.Stage_Group.TabIndex = 7
        Me.Stage_Group.Text = "Reserves"
        '
        'All_Reserves
        '
        Me.All_Reserves.Location = New System.Drawing.Point(10, 20)
        Me.All_Reserves.Name = "All_Reserves"
        Me.All_Reserves.Size = New System.Drawing.Size(300, 22)
        Me.All_Reserves.TabIndex = 8
        Me.All_Reserves.Text = "Every reserve"
        Me.All_Reserves.Checked = True
        '
        'Not_Contacted
        '
        Me.Not_Contacted.Location = New System.Drawing.Point(10, 44)
        Me.Not_Contacted.Name = "Not_Contacted"
        Me.Not_Contacted.Size = New System.Drawing.Size(300, 22)
        Me.Not_Contacted.TabIndex = 9
        Me.Not_Contacted.Text = "Not yet contacted and not on loan"
        '
        'Not_On_Loan
        '
        Me.Not_On_Loan.Location = New System.Drawing.Point(10, 68)
        Me.Not_On_Loan.Name = "Not_On_Loan"
        Me.Not_On_Loan.Size = New System.Drawing.Size(300, 22)
        Me.Not_On_Loan.TabIndex = 10
        Me.Not_On_Loan.Text = "Not on loan"
        '
        'Order_Group
        '
        Me.Order_Group.Location = New System.Drawing.Point(12, 322)
        Me.Order_Group.Name = "Order_Group"
        Me.Order_Group.Size = New System.Drawing.Size(444, 56)
        Me.Order_Group.TabIndex = 11
        Me.Order_Group.Text = "Order by"
        '
        'O_ID
        '
        Me.O_ID.Location = New System.Drawing.Point(10, 22)
        Me.O_ID.Name = "O_ID"
        Me.O_ID.Size = New System.Drawing.Size(100, 22)
        Me.O_ID.TabIndex = 12
        Me.O_ID.Text = "Asset Id"
        Me.O_ID.Checked = True
        '
        'O_Title
        '
        Me.O_Title.Location = New System.Drawing.Point(114, 22)
        Me.O_Title.Name = "O_Title"
        Me.O_Title.Size = New System.Drawing.Size(100, 22)
        Me.O_Title.TabIndex = 13
        Me.O_Title.Text = "Title"
        '
        'O_Reserved
        '
        Me.O_Reserved.Location = New System.Drawing.Point(218, 22)
        Me.O_Reserved.Name = "O_Reserved"
        Me.O_Reserved.Size = New System.Drawing.Size(120, 22)
        Me.O_Reserved.TabIndex = 14
        Me.O_Reserved.Text = "Reserved date"
        '
        'O_Person
        '
        Me.O_Person.Location = New System.Drawing.Point(342, 22)
        Me.O_Person.Name = "O_Person"
        Me.O_Person.Size = New System.Drawing.Size(96, 22)
        Me.O_Person.TabIndex = 15
        Me.O_Person.Text = "Person"
        '
        'btn_Help
        '
        Me.btn_Help.Location = New System.Drawing.Point(12, 462)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(110, 40)
        Me.btn_Help.TabIndex = 16
        Me.btn_Help.Text = "&Help"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Location = New System.Drawing.Point(226, 462)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 40)
        Me.btn_Cancel.TabIndex = 17
        Me.btn_Cancel.Text = "C&ancel"
        '
        'btn_Process
        '
        Me.btn_Process.Location = New System.Drawing.Point(346, 462)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(110, 40)
        Me.btn_Process.TabIndex = 18
        Me.btn_Process.Text = "&Process"
        '
        'PreFlight_Library_Reserves_Filters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 520)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Assets)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Category)
        Me.Controls.Add(Me.Reserved_Date)
        Me.Controls.Add(Me.Reserved_From)
        Me.Controls.Add(Me.Reserved_To)
        Me.Controls.Add(Me.Stage_Group)
        Me.Stage_Group.Controls.Add(Me.All_Reserves)
        Me.Stage_Group.Controls.Add(Me.Not_Contacted)
        Me.Stage_Group.Controls.Add(Me.Not_On_Loan)
        Me.Controls.Add(Me.Order_Group)
        Me.Order_Group.Controls.Add(Me.O_ID)
        Me.Order_Group.Controls.Add(Me.O_Title)
        Me.Order_Group.Controls.Add(Me.O_Reserved)
        Me.Order_Group.Controls.Add(Me.O_Person)
        Me.Controls.Add(Me.btn_Help)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Process)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PreFlight_Library_Reserves_Filters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Assets Reserved for People"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Assets As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Category As System.Windows.Forms.CheckedListBox
    Friend WithEvents Reserved_Date As System.Windows.Forms.CheckBox
    Friend WithEvents Reserved_From As System.Windows.Forms.DateTimePicker
    Friend WithEvents Reserved_To As System.Windows.Forms.DateTimePicker
    Friend WithEvents Stage_Group As System.Windows.Forms.GroupBox
    Friend WithEvents All_Reserves As System.Windows.Forms.RadioButton
    Friend WithEvents Not_Contacted As System.Windows.Forms.RadioButton
    Friend WithEvents Not_On_Loan As System.Windows.Forms.RadioButton
    Friend WithEvents Order_Group As System.Windows.Forms.GroupBox
    Friend WithEvents O_ID As System.Windows.Forms.RadioButton
    Friend WithEvents O_Title As System.Windows.Forms.RadioButton
    Friend WithEvents O_Reserved As System.Windows.Forms.RadioButton
    Friend WithEvents O_Person As System.Windows.Forms.RadioButton
    Friend WithEvents btn_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Process As System.Windows.Forms.Button
End Class
