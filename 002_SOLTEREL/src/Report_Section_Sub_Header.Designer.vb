<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Report_Section_Sub_Header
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Report_Section_Sub_Header))
        Me.V_Scroll = New System.Windows.Forms.VScrollBar()
        Me.Ruler = New System.Windows.Forms.PictureBox()
        Me.Work_page = New System.Windows.Forms.Panel()
        Me.Work_Area = New System.Windows.Forms.Panel()
        Me.Header10 = New System.Windows.Forms.Label()
        Me.Header8 = New System.Windows.Forms.Label()
        Me.Header9 = New System.Windows.Forms.Label()
        Me.snap_live_H = New System.Windows.Forms.Label()
        Me.snap_live_V = New System.Windows.Forms.Label()
        Me.Header7 = New System.Windows.Forms.Label()
        Me.Header5 = New System.Windows.Forms.Label()
        Me.Header4 = New System.Windows.Forms.Label()
        Me.Header3 = New System.Windows.Forms.Label()
        Me.Header2 = New System.Windows.Forms.Label()
        Me.Header1 = New System.Windows.Forms.Label()
        Me.Header6 = New System.Windows.Forms.Label()
        Me.Header25 = New System.Windows.Forms.Label()
        Me.Header24 = New System.Windows.Forms.Label()
        Me.Header23 = New System.Windows.Forms.Label()
        Me.Header22 = New System.Windows.Forms.Label()
        Me.Header21 = New System.Windows.Forms.Label()
        Me.Header20 = New System.Windows.Forms.Label()
        Me.Header19 = New System.Windows.Forms.Label()
        Me.Header18 = New System.Windows.Forms.Label()
        Me.Header17 = New System.Windows.Forms.Label()
        Me.Header15 = New System.Windows.Forms.Label()
        Me.Header14 = New System.Windows.Forms.Label()
        Me.Header13 = New System.Windows.Forms.Label()
        Me.Header12 = New System.Windows.Forms.Label()
        Me.Header16 = New System.Windows.Forms.Label()
        Me.Header11 = New System.Windows.Forms.Label()
        Me.H_Scroll = New System.Windows.Forms.HScrollBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Z_Order = New System.Windows.Forms.ListBox()
        Me.btn_label = New System.Windows.Forms.Button()
        Me.btn_Vline = New System.Windows.Forms.Button()
        Me.btn_Hline = New System.Windows.Forms.Button()
        Me.Btn_Border = New System.Windows.Forms.Button()
        Me.btn_properties = New System.Windows.Forms.Button()
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_Close = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton_Help = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator_Alignment = New System.Windows.Forms.ToolStripSeparator()
        Me.tool_send_to_front = New System.Windows.Forms.ToolStripButton()
        Me.tool_send_to_back = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tool_location = New System.Windows.Forms.ToolStripButton()
        Me.Tool_Alignment = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Btn_left = New System.Windows.Forms.Button()
        Me.Btn_right = New System.Windows.Forms.Button()
        Me.Btn_down = New System.Windows.Forms.Button()
        Me.btn_up = New System.Windows.Forms.Button()
        Me.Co_ordinate_label = New System.Windows.Forms.Label()
        Me.can_grow = New System.Windows.Forms.CheckBox()
        Me.can_shrink = New System.Windows.Forms.CheckBox()
        CType(Me.Ruler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Work_page.SuspendLayout()
        Me.Work_Area.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'V_Scroll
        '
        Me.V_Scroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_Scroll.Enabled = False
        Me.V_Scroll.Location = New System.Drawing.Point(957, 54)
        Me.V_Scroll.Maximum = 1000
        Me.V_Scroll.Name = "V_Scroll"
        Me.V_Scroll.Size = New System.Drawing.Size(21, 480)
        Me.V_Scroll.SmallChange = 10
        Me.V_Scroll.TabIndex = 12
        '
        'Ruler
        '
        Me.Ruler.BackColor = System.Drawing.Color.White
        Me.Ruler.Image = CType(resources.GetObject("Ruler.Image"), System.Drawing.Image)
        Me.Ruler.Location = New System.Drawing.Point(131, 53)
        Me.Ruler.Name = "Ruler"
        Me.Ruler.Size = New System.Drawing.Size(3103, 16)
        Me.Ruler.TabIndex = 65
        Me.Ruler.TabStop = False
        '
        'Work_page
        '
        Me.Work_page.BackColor = System.Drawing.Color.LightGray
        Me.Work_page.Controls.Add(Me.Work_Area)
        Me.Work_page.Location = New System.Drawing.Point(131, 68)
        Me.Work_page.Name = "Work_page"
        Me.Work_page.Size = New System.Drawing.Size(844, 567)
        Me.Work_page.TabIndex = 68
        '
        'Work_Area
        '
        Me.Work_Area.BackColor = System.Drawing.Color.White
        Me.Work_Area.Controls.Add(Me.Header10)
        Me.Work_Area.Controls.Add(Me.Header8)
        Me.Work_Area.Controls.Add(Me.Header9)
        Me.Work_Area.Controls.Add(Me.snap_live_H)
        Me.Work_Area.Controls.Add(Me.snap_live_V)
        Me.Work_Area.Controls.Add(Me.Header7)
        Me.Work_Area.Controls.Add(Me.Header5)
        Me.Work_Area.Controls.Add(Me.Header4)
        Me.Work_Area.Controls.Add(Me.Header3)
        Me.Work_Area.Controls.Add(Me.Header2)
        Me.Work_Area.Controls.Add(Me.Header1)
        Me.Work_Area.Controls.Add(Me.Header6)
        Me.Work_Area.Controls.Add(Me.Header25)
        Me.Work_Area.Controls.Add(Me.Header24)
        Me.Work_Area.Controls.Add(Me.Header23)
        Me.Work_Area.Controls.Add(Me.Header22)
        Me.Work_Area.Controls.Add(Me.Header21)
        Me.Work_Area.Controls.Add(Me.Header20)
        Me.Work_Area.Controls.Add(Me.Header19)
        Me.Work_Area.Controls.Add(Me.Header18)
        Me.Work_Area.Controls.Add(Me.Header17)
        Me.Work_Area.Controls.Add(Me.Header15)
        Me.Work_Area.Controls.Add(Me.Header14)
        Me.Work_Area.Controls.Add(Me.Header13)
        Me.Work_Area.Controls.Add(Me.Header12)
        Me.Work_Area.Controls.Add(Me.Header16)
        Me.Work_Area.Controls.Add(Me.Header11)
        Me.Work_Area.Location = New System.Drawing.Point(15, 22)
        Me.Work_Area.Name = "Work_Area"
        Me.Work_Area.Size = New System.Drawing.Size(844, 413)
        Me.Work_Area.TabIndex = 64
        '
        'Header10
        '
        Me.Header10.BackColor = System.Drawing.Color.White
        Me.Header10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header10.Location = New System.Drawing.Point(208, 377)
        Me.Header10.Name = "Header10"
        Me.Header10.Size = New System.Drawing.Size(200, 20)
        Me.Header10.TabIndex = 43
        Me.Header10.Tag = "FRAME"
        Me.Header10.Visible = False
        '
        'Header8
        '
        Me.Header8.BackColor = System.Drawing.Color.White
        Me.Header8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header8.Location = New System.Drawing.Point(208, 316)
        Me.Header8.Name = "Header8"
        Me.Header8.Size = New System.Drawing.Size(200, 20)
        Me.Header8.TabIndex = 41
        Me.Header8.Tag = "FRAME"
        Me.Header8.Visible = False
        '
        'Header9
        '
        Me.Header9.BackColor = System.Drawing.Color.White
        Me.Header9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header9.Location = New System.Drawing.Point(208, 344)
        Me.Header9.Name = "Header9"
        Me.Header9.Size = New System.Drawing.Size(200, 20)
        Me.Header9.TabIndex = 44
        Me.Header9.Tag = "FRAME"
        Me.Header9.Visible = False
        '
        'snap_live_H
        '
        Me.snap_live_H.BackColor = System.Drawing.Color.Navy
        Me.snap_live_H.Location = New System.Drawing.Point(691, 105)
        Me.snap_live_H.Name = "snap_live_H"
        Me.snap_live_H.Size = New System.Drawing.Size(98, 1)
        Me.snap_live_H.TabIndex = 94
        Me.snap_live_H.Text = "Label1"
        Me.snap_live_H.Visible = False
        '
        'snap_live_V
        '
        Me.snap_live_V.BackColor = System.Drawing.Color.Navy
        Me.snap_live_V.Location = New System.Drawing.Point(749, 18)
        Me.snap_live_V.Name = "snap_live_V"
        Me.snap_live_V.Size = New System.Drawing.Size(1, 126)
        Me.snap_live_V.TabIndex = 93
        Me.snap_live_V.Text = "Label1"
        Me.snap_live_V.Visible = False
        '
        'Header7
        '
        Me.Header7.BackColor = System.Drawing.Color.White
        Me.Header7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header7.Location = New System.Drawing.Point(208, 293)
        Me.Header7.Name = "Header7"
        Me.Header7.Size = New System.Drawing.Size(200, 20)
        Me.Header7.TabIndex = 57
        Me.Header7.Tag = "FRAME"
        Me.Header7.Text = " "
        Me.Header7.Visible = False
        '
        'Header5
        '
        Me.Header5.BackColor = System.Drawing.Color.White
        Me.Header5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header5.Location = New System.Drawing.Point(3, 153)
        Me.Header5.Name = "Header5"
        Me.Header5.Size = New System.Drawing.Size(146, 22)
        Me.Header5.TabIndex = 49
        Me.Header5.Tag = "LABEL"
        Me.Header5.Visible = False
        '
        'Header4
        '
        Me.Header4.BackColor = System.Drawing.Color.White
        Me.Header4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header4.Location = New System.Drawing.Point(3, 131)
        Me.Header4.Name = "Header4"
        Me.Header4.Size = New System.Drawing.Size(146, 22)
        Me.Header4.TabIndex = 48
        Me.Header4.Tag = "LABEL"
        Me.Header4.Visible = False
        '
        'Header3
        '
        Me.Header3.BackColor = System.Drawing.Color.White
        Me.Header3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header3.Location = New System.Drawing.Point(3, 109)
        Me.Header3.Name = "Header3"
        Me.Header3.Size = New System.Drawing.Size(146, 22)
        Me.Header3.TabIndex = 47
        Me.Header3.Tag = "LABEL"
        Me.Header3.Visible = False
        '
        'Header2
        '
        Me.Header2.BackColor = System.Drawing.Color.White
        Me.Header2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header2.Location = New System.Drawing.Point(3, 87)
        Me.Header2.Name = "Header2"
        Me.Header2.Size = New System.Drawing.Size(146, 22)
        Me.Header2.TabIndex = 46
        Me.Header2.Tag = "LABEL"
        Me.Header2.Visible = False
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.White
        Me.Header1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header1.Location = New System.Drawing.Point(3, 65)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(146, 22)
        Me.Header1.TabIndex = 45
        Me.Header1.Tag = "LABEL"
        Me.Header1.Visible = False
        '
        'Header6
        '
        Me.Header6.BackColor = System.Drawing.Color.White
        Me.Header6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header6.Location = New System.Drawing.Point(208, 265)
        Me.Header6.Name = "Header6"
        Me.Header6.Size = New System.Drawing.Size(200, 20)
        Me.Header6.TabIndex = 42
        Me.Header6.Tag = "FRAME"
        Me.Header6.Visible = False
        '
        'Header25
        '
        Me.Header25.BackColor = System.Drawing.Color.Black
        Me.Header25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header25.Location = New System.Drawing.Point(668, 67)
        Me.Header25.Name = "Header25"
        Me.Header25.Size = New System.Drawing.Size(5, 20)
        Me.Header25.TabIndex = 25
        Me.Header25.Tag = "VLINE"
        Me.Header25.Visible = False
        '
        'Header24
        '
        Me.Header24.BackColor = System.Drawing.Color.Black
        Me.Header24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header24.Location = New System.Drawing.Point(657, 67)
        Me.Header24.Name = "Header24"
        Me.Header24.Size = New System.Drawing.Size(5, 20)
        Me.Header24.TabIndex = 24
        Me.Header24.Tag = "VLINE"
        Me.Header24.Visible = False
        '
        'Header23
        '
        Me.Header23.BackColor = System.Drawing.Color.Black
        Me.Header23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header23.Location = New System.Drawing.Point(646, 67)
        Me.Header23.Name = "Header23"
        Me.Header23.Size = New System.Drawing.Size(5, 20)
        Me.Header23.TabIndex = 23
        Me.Header23.Tag = "VLINE"
        Me.Header23.Visible = False
        '
        'Header22
        '
        Me.Header22.BackColor = System.Drawing.Color.Black
        Me.Header22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header22.Location = New System.Drawing.Point(635, 67)
        Me.Header22.Name = "Header22"
        Me.Header22.Size = New System.Drawing.Size(5, 20)
        Me.Header22.TabIndex = 22
        Me.Header22.Tag = "VLINE"
        Me.Header22.Visible = False
        '
        'Header21
        '
        Me.Header21.BackColor = System.Drawing.Color.Black
        Me.Header21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header21.Location = New System.Drawing.Point(624, 67)
        Me.Header21.Name = "Header21"
        Me.Header21.Size = New System.Drawing.Size(5, 20)
        Me.Header21.TabIndex = 21
        Me.Header21.Tag = "VLINE"
        Me.Header21.Visible = False
        '
        'Header20
        '
        Me.Header20.BackColor = System.Drawing.Color.Black
        Me.Header20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header20.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header20.Location = New System.Drawing.Point(613, 67)
        Me.Header20.Name = "Header20"
        Me.Header20.Size = New System.Drawing.Size(5, 20)
        Me.Header20.TabIndex = 20
        Me.Header20.Tag = "VLINE"
        Me.Header20.Visible = False
        '
        'Header19
        '
        Me.Header19.BackColor = System.Drawing.Color.Black
        Me.Header19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header19.Location = New System.Drawing.Point(602, 67)
        Me.Header19.Name = "Header19"
        Me.Header19.Size = New System.Drawing.Size(5, 20)
        Me.Header19.TabIndex = 19
        Me.Header19.Tag = "VLINE"
        Me.Header19.Visible = False
        '
        'Header18
        '
        Me.Header18.BackColor = System.Drawing.Color.Black
        Me.Header18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header18.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header18.Location = New System.Drawing.Point(591, 67)
        Me.Header18.Name = "Header18"
        Me.Header18.Size = New System.Drawing.Size(5, 20)
        Me.Header18.TabIndex = 18
        Me.Header18.Tag = "VLINE"
        Me.Header18.Visible = False
        '
        'Header17
        '
        Me.Header17.BackColor = System.Drawing.Color.Black
        Me.Header17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header17.Location = New System.Drawing.Point(577, 67)
        Me.Header17.Name = "Header17"
        Me.Header17.Size = New System.Drawing.Size(5, 20)
        Me.Header17.TabIndex = 17
        Me.Header17.Tag = "VLINE"
        Me.Header17.Visible = False
        '
        'Header15
        '
        Me.Header15.BackColor = System.Drawing.Color.Black
        Me.Header15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header15.Location = New System.Drawing.Point(208, 242)
        Me.Header15.Name = "Header15"
        Me.Header15.Size = New System.Drawing.Size(219, 5)
        Me.Header15.TabIndex = 24
        Me.Header15.Tag = "HLINE"
        Me.Header15.Visible = False
        '
        'Header14
        '
        Me.Header14.BackColor = System.Drawing.Color.Black
        Me.Header14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header14.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header14.Location = New System.Drawing.Point(208, 229)
        Me.Header14.Name = "Header14"
        Me.Header14.Size = New System.Drawing.Size(219, 5)
        Me.Header14.TabIndex = 23
        Me.Header14.Tag = "HLINE"
        Me.Header14.Visible = False
        '
        'Header13
        '
        Me.Header13.BackColor = System.Drawing.Color.Black
        Me.Header13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header13.Location = New System.Drawing.Point(208, 212)
        Me.Header13.Name = "Header13"
        Me.Header13.Size = New System.Drawing.Size(219, 5)
        Me.Header13.TabIndex = 22
        Me.Header13.Tag = "HLINE"
        Me.Header13.Visible = False
        '
        'Header12
        '
        Me.Header12.BackColor = System.Drawing.Color.Black
        Me.Header12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header12.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header12.Location = New System.Drawing.Point(208, 196)
        Me.Header12.Name = "Header12"
        Me.Header12.Size = New System.Drawing.Size(219, 5)
        Me.Header12.TabIndex = 21
        Me.Header12.Tag = "HLINE"
        Me.Header12.Visible = False
        '
        'Header16
        '
        Me.Header16.BackColor = System.Drawing.Color.Black
        Me.Header16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header16.Location = New System.Drawing.Point(566, 67)
        Me.Header16.Name = "Header16"
        Me.Header16.Size = New System.Drawing.Size(5, 20)
        Me.Header16.TabIndex = 16
        Me.Header16.Tag = "VLINE"
        Me.Header16.Visible = False
        '
        'Header11
        '
        Me.Header11.BackColor = System.Drawing.Color.Black
        Me.Header11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header11.Location = New System.Drawing.Point(208, 176)
        Me.Header11.Name = "Header11"
        Me.Header11.Size = New System.Drawing.Size(219, 5)
        Me.Header11.TabIndex = 12
        Me.Header11.Tag = "HLINE"
        Me.Header11.Visible = False
        '
        'H_Scroll
        '
        Me.H_Scroll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H_Scroll.Enabled = False
        Me.H_Scroll.Location = New System.Drawing.Point(132, 0)
        Me.H_Scroll.Name = "H_Scroll"
        Me.H_Scroll.Size = New System.Drawing.Size(849, 21)
        Me.H_Scroll.TabIndex = 13
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Z_Order)
        Me.Panel1.Controls.Add(Me.H_Scroll)
        Me.Panel1.Location = New System.Drawing.Point(-1, 534)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1016, 86)
        Me.Panel1.TabIndex = 71
        '
        'Z_Order
        '
        Me.Z_Order.FormattingEnabled = True
        Me.Z_Order.Location = New System.Drawing.Point(26, -9)
        Me.Z_Order.Name = "Z_Order"
        Me.Z_Order.Size = New System.Drawing.Size(83, 43)
        Me.Z_Order.Sorted = True
        Me.Z_Order.TabIndex = 113
        Me.Z_Order.Visible = False
        '
        'btn_label
        '
        Me.btn_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_label.Image = CType(resources.GetObject("btn_label.Image"), System.Drawing.Image)
        Me.btn_label.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_label.Location = New System.Drawing.Point(15, 131)
        Me.btn_label.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_label.Name = "btn_label"
        Me.btn_label.Size = New System.Drawing.Size(110, 43)
        Me.btn_label.TabIndex = 0
        Me.btn_label.Text = "Label"
        Me.btn_label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_label.UseVisualStyleBackColor = True
        '
        'btn_Vline
        '
        Me.btn_Vline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Vline.Image = CType(resources.GetObject("btn_Vline.Image"), System.Drawing.Image)
        Me.btn_Vline.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Vline.Location = New System.Drawing.Point(15, 182)
        Me.btn_Vline.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Vline.Name = "btn_Vline"
        Me.btn_Vline.Size = New System.Drawing.Size(110, 43)
        Me.btn_Vline.TabIndex = 1
        Me.btn_Vline.Text = "V Line"
        Me.btn_Vline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Vline.UseVisualStyleBackColor = True
        '
        'btn_Hline
        '
        Me.btn_Hline.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Hline.Image = CType(resources.GetObject("btn_Hline.Image"), System.Drawing.Image)
        Me.btn_Hline.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Hline.Location = New System.Drawing.Point(15, 233)
        Me.btn_Hline.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Hline.Name = "btn_Hline"
        Me.btn_Hline.Size = New System.Drawing.Size(110, 43)
        Me.btn_Hline.TabIndex = 2
        Me.btn_Hline.Text = "H Line"
        Me.btn_Hline.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Hline.UseVisualStyleBackColor = True
        '
        'Btn_Border
        '
        Me.Btn_Border.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Border.Image = CType(resources.GetObject("Btn_Border.Image"), System.Drawing.Image)
        Me.Btn_Border.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Border.Location = New System.Drawing.Point(15, 284)
        Me.Btn_Border.Margin = New System.Windows.Forms.Padding(4)
        Me.Btn_Border.Name = "Btn_Border"
        Me.Btn_Border.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Border.TabIndex = 3
        Me.Btn_Border.Text = "Frame"
        Me.Btn_Border.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Border.UseVisualStyleBackColor = True
        '
        'btn_properties
        '
        Me.btn_properties.Enabled = False
        Me.btn_properties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_properties.Image = CType(resources.GetObject("btn_properties.Image"), System.Drawing.Image)
        Me.btn_properties.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_properties.Location = New System.Drawing.Point(15, 335)
        Me.btn_properties.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_properties.Name = "btn_properties"
        Me.btn_properties.Size = New System.Drawing.Size(110, 43)
        Me.btn_properties.TabIndex = 4
        Me.btn_properties.Text = "Properties"
        Me.btn_properties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_properties.UseVisualStyleBackColor = True
        '
        'btn_remove
        '
        Me.btn_remove.Enabled = False
        Me.btn_remove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_remove.Image = CType(resources.GetObject("btn_remove.Image"), System.Drawing.Image)
        Me.btn_remove.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_remove.Location = New System.Drawing.Point(15, 427)
        Me.btn_remove.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(110, 43)
        Me.btn_remove.TabIndex = 5
        Me.btn_remove.Text = "Remove"
        Me.btn_remove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_remove.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_Close, Me.ToolStripSeparator5, Me.ToolStripButton_Help, Me.ToolStripSeparator_Alignment, Me.tool_send_to_front, Me.tool_send_to_back, Me.ToolStripSeparator3, Me.tool_location, Me.Tool_Alignment})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(978, 54)
        Me.ToolStrip1.TabIndex = 72
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_Close
        '
        Me.ToolStripButton_Close.AutoSize = False
        Me.ToolStripButton_Close.Image = CType(resources.GetObject("ToolStripButton_Close.Image"), System.Drawing.Image)
        Me.ToolStripButton_Close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Close.Name = "ToolStripButton_Close"
        Me.ToolStripButton_Close.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Close.Text = "&Close"
        Me.ToolStripButton_Close.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton_Help
        '
        Me.ToolStripButton_Help.AutoSize = False
        Me.ToolStripButton_Help.Image = CType(resources.GetObject("ToolStripButton_Help.Image"), System.Drawing.Image)
        Me.ToolStripButton_Help.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_Help.Name = "ToolStripButton_Help"
        Me.ToolStripButton_Help.Size = New System.Drawing.Size(58, 51)
        Me.ToolStripButton_Help.Text = "&Help"
        Me.ToolStripButton_Help.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator_Alignment
        '
        Me.ToolStripSeparator_Alignment.Margin = New System.Windows.Forms.Padding(560, 0, 0, 0)
        Me.ToolStripSeparator_Alignment.Name = "ToolStripSeparator_Alignment"
        Me.ToolStripSeparator_Alignment.Size = New System.Drawing.Size(6, 54)
        '
        'tool_send_to_front
        '
        Me.tool_send_to_front.AutoSize = False
        Me.tool_send_to_front.Enabled = False
        Me.tool_send_to_front.Image = CType(resources.GetObject("tool_send_to_front.Image"), System.Drawing.Image)
        Me.tool_send_to_front.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_send_to_front.Name = "tool_send_to_front"
        Me.tool_send_to_front.Size = New System.Drawing.Size(58, 51)
        Me.tool_send_to_front.Text = "&Front"
        Me.tool_send_to_front.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_send_to_front.ToolTipText = "Bring object to front"
        '
        'tool_send_to_back
        '
        Me.tool_send_to_back.AutoSize = False
        Me.tool_send_to_back.Enabled = False
        Me.tool_send_to_back.Image = CType(resources.GetObject("tool_send_to_back.Image"), System.Drawing.Image)
        Me.tool_send_to_back.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_send_to_back.Name = "tool_send_to_back"
        Me.tool_send_to_back.Size = New System.Drawing.Size(58, 51)
        Me.tool_send_to_back.Text = "Bac&k"
        Me.tool_send_to_back.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_send_to_back.ToolTipText = "Send object to back"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 54)
        '
        'tool_location
        '
        Me.tool_location.AutoSize = False
        Me.tool_location.Enabled = False
        Me.tool_location.Image = CType(resources.GetObject("tool_location.Image"), System.Drawing.Image)
        Me.tool_location.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tool_location.Name = "tool_location"
        Me.tool_location.Size = New System.Drawing.Size(58, 51)
        Me.tool_location.Text = "&Location"
        Me.tool_location.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tool_location.ToolTipText = "Data entry to set object position"
        '
        'Tool_Alignment
        '
        Me.Tool_Alignment.AutoSize = False
        Me.Tool_Alignment.Enabled = False
        Me.Tool_Alignment.Image = CType(resources.GetObject("Tool_Alignment.Image"), System.Drawing.Image)
        Me.Tool_Alignment.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Tool_Alignment.Name = "Tool_Alignment"
        Me.Tool_Alignment.Size = New System.Drawing.Size(62, 51)
        Me.Tool_Alignment.Text = "&Alignment"
        Me.Tool_Alignment.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Tool_Alignment.ToolTipText = "Align ojects to a selected object"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Btn_Border)
        Me.Panel2.Controls.Add(Me.btn_remove)
        Me.Panel2.Controls.Add(Me.btn_Hline)
        Me.Panel2.Controls.Add(Me.Btn_left)
        Me.Panel2.Controls.Add(Me.btn_Vline)
        Me.Panel2.Controls.Add(Me.btn_properties)
        Me.Panel2.Controls.Add(Me.btn_label)
        Me.Panel2.Controls.Add(Me.Btn_right)
        Me.Panel2.Controls.Add(Me.Btn_down)
        Me.Panel2.Controls.Add(Me.btn_up)
        Me.Panel2.Controls.Add(Me.Co_ordinate_label)
        Me.Panel2.Location = New System.Drawing.Point(-4, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(137, 525)
        Me.Panel2.TabIndex = 73
        '
        'Btn_left
        '
        Me.Btn_left.Enabled = False
        Me.Btn_left.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_left.Image = CType(resources.GetObject("Btn_left.Image"), System.Drawing.Image)
        Me.Btn_left.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_left.Location = New System.Drawing.Point(15, 54)
        Me.Btn_left.Name = "Btn_left"
        Me.Btn_left.Size = New System.Drawing.Size(33, 35)
        Me.Btn_left.TabIndex = 8
        Me.Btn_left.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_left.UseVisualStyleBackColor = True
        '
        'Btn_right
        '
        Me.Btn_right.Enabled = False
        Me.Btn_right.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_right.Image = CType(resources.GetObject("Btn_right.Image"), System.Drawing.Image)
        Me.Btn_right.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_right.Location = New System.Drawing.Point(92, 54)
        Me.Btn_right.Name = "Btn_right"
        Me.Btn_right.Size = New System.Drawing.Size(33, 35)
        Me.Btn_right.TabIndex = 9
        Me.Btn_right.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_right.UseVisualStyleBackColor = True
        '
        'Btn_down
        '
        Me.Btn_down.Enabled = False
        Me.Btn_down.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_down.Image = CType(resources.GetObject("Btn_down.Image"), System.Drawing.Image)
        Me.Btn_down.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_down.Location = New System.Drawing.Point(54, 78)
        Me.Btn_down.Name = "Btn_down"
        Me.Btn_down.Size = New System.Drawing.Size(33, 35)
        Me.Btn_down.TabIndex = 7
        Me.Btn_down.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_down.UseVisualStyleBackColor = True
        '
        'btn_up
        '
        Me.btn_up.Enabled = False
        Me.btn_up.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_up.Image = CType(resources.GetObject("btn_up.Image"), System.Drawing.Image)
        Me.btn_up.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_up.Location = New System.Drawing.Point(54, 37)
        Me.btn_up.Name = "btn_up"
        Me.btn_up.Size = New System.Drawing.Size(33, 35)
        Me.btn_up.TabIndex = 6
        Me.btn_up.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_up.UseVisualStyleBackColor = True
        '
        'Co_ordinate_label
        '
        Me.Co_ordinate_label.BackColor = System.Drawing.SystemColors.Control
        Me.Co_ordinate_label.Location = New System.Drawing.Point(17, 15)
        Me.Co_ordinate_label.Name = "Co_ordinate_label"
        Me.Co_ordinate_label.Size = New System.Drawing.Size(109, 16)
        Me.Co_ordinate_label.TabIndex = 70
        Me.Co_ordinate_label.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'can_grow
        '
        Me.can_grow.AutoSize = True
        Me.can_grow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.can_grow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.can_grow.Location = New System.Drawing.Point(486, 27)
        Me.can_grow.Name = "can_grow"
        Me.can_grow.Size = New System.Drawing.Size(85, 20)
        Me.can_grow.TabIndex = 10
        Me.can_grow.Text = "Can Grow"
        Me.can_grow.UseVisualStyleBackColor = False
        '
        'can_shrink
        '
        Me.can_shrink.AutoSize = True
        Me.can_shrink.BackColor = System.Drawing.Color.WhiteSmoke
        Me.can_shrink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.can_shrink.Location = New System.Drawing.Point(577, 27)
        Me.can_shrink.Name = "can_shrink"
        Me.can_shrink.Size = New System.Drawing.Size(91, 20)
        Me.can_shrink.TabIndex = 11
        Me.can_shrink.Text = "Can Shrink"
        Me.can_shrink.UseVisualStyleBackColor = False
        '
        'Report_Section_Sub_Header
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkCyan
        Me.ClientSize = New System.Drawing.Size(978, 562)
        Me.Controls.Add(Me.can_shrink)
        Me.Controls.Add(Me.can_grow)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.V_Scroll)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Ruler)
        Me.Controls.Add(Me.Work_page)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Report_Section_Sub_Header"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "75"
        Me.Text = "Sub Report Header"
        CType(Me.Ruler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Work_page.ResumeLayout(False)
        Me.Work_Area.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents V_Scroll As System.Windows.Forms.VScrollBar
    Friend WithEvents Ruler As System.Windows.Forms.PictureBox
    Friend WithEvents Work_page As System.Windows.Forms.Panel
    Friend WithEvents Work_Area As System.Windows.Forms.Panel
    Friend WithEvents snap_live_H As System.Windows.Forms.Label
    Friend WithEvents snap_live_V As System.Windows.Forms.Label
    Friend WithEvents Header7 As System.Windows.Forms.Label
    Friend WithEvents Header5 As System.Windows.Forms.Label
    Friend WithEvents Header4 As System.Windows.Forms.Label
    Friend WithEvents Header3 As System.Windows.Forms.Label
    Friend WithEvents Header2 As System.Windows.Forms.Label
    Friend WithEvents Header1 As System.Windows.Forms.Label
    Friend WithEvents Header9 As System.Windows.Forms.Label
    Friend WithEvents Header10 As System.Windows.Forms.Label
    Friend WithEvents Header6 As System.Windows.Forms.Label
    Friend WithEvents Header8 As System.Windows.Forms.Label
    Friend WithEvents Header25 As System.Windows.Forms.Label
    Friend WithEvents Header24 As System.Windows.Forms.Label
    Friend WithEvents Header23 As System.Windows.Forms.Label
    Friend WithEvents Header22 As System.Windows.Forms.Label
    Friend WithEvents Header21 As System.Windows.Forms.Label
    Friend WithEvents Header20 As System.Windows.Forms.Label
    Friend WithEvents Header19 As System.Windows.Forms.Label
    Friend WithEvents Header18 As System.Windows.Forms.Label
    Friend WithEvents Header17 As System.Windows.Forms.Label
    Friend WithEvents Header15 As System.Windows.Forms.Label
    Friend WithEvents Header14 As System.Windows.Forms.Label
    Friend WithEvents Header13 As System.Windows.Forms.Label
    Friend WithEvents Header12 As System.Windows.Forms.Label
    Friend WithEvents Header16 As System.Windows.Forms.Label
    Friend WithEvents Header11 As System.Windows.Forms.Label
    Friend WithEvents H_Scroll As System.Windows.Forms.HScrollBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_label As System.Windows.Forms.Button
    Friend WithEvents btn_Vline As System.Windows.Forms.Button
    Friend WithEvents btn_Hline As System.Windows.Forms.Button
    Friend WithEvents Btn_Border As System.Windows.Forms.Button
    Friend WithEvents btn_properties As System.Windows.Forms.Button
    Friend WithEvents btn_remove As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton_Close As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton_Help As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator_Alignment As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tool_send_to_front As System.Windows.Forms.ToolStripButton
    Friend WithEvents tool_send_to_back As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tool_location As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tool_Alignment As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Co_ordinate_label As System.Windows.Forms.Label
    Friend WithEvents Btn_left As System.Windows.Forms.Button
    Friend WithEvents Btn_right As System.Windows.Forms.Button
    Friend WithEvents Btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents Z_Order As System.Windows.Forms.ListBox
    Friend WithEvents can_grow As System.Windows.Forms.CheckBox
    Friend WithEvents can_shrink As System.Windows.Forms.CheckBox
End Class
