<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mapping_Table
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mapping_Table))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.TextBox87 = New System.Windows.Forms.TextBox()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.TextBox89 = New System.Windows.Forms.TextBox()
        Me.TextBox90 = New System.Windows.Forms.TextBox()
        Me.TextBox91 = New System.Windows.Forms.TextBox()
        Me.TextBox92 = New System.Windows.Forms.TextBox()
        Me.TextBox93 = New System.Windows.Forms.TextBox()
        Me.TextBox94 = New System.Windows.Forms.TextBox()
        Me.TextBox95 = New System.Windows.Forms.TextBox()
        Me.TextBox96 = New System.Windows.Forms.TextBox()
        Me.TextBox97 = New System.Windows.Forms.TextBox()
        Me.TextBox98 = New System.Windows.Forms.TextBox()
        Me.TextBox99 = New System.Windows.Forms.TextBox()
        Me.Btn_help = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Btn_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(33, 33)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(46, 22)
        Me.TextBox1.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(85, 33)
        Me.TextBox2.MaxLength = 3
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(46, 22)
        Me.TextBox2.TabIndex = 1
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(137, 33)
        Me.TextBox3.MaxLength = 3
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(46, 22)
        Me.TextBox3.TabIndex = 2
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(189, 33)
        Me.TextBox4.MaxLength = 3
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(46, 22)
        Me.TextBox4.TabIndex = 3
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(241, 33)
        Me.TextBox5.MaxLength = 3
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(46, 22)
        Me.TextBox5.TabIndex = 4
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(293, 33)
        Me.TextBox6.MaxLength = 3
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(46, 22)
        Me.TextBox6.TabIndex = 5
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(345, 33)
        Me.TextBox7.MaxLength = 3
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(46, 22)
        Me.TextBox7.TabIndex = 6
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(397, 33)
        Me.TextBox8.MaxLength = 3
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(46, 22)
        Me.TextBox8.TabIndex = 7
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(449, 33)
        Me.TextBox9.MaxLength = 3
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(46, 22)
        Me.TextBox9.TabIndex = 8
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(501, 33)
        Me.TextBox10.MaxLength = 3
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(46, 22)
        Me.TextBox10.TabIndex = 9
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(553, 33)
        Me.TextBox11.MaxLength = 3
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(46, 22)
        Me.TextBox11.TabIndex = 10
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(33, 62)
        Me.TextBox12.MaxLength = 3
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(46, 22)
        Me.TextBox12.TabIndex = 11
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(85, 62)
        Me.TextBox13.MaxLength = 3
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(46, 22)
        Me.TextBox13.TabIndex = 12
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(137, 62)
        Me.TextBox14.MaxLength = 3
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(46, 22)
        Me.TextBox14.TabIndex = 13
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(189, 62)
        Me.TextBox15.MaxLength = 3
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(46, 22)
        Me.TextBox15.TabIndex = 14
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(241, 62)
        Me.TextBox16.MaxLength = 3
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(46, 22)
        Me.TextBox16.TabIndex = 15
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(293, 62)
        Me.TextBox17.MaxLength = 3
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(46, 22)
        Me.TextBox17.TabIndex = 16
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(345, 62)
        Me.TextBox18.MaxLength = 3
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(46, 22)
        Me.TextBox18.TabIndex = 17
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(397, 62)
        Me.TextBox19.MaxLength = 3
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(46, 22)
        Me.TextBox19.TabIndex = 18
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(449, 62)
        Me.TextBox20.MaxLength = 3
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(46, 22)
        Me.TextBox20.TabIndex = 19
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(501, 62)
        Me.TextBox21.MaxLength = 3
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(46, 22)
        Me.TextBox21.TabIndex = 20
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(553, 62)
        Me.TextBox22.MaxLength = 3
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(46, 22)
        Me.TextBox22.TabIndex = 21
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(33, 90)
        Me.TextBox23.MaxLength = 3
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(46, 22)
        Me.TextBox23.TabIndex = 22
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(85, 90)
        Me.TextBox24.MaxLength = 3
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(46, 22)
        Me.TextBox24.TabIndex = 23
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(137, 90)
        Me.TextBox25.MaxLength = 3
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(46, 22)
        Me.TextBox25.TabIndex = 24
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(189, 90)
        Me.TextBox26.MaxLength = 3
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(46, 22)
        Me.TextBox26.TabIndex = 25
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(241, 90)
        Me.TextBox27.MaxLength = 3
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(46, 22)
        Me.TextBox27.TabIndex = 26
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(293, 90)
        Me.TextBox28.MaxLength = 3
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(46, 22)
        Me.TextBox28.TabIndex = 27
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(345, 90)
        Me.TextBox29.MaxLength = 3
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(46, 22)
        Me.TextBox29.TabIndex = 28
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(397, 90)
        Me.TextBox30.MaxLength = 3
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(46, 22)
        Me.TextBox30.TabIndex = 29
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(449, 90)
        Me.TextBox31.MaxLength = 3
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(46, 22)
        Me.TextBox31.TabIndex = 30
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(501, 90)
        Me.TextBox32.MaxLength = 3
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(46, 22)
        Me.TextBox32.TabIndex = 31
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(553, 90)
        Me.TextBox33.MaxLength = 3
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(46, 22)
        Me.TextBox33.TabIndex = 32
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(33, 118)
        Me.TextBox34.MaxLength = 3
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(46, 22)
        Me.TextBox34.TabIndex = 33
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(85, 118)
        Me.TextBox35.MaxLength = 3
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(46, 22)
        Me.TextBox35.TabIndex = 34
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(137, 118)
        Me.TextBox36.MaxLength = 3
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(46, 22)
        Me.TextBox36.TabIndex = 35
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(189, 118)
        Me.TextBox37.MaxLength = 3
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(46, 22)
        Me.TextBox37.TabIndex = 36
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(241, 118)
        Me.TextBox38.MaxLength = 3
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(46, 22)
        Me.TextBox38.TabIndex = 37
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(293, 118)
        Me.TextBox39.MaxLength = 3
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(46, 22)
        Me.TextBox39.TabIndex = 38
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(345, 118)
        Me.TextBox40.MaxLength = 3
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(46, 22)
        Me.TextBox40.TabIndex = 39
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(397, 118)
        Me.TextBox41.MaxLength = 3
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(46, 22)
        Me.TextBox41.TabIndex = 40
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(449, 118)
        Me.TextBox42.MaxLength = 3
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(46, 22)
        Me.TextBox42.TabIndex = 41
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(501, 118)
        Me.TextBox43.MaxLength = 3
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(46, 22)
        Me.TextBox43.TabIndex = 42
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(553, 118)
        Me.TextBox44.MaxLength = 3
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(46, 22)
        Me.TextBox44.TabIndex = 43
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(33, 146)
        Me.TextBox45.MaxLength = 3
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(46, 22)
        Me.TextBox45.TabIndex = 44
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(85, 146)
        Me.TextBox46.MaxLength = 3
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(46, 22)
        Me.TextBox46.TabIndex = 45
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(137, 146)
        Me.TextBox47.MaxLength = 3
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(46, 22)
        Me.TextBox47.TabIndex = 46
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(189, 146)
        Me.TextBox48.MaxLength = 3
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(46, 22)
        Me.TextBox48.TabIndex = 47
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(241, 146)
        Me.TextBox49.MaxLength = 3
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(46, 22)
        Me.TextBox49.TabIndex = 48
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(293, 146)
        Me.TextBox50.MaxLength = 3
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(46, 22)
        Me.TextBox50.TabIndex = 49
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(345, 146)
        Me.TextBox51.MaxLength = 3
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(46, 22)
        Me.TextBox51.TabIndex = 50
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(397, 146)
        Me.TextBox52.MaxLength = 3
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(46, 22)
        Me.TextBox52.TabIndex = 51
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(449, 146)
        Me.TextBox53.MaxLength = 3
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(46, 22)
        Me.TextBox53.TabIndex = 52
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(501, 146)
        Me.TextBox54.MaxLength = 3
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(46, 22)
        Me.TextBox54.TabIndex = 53
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(553, 146)
        Me.TextBox55.MaxLength = 3
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(46, 22)
        Me.TextBox55.TabIndex = 54
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(33, 174)
        Me.TextBox56.MaxLength = 3
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(46, 22)
        Me.TextBox56.TabIndex = 55
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(85, 174)
        Me.TextBox57.MaxLength = 3
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(46, 22)
        Me.TextBox57.TabIndex = 56
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(137, 174)
        Me.TextBox58.MaxLength = 3
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(46, 22)
        Me.TextBox58.TabIndex = 57
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(189, 174)
        Me.TextBox59.MaxLength = 3
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(46, 22)
        Me.TextBox59.TabIndex = 58
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(241, 174)
        Me.TextBox60.MaxLength = 3
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(46, 22)
        Me.TextBox60.TabIndex = 59
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(293, 174)
        Me.TextBox61.MaxLength = 3
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(46, 22)
        Me.TextBox61.TabIndex = 60
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(345, 174)
        Me.TextBox62.MaxLength = 3
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(46, 22)
        Me.TextBox62.TabIndex = 61
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(397, 174)
        Me.TextBox63.MaxLength = 3
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(46, 22)
        Me.TextBox63.TabIndex = 62
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(449, 174)
        Me.TextBox64.MaxLength = 3
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(46, 22)
        Me.TextBox64.TabIndex = 63
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(501, 174)
        Me.TextBox65.MaxLength = 3
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(46, 22)
        Me.TextBox65.TabIndex = 64
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(553, 174)
        Me.TextBox66.MaxLength = 3
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(46, 22)
        Me.TextBox66.TabIndex = 65
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(33, 202)
        Me.TextBox67.MaxLength = 3
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(46, 22)
        Me.TextBox67.TabIndex = 66
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(85, 202)
        Me.TextBox68.MaxLength = 3
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(46, 22)
        Me.TextBox68.TabIndex = 67
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(137, 202)
        Me.TextBox69.MaxLength = 3
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(46, 22)
        Me.TextBox69.TabIndex = 68
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(189, 202)
        Me.TextBox70.MaxLength = 3
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(46, 22)
        Me.TextBox70.TabIndex = 69
        '
        'TextBox71
        '
        Me.TextBox71.Location = New System.Drawing.Point(241, 202)
        Me.TextBox71.MaxLength = 3
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(46, 22)
        Me.TextBox71.TabIndex = 70
        '
        'TextBox72
        '
        Me.TextBox72.Location = New System.Drawing.Point(293, 202)
        Me.TextBox72.MaxLength = 3
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(46, 22)
        Me.TextBox72.TabIndex = 71
        '
        'TextBox73
        '
        Me.TextBox73.Location = New System.Drawing.Point(345, 202)
        Me.TextBox73.MaxLength = 3
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(46, 22)
        Me.TextBox73.TabIndex = 72
        '
        'TextBox74
        '
        Me.TextBox74.Location = New System.Drawing.Point(397, 202)
        Me.TextBox74.MaxLength = 3
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(46, 22)
        Me.TextBox74.TabIndex = 73
        '
        'TextBox75
        '
        Me.TextBox75.Location = New System.Drawing.Point(449, 202)
        Me.TextBox75.MaxLength = 3
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(46, 22)
        Me.TextBox75.TabIndex = 74
        '
        'TextBox76
        '
        Me.TextBox76.Location = New System.Drawing.Point(501, 202)
        Me.TextBox76.MaxLength = 3
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(46, 22)
        Me.TextBox76.TabIndex = 75
        '
        'TextBox77
        '
        Me.TextBox77.Location = New System.Drawing.Point(553, 202)
        Me.TextBox77.MaxLength = 3
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(46, 22)
        Me.TextBox77.TabIndex = 76
        '
        'TextBox78
        '
        Me.TextBox78.Location = New System.Drawing.Point(33, 230)
        Me.TextBox78.MaxLength = 3
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(46, 22)
        Me.TextBox78.TabIndex = 77
        '
        'TextBox79
        '
        Me.TextBox79.Location = New System.Drawing.Point(85, 230)
        Me.TextBox79.MaxLength = 3
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(46, 22)
        Me.TextBox79.TabIndex = 78
        '
        'TextBox80
        '
        Me.TextBox80.Location = New System.Drawing.Point(137, 230)
        Me.TextBox80.MaxLength = 3
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(46, 22)
        Me.TextBox80.TabIndex = 79
        '
        'TextBox81
        '
        Me.TextBox81.Location = New System.Drawing.Point(189, 230)
        Me.TextBox81.MaxLength = 3
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(46, 22)
        Me.TextBox81.TabIndex = 80
        '
        'TextBox82
        '
        Me.TextBox82.Location = New System.Drawing.Point(241, 230)
        Me.TextBox82.MaxLength = 3
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(46, 22)
        Me.TextBox82.TabIndex = 81
        '
        'TextBox83
        '
        Me.TextBox83.Location = New System.Drawing.Point(293, 230)
        Me.TextBox83.MaxLength = 3
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(46, 22)
        Me.TextBox83.TabIndex = 82
        '
        'TextBox84
        '
        Me.TextBox84.Location = New System.Drawing.Point(345, 230)
        Me.TextBox84.MaxLength = 3
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(46, 22)
        Me.TextBox84.TabIndex = 83
        '
        'TextBox85
        '
        Me.TextBox85.Location = New System.Drawing.Point(397, 230)
        Me.TextBox85.MaxLength = 3
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(46, 22)
        Me.TextBox85.TabIndex = 84
        '
        'TextBox86
        '
        Me.TextBox86.Location = New System.Drawing.Point(449, 230)
        Me.TextBox86.MaxLength = 3
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(46, 22)
        Me.TextBox86.TabIndex = 85
        '
        'TextBox87
        '
        Me.TextBox87.Location = New System.Drawing.Point(501, 230)
        Me.TextBox87.MaxLength = 3
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(46, 22)
        Me.TextBox87.TabIndex = 86
        '
        'TextBox88
        '
        Me.TextBox88.Location = New System.Drawing.Point(553, 230)
        Me.TextBox88.MaxLength = 3
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(46, 22)
        Me.TextBox88.TabIndex = 87
        '
        'TextBox89
        '
        Me.TextBox89.Location = New System.Drawing.Point(33, 258)
        Me.TextBox89.MaxLength = 3
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(46, 22)
        Me.TextBox89.TabIndex = 88
        '
        'TextBox90
        '
        Me.TextBox90.Location = New System.Drawing.Point(85, 258)
        Me.TextBox90.MaxLength = 3
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(46, 22)
        Me.TextBox90.TabIndex = 89
        '
        'TextBox91
        '
        Me.TextBox91.Location = New System.Drawing.Point(137, 258)
        Me.TextBox91.MaxLength = 3
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(46, 22)
        Me.TextBox91.TabIndex = 90
        '
        'TextBox92
        '
        Me.TextBox92.Location = New System.Drawing.Point(189, 258)
        Me.TextBox92.MaxLength = 3
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(46, 22)
        Me.TextBox92.TabIndex = 91
        '
        'TextBox93
        '
        Me.TextBox93.Location = New System.Drawing.Point(241, 258)
        Me.TextBox93.MaxLength = 3
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(46, 22)
        Me.TextBox93.TabIndex = 92
        '
        'TextBox94
        '
        Me.TextBox94.Location = New System.Drawing.Point(293, 258)
        Me.TextBox94.MaxLength = 3
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(46, 22)
        Me.TextBox94.TabIndex = 93
        '
        'TextBox95
        '
        Me.TextBox95.Location = New System.Drawing.Point(345, 258)
        Me.TextBox95.MaxLength = 3
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(46, 22)
        Me.TextBox95.TabIndex = 94
        '
        'TextBox96
        '
        Me.TextBox96.Location = New System.Drawing.Point(397, 258)
        Me.TextBox96.MaxLength = 3
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(46, 22)
        Me.TextBox96.TabIndex = 95
        '
        'TextBox97
        '
        Me.TextBox97.Location = New System.Drawing.Point(449, 258)
        Me.TextBox97.MaxLength = 3
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(46, 22)
        Me.TextBox97.TabIndex = 96
        '
        'TextBox98
        '
        Me.TextBox98.Location = New System.Drawing.Point(501, 258)
        Me.TextBox98.MaxLength = 3
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(46, 22)
        Me.TextBox98.TabIndex = 97
        '
        'TextBox99
        '
        Me.TextBox99.Location = New System.Drawing.Point(553, 258)
        Me.TextBox99.MaxLength = 3
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(46, 22)
        Me.TextBox99.TabIndex = 98
        '
        'Btn_help
        '
        Me.Btn_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_help.Image = CType(resources.GetObject("Btn_help.Image"), System.Drawing.Image)
        Me.Btn_help.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_help.Location = New System.Drawing.Point(257, 297)
        Me.Btn_help.Name = "Btn_help"
        Me.Btn_help.Size = New System.Drawing.Size(110, 43)
        Me.Btn_help.TabIndex = 101
        Me.Btn_help.Text = "&Help"
        Me.Btn_help.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_help.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(373, 297)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 43)
        Me.Button2.TabIndex = 100
        Me.Button2.Text = "C&ancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Btn_Close
        '
        Me.Btn_Close.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.Image = CType(resources.GetObject("Btn_Close.Image"), System.Drawing.Image)
        Me.Btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Close.Location = New System.Drawing.Point(489, 297)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(110, 43)
        Me.Btn_Close.TabIndex = 99
        Me.Btn_Close.Text = "&Close"
        Me.Btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_Close.UseVisualStyleBackColor = True
        '
        'Mapping_Table
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 352)
        Me.Controls.Add(Me.Btn_help)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.TextBox89)
        Me.Controls.Add(Me.TextBox90)
        Me.Controls.Add(Me.TextBox91)
        Me.Controls.Add(Me.TextBox92)
        Me.Controls.Add(Me.TextBox93)
        Me.Controls.Add(Me.TextBox94)
        Me.Controls.Add(Me.TextBox95)
        Me.Controls.Add(Me.TextBox96)
        Me.Controls.Add(Me.TextBox97)
        Me.Controls.Add(Me.TextBox98)
        Me.Controls.Add(Me.TextBox99)
        Me.Controls.Add(Me.TextBox78)
        Me.Controls.Add(Me.TextBox79)
        Me.Controls.Add(Me.TextBox80)
        Me.Controls.Add(Me.TextBox81)
        Me.Controls.Add(Me.TextBox82)
        Me.Controls.Add(Me.TextBox83)
        Me.Controls.Add(Me.TextBox84)
        Me.Controls.Add(Me.TextBox85)
        Me.Controls.Add(Me.TextBox86)
        Me.Controls.Add(Me.TextBox87)
        Me.Controls.Add(Me.TextBox88)
        Me.Controls.Add(Me.TextBox67)
        Me.Controls.Add(Me.TextBox68)
        Me.Controls.Add(Me.TextBox69)
        Me.Controls.Add(Me.TextBox70)
        Me.Controls.Add(Me.TextBox71)
        Me.Controls.Add(Me.TextBox72)
        Me.Controls.Add(Me.TextBox73)
        Me.Controls.Add(Me.TextBox74)
        Me.Controls.Add(Me.TextBox75)
        Me.Controls.Add(Me.TextBox76)
        Me.Controls.Add(Me.TextBox77)
        Me.Controls.Add(Me.TextBox56)
        Me.Controls.Add(Me.TextBox57)
        Me.Controls.Add(Me.TextBox58)
        Me.Controls.Add(Me.TextBox59)
        Me.Controls.Add(Me.TextBox60)
        Me.Controls.Add(Me.TextBox61)
        Me.Controls.Add(Me.TextBox62)
        Me.Controls.Add(Me.TextBox63)
        Me.Controls.Add(Me.TextBox64)
        Me.Controls.Add(Me.TextBox65)
        Me.Controls.Add(Me.TextBox66)
        Me.Controls.Add(Me.TextBox45)
        Me.Controls.Add(Me.TextBox46)
        Me.Controls.Add(Me.TextBox47)
        Me.Controls.Add(Me.TextBox48)
        Me.Controls.Add(Me.TextBox49)
        Me.Controls.Add(Me.TextBox50)
        Me.Controls.Add(Me.TextBox51)
        Me.Controls.Add(Me.TextBox52)
        Me.Controls.Add(Me.TextBox53)
        Me.Controls.Add(Me.TextBox54)
        Me.Controls.Add(Me.TextBox55)
        Me.Controls.Add(Me.TextBox34)
        Me.Controls.Add(Me.TextBox35)
        Me.Controls.Add(Me.TextBox36)
        Me.Controls.Add(Me.TextBox37)
        Me.Controls.Add(Me.TextBox38)
        Me.Controls.Add(Me.TextBox39)
        Me.Controls.Add(Me.TextBox40)
        Me.Controls.Add(Me.TextBox41)
        Me.Controls.Add(Me.TextBox42)
        Me.Controls.Add(Me.TextBox43)
        Me.Controls.Add(Me.TextBox44)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.TextBox26)
        Me.Controls.Add(Me.TextBox27)
        Me.Controls.Add(Me.TextBox28)
        Me.Controls.Add(Me.TextBox29)
        Me.Controls.Add(Me.TextBox30)
        Me.Controls.Add(Me.TextBox31)
        Me.Controls.Add(Me.TextBox32)
        Me.Controls.Add(Me.TextBox33)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox18)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.TextBox22)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Mapping_Table"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "69"
        Me.Text = "Mapping Position Legend"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_help As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
