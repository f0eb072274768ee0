<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Assets_setup
    Inherits System.Windows.Forms.Form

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
        Me.List_Type = New System.Windows.Forms.ComboBox()
        Me.Item_List = New System.Windows.Forms.ListBox()
        Me.Item_In = New System.Windows.Forms.TextBox()
        Me.Btn_Add = New System.Windows.Forms.Button()
        Me.Btn_Delete = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.List_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.List_Type.Location = New System.Drawing.Point(12, 12)
        Me.List_Type.Name = "List_Type"
        Me.List_Type.Size = New System.Drawing.Size(300, 21)
        Me.List_Type.TabIndex = 0
        Me.Item_List.Location = New System.Drawing.Point(12, 42)
        Me.Item_List.Name = "Item_List"
        Me.Item_List.Size = New System.Drawing.Size(300, 290)
        Me.Item_List.TabIndex = 1
        Me.Item_In.Location = New System.Drawing.Point(12, 340)
        Me.Item_In.Name = "Item_In"
        Me.Item_In.Size = New System.Drawing.Size(300, 20)
        Me.Item_In.TabIndex = 2
        Me.Btn_Add.Location = New System.Drawing.Point(324, 330)
        Me.Btn_Add.Name = "Btn_Add"
        Me.Btn_Add.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Add.TabIndex = 3
        Me.Btn_Add.Text = "&Add"
        Me.Btn_Delete.Location = New System.Drawing.Point(324, 42)
        Me.Btn_Delete.Name = "Btn_Delete"
        Me.Btn_Delete.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Delete.TabIndex = 4
        Me.Btn_Delete.Text = "&Delete"
        Me.Btn_Close.Location = New System.Drawing.Point(324, 380)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 5
        Me.Btn_Close.Text = "&Close"
        Me.ClientSize = New System.Drawing.Size(446, 435)
        Me.Controls.Add(Me.List_Type)
        Me.Controls.Add(Me.Item_List)
        Me.Controls.Add(Me.Item_In)
        Me.Controls.Add(Me.Btn_Add)
        Me.Controls.Add(Me.Btn_Delete)
        Me.Controls.Add(Me.Btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Assets_setup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Asset Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents List_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Item_List As System.Windows.Forms.ListBox
    Friend WithEvents Item_In As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Add As System.Windows.Forms.Button
    Friend WithEvents Btn_Delete As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
