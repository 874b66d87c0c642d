Partial Class frmToolBarEdit
    Inherits MELRAREN.frmBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.lblDropInto29 = New System.Windows.Forms.Label()
        Me.lblDropInto28 = New System.Windows.Forms.Label()
        Me.lblDropInto27 = New System.Windows.Forms.Label()
        Me.lblDropInto26 = New System.Windows.Forms.Label()
        Me.lblDropInto25 = New System.Windows.Forms.Label()
        Me.lblDropInto24 = New System.Windows.Forms.Label()
        Me.lblDropInto23 = New System.Windows.Forms.Label()
        Me.lblDropInto22 = New System.Windows.Forms.Label()
        Me.lblDropInto21 = New System.Windows.Forms.Label()
        Me.lblDropInto20 = New System.Windows.Forms.Label()
        Me.lblDropInto19 = New System.Windows.Forms.Label()
        Me.lblDropInto18 = New System.Windows.Forms.Label()
        Me.lblDropInto17 = New System.Windows.Forms.Label()
        Me.lblDropInto16 = New System.Windows.Forms.Label()
        Me.lblDropInto15 = New System.Windows.Forms.Label()
        Me.lblDropInto14 = New System.Windows.Forms.Label()
        Me.lblDropInto13 = New System.Windows.Forms.Label()
        Me.lblDropInto12 = New System.Windows.Forms.Label()
        Me.lblDropInto11 = New System.Windows.Forms.Label()
        Me.lblDropInto10 = New System.Windows.Forms.Label()
        Me.lblDropInto9 = New System.Windows.Forms.Label()
        Me.lblDropInto8 = New System.Windows.Forms.Label()
        Me.lblDropInto7 = New System.Windows.Forms.Label()
        Me.lblDropInto6 = New System.Windows.Forms.Label()
        Me.lblDropInto5 = New System.Windows.Forms.Label()
        Me.lblDropInto4 = New System.Windows.Forms.Label()
        Me.lblDropInto3 = New System.Windows.Forms.Label()
        Me.lblDropInto2 = New System.Windows.Forms.Label()
        Me.lblDropInto1 = New System.Windows.Forms.Label()
        Me.lblDropInto0 = New System.Windows.Forms.Label()
        Me.optShow = New System.Windows.Forms.RadioButton()
        Me.optHide = New System.Windows.Forms.RadioButton()
        Me.btnDefault = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnUndo = New GARDENIA.AEButton()
        Me.lblDrag0 = New System.Windows.Forms.Label()
        Me.lblText0 = New System.Windows.Forms.Label()
        Me.lblText1 = New System.Windows.Forms.Label()
        Me.lblDrag1 = New System.Windows.Forms.Label()
        Me.lblText2 = New System.Windows.Forms.Label()
        Me.lblDrag2 = New System.Windows.Forms.Label()
        Me.lblText3 = New System.Windows.Forms.Label()
        Me.lblDrag3 = New System.Windows.Forms.Label()
        Me.lblText4 = New System.Windows.Forms.Label()
        Me.lblDrag4 = New System.Windows.Forms.Label()
        Me.lblText5 = New System.Windows.Forms.Label()
        Me.lblDrag5 = New System.Windows.Forms.Label()
        Me.lblText6 = New System.Windows.Forms.Label()
        Me.lblDrag6 = New System.Windows.Forms.Label()
        Me.lblText7 = New System.Windows.Forms.Label()
        Me.lblDrag7 = New System.Windows.Forms.Label()
        Me.lblText8 = New System.Windows.Forms.Label()
        Me.lblDrag8 = New System.Windows.Forms.Label()
        Me.lblText9 = New System.Windows.Forms.Label()
        Me.lblDrag9 = New System.Windows.Forms.Label()
        Me.lblText10 = New System.Windows.Forms.Label()
        Me.lblDrag10 = New System.Windows.Forms.Label()
        Me.lblText11 = New System.Windows.Forms.Label()
        Me.lblDrag11 = New System.Windows.Forms.Label()
        Me.lblText24 = New System.Windows.Forms.Label()
        Me.lblDrag24 = New System.Windows.Forms.Label()
        Me.lblText23 = New System.Windows.Forms.Label()
        Me.lblDrag23 = New System.Windows.Forms.Label()
        Me.lblText21 = New System.Windows.Forms.Label()
        Me.lblDrag21 = New System.Windows.Forms.Label()
        Me.lblText18 = New System.Windows.Forms.Label()
        Me.lblDrag18 = New System.Windows.Forms.Label()
        Me.lblText17 = New System.Windows.Forms.Label()
        Me.lblDrag17 = New System.Windows.Forms.Label()
        Me.lblText15 = New System.Windows.Forms.Label()
        Me.lblDrag15 = New System.Windows.Forms.Label()
        Me.lblText14 = New System.Windows.Forms.Label()
        Me.lblDrag14 = New System.Windows.Forms.Label()
        Me.lblText13 = New System.Windows.Forms.Label()
        Me.lblDrag13 = New System.Windows.Forms.Label()
        Me.lblText36 = New System.Windows.Forms.Label()
        Me.lblDrag36 = New System.Windows.Forms.Label()
        Me.lblText35 = New System.Windows.Forms.Label()
        Me.lblDrag35 = New System.Windows.Forms.Label()
        Me.lblText34 = New System.Windows.Forms.Label()
        Me.lblDrag34 = New System.Windows.Forms.Label()
        Me.lblText33 = New System.Windows.Forms.Label()
        Me.lblDrag33 = New System.Windows.Forms.Label()
        Me.lblText32 = New System.Windows.Forms.Label()
        Me.lblDrag32 = New System.Windows.Forms.Label()
        Me.lblText31 = New System.Windows.Forms.Label()
        Me.lblDrag31 = New System.Windows.Forms.Label()
        Me.lblText29 = New System.Windows.Forms.Label()
        Me.lblDrag29 = New System.Windows.Forms.Label()
        Me.lblText28 = New System.Windows.Forms.Label()
        Me.lblDrag28 = New System.Windows.Forms.Label()
        Me.lblText27 = New System.Windows.Forms.Label()
        Me.lblDrag27 = New System.Windows.Forms.Label()
        Me.lblText25 = New System.Windows.Forms.Label()
        Me.lblDrag25 = New System.Windows.Forms.Label()
        Me.lblText49 = New System.Windows.Forms.Label()
        Me.lblDrag49 = New System.Windows.Forms.Label()
        Me.lblText48 = New System.Windows.Forms.Label()
        Me.lblDrag48 = New System.Windows.Forms.Label()
        Me.lblText47 = New System.Windows.Forms.Label()
        Me.lblDrag47 = New System.Windows.Forms.Label()
        Me.lblText45 = New System.Windows.Forms.Label()
        Me.lblDrag45 = New System.Windows.Forms.Label()
        Me.lblText44 = New System.Windows.Forms.Label()
        Me.lblDrag44 = New System.Windows.Forms.Label()
        Me.lblText43 = New System.Windows.Forms.Label()
        Me.lblDrag43 = New System.Windows.Forms.Label()
        Me.lblText42 = New System.Windows.Forms.Label()
        Me.lblDrag42 = New System.Windows.Forms.Label()
        Me.lblText41 = New System.Windows.Forms.Label()
        Me.lblDrag41 = New System.Windows.Forms.Label()
        Me.lblText40 = New System.Windows.Forms.Label()
        Me.lblDrag40 = New System.Windows.Forms.Label()
        Me.lblText39 = New System.Windows.Forms.Label()
        Me.lblDrag39 = New System.Windows.Forms.Label()
        Me.lblText38 = New System.Windows.Forms.Label()
        Me.lblDrag38 = New System.Windows.Forms.Label()
        Me.lblText37 = New System.Windows.Forms.Label()
        Me.lblDrag37 = New System.Windows.Forms.Label()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblText50 = New System.Windows.Forms.Label()
        Me.lblDrag50 = New System.Windows.Forms.Label()
        Me.lblText51 = New System.Windows.Forms.Label()
        Me.lblDrag51 = New System.Windows.Forms.Label()
        Me.lblText52 = New System.Windows.Forms.Label()
        Me.lblDrag52 = New System.Windows.Forms.Label()
        Me.lblText53 = New System.Windows.Forms.Label()
        Me.lblDrag53 = New System.Windows.Forms.Label()
        Me.grpMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.lblDropInto29)
        Me.grpMain.Controls.Add(Me.lblDropInto28)
        Me.grpMain.Controls.Add(Me.lblDropInto27)
        Me.grpMain.Controls.Add(Me.lblDropInto26)
        Me.grpMain.Controls.Add(Me.lblDropInto25)
        Me.grpMain.Controls.Add(Me.lblDropInto24)
        Me.grpMain.Controls.Add(Me.lblDropInto23)
        Me.grpMain.Controls.Add(Me.lblDropInto22)
        Me.grpMain.Controls.Add(Me.lblDropInto21)
        Me.grpMain.Controls.Add(Me.lblDropInto20)
        Me.grpMain.Controls.Add(Me.lblDropInto19)
        Me.grpMain.Controls.Add(Me.lblDropInto18)
        Me.grpMain.Controls.Add(Me.lblDropInto17)
        Me.grpMain.Controls.Add(Me.lblDropInto16)
        Me.grpMain.Controls.Add(Me.lblDropInto15)
        Me.grpMain.Controls.Add(Me.lblDropInto14)
        Me.grpMain.Controls.Add(Me.lblDropInto13)
        Me.grpMain.Controls.Add(Me.lblDropInto12)
        Me.grpMain.Controls.Add(Me.lblDropInto11)
        Me.grpMain.Controls.Add(Me.lblDropInto10)
        Me.grpMain.Controls.Add(Me.lblDropInto9)
        Me.grpMain.Controls.Add(Me.lblDropInto8)
        Me.grpMain.Controls.Add(Me.lblDropInto7)
        Me.grpMain.Controls.Add(Me.lblDropInto6)
        Me.grpMain.Controls.Add(Me.lblDropInto5)
        Me.grpMain.Controls.Add(Me.lblDropInto4)
        Me.grpMain.Controls.Add(Me.lblDropInto3)
        Me.grpMain.Controls.Add(Me.lblDropInto2)
        Me.grpMain.Controls.Add(Me.lblDropInto1)
        Me.grpMain.Controls.Add(Me.lblDropInto0)
        Me.grpMain.Controls.Add(Me.optShow)
        Me.grpMain.Controls.Add(Me.optHide)
        Me.grpMain.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpMain.Location = New System.Drawing.Point(8, 8)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(736, 56)
        Me.grpMain.TabIndex = 0
        Me.grpMain.TabStop = False
        Me.grpMain.Text = "Toolbar definition"
        '
        'lblDropInto29
        '
        Me.lblDropInto29.AllowDrop = True
        Me.lblDropInto29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto29.Location = New System.Drawing.Point(704, 24)
        Me.lblDropInto29.Name = "lblDropInto29"
        Me.lblDropInto29.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto29.TabIndex = 85
        '
        'lblDropInto28
        '
        Me.lblDropInto28.AllowDrop = True
        Me.lblDropInto28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto28.Location = New System.Drawing.Point(680, 24)
        Me.lblDropInto28.Name = "lblDropInto28"
        Me.lblDropInto28.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto28.TabIndex = 84
        '
        'lblDropInto27
        '
        Me.lblDropInto27.AllowDrop = True
        Me.lblDropInto27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto27.Location = New System.Drawing.Point(656, 24)
        Me.lblDropInto27.Name = "lblDropInto27"
        Me.lblDropInto27.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto27.TabIndex = 83
        '
        'lblDropInto26
        '
        Me.lblDropInto26.AllowDrop = True
        Me.lblDropInto26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto26.Location = New System.Drawing.Point(632, 24)
        Me.lblDropInto26.Name = "lblDropInto26"
        Me.lblDropInto26.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto26.TabIndex = 82
        '
        'lblDropInto25
        '
        Me.lblDropInto25.AllowDrop = True
        Me.lblDropInto25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto25.Location = New System.Drawing.Point(608, 24)
        Me.lblDropInto25.Name = "lblDropInto25"
        Me.lblDropInto25.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto25.TabIndex = 81
        '
        'lblDropInto24
        '
        Me.lblDropInto24.AllowDrop = True
        Me.lblDropInto24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto24.Location = New System.Drawing.Point(584, 24)
        Me.lblDropInto24.Name = "lblDropInto24"
        Me.lblDropInto24.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto24.TabIndex = 80
        '
        'lblDropInto23
        '
        Me.lblDropInto23.AllowDrop = True
        Me.lblDropInto23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto23.Location = New System.Drawing.Point(560, 24)
        Me.lblDropInto23.Name = "lblDropInto23"
        Me.lblDropInto23.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto23.TabIndex = 79
        '
        'lblDropInto22
        '
        Me.lblDropInto22.AllowDrop = True
        Me.lblDropInto22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto22.Location = New System.Drawing.Point(536, 24)
        Me.lblDropInto22.Name = "lblDropInto22"
        Me.lblDropInto22.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto22.TabIndex = 78
        '
        'lblDropInto21
        '
        Me.lblDropInto21.AllowDrop = True
        Me.lblDropInto21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto21.Location = New System.Drawing.Point(512, 24)
        Me.lblDropInto21.Name = "lblDropInto21"
        Me.lblDropInto21.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto21.TabIndex = 77
        '
        'lblDropInto20
        '
        Me.lblDropInto20.AllowDrop = True
        Me.lblDropInto20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto20.Location = New System.Drawing.Point(488, 24)
        Me.lblDropInto20.Name = "lblDropInto20"
        Me.lblDropInto20.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto20.TabIndex = 76
        '
        'lblDropInto19
        '
        Me.lblDropInto19.AllowDrop = True
        Me.lblDropInto19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto19.Location = New System.Drawing.Point(464, 24)
        Me.lblDropInto19.Name = "lblDropInto19"
        Me.lblDropInto19.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto19.TabIndex = 75
        '
        'lblDropInto18
        '
        Me.lblDropInto18.AllowDrop = True
        Me.lblDropInto18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto18.Location = New System.Drawing.Point(440, 24)
        Me.lblDropInto18.Name = "lblDropInto18"
        Me.lblDropInto18.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto18.TabIndex = 74
        '
        'lblDropInto17
        '
        Me.lblDropInto17.AllowDrop = True
        Me.lblDropInto17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto17.Location = New System.Drawing.Point(416, 24)
        Me.lblDropInto17.Name = "lblDropInto17"
        Me.lblDropInto17.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto17.TabIndex = 73
        '
        'lblDropInto16
        '
        Me.lblDropInto16.AllowDrop = True
        Me.lblDropInto16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto16.Location = New System.Drawing.Point(392, 24)
        Me.lblDropInto16.Name = "lblDropInto16"
        Me.lblDropInto16.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto16.TabIndex = 72
        '
        'lblDropInto15
        '
        Me.lblDropInto15.AllowDrop = True
        Me.lblDropInto15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto15.Location = New System.Drawing.Point(368, 24)
        Me.lblDropInto15.Name = "lblDropInto15"
        Me.lblDropInto15.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto15.TabIndex = 71
        '
        'lblDropInto14
        '
        Me.lblDropInto14.AllowDrop = True
        Me.lblDropInto14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto14.Location = New System.Drawing.Point(344, 24)
        Me.lblDropInto14.Name = "lblDropInto14"
        Me.lblDropInto14.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto14.TabIndex = 70
        '
        'lblDropInto13
        '
        Me.lblDropInto13.AllowDrop = True
        Me.lblDropInto13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto13.Location = New System.Drawing.Point(320, 24)
        Me.lblDropInto13.Name = "lblDropInto13"
        Me.lblDropInto13.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto13.TabIndex = 69
        '
        'lblDropInto12
        '
        Me.lblDropInto12.AllowDrop = True
        Me.lblDropInto12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto12.Location = New System.Drawing.Point(296, 24)
        Me.lblDropInto12.Name = "lblDropInto12"
        Me.lblDropInto12.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto12.TabIndex = 68
        '
        'lblDropInto11
        '
        Me.lblDropInto11.AllowDrop = True
        Me.lblDropInto11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto11.Location = New System.Drawing.Point(272, 24)
        Me.lblDropInto11.Name = "lblDropInto11"
        Me.lblDropInto11.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto11.TabIndex = 67
        '
        'lblDropInto10
        '
        Me.lblDropInto10.AllowDrop = True
        Me.lblDropInto10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto10.Location = New System.Drawing.Point(248, 24)
        Me.lblDropInto10.Name = "lblDropInto10"
        Me.lblDropInto10.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto10.TabIndex = 66
        '
        'lblDropInto9
        '
        Me.lblDropInto9.AllowDrop = True
        Me.lblDropInto9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto9.Location = New System.Drawing.Point(224, 24)
        Me.lblDropInto9.Name = "lblDropInto9"
        Me.lblDropInto9.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto9.TabIndex = 65
        '
        'lblDropInto8
        '
        Me.lblDropInto8.AllowDrop = True
        Me.lblDropInto8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto8.Location = New System.Drawing.Point(200, 24)
        Me.lblDropInto8.Name = "lblDropInto8"
        Me.lblDropInto8.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto8.TabIndex = 64
        '
        'lblDropInto7
        '
        Me.lblDropInto7.AllowDrop = True
        Me.lblDropInto7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto7.Location = New System.Drawing.Point(176, 24)
        Me.lblDropInto7.Name = "lblDropInto7"
        Me.lblDropInto7.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto7.TabIndex = 63
        '
        'lblDropInto6
        '
        Me.lblDropInto6.AllowDrop = True
        Me.lblDropInto6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto6.Location = New System.Drawing.Point(152, 24)
        Me.lblDropInto6.Name = "lblDropInto6"
        Me.lblDropInto6.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto6.TabIndex = 62
        '
        'lblDropInto5
        '
        Me.lblDropInto5.AllowDrop = True
        Me.lblDropInto5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto5.Location = New System.Drawing.Point(128, 24)
        Me.lblDropInto5.Name = "lblDropInto5"
        Me.lblDropInto5.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto5.TabIndex = 61
        '
        'lblDropInto4
        '
        Me.lblDropInto4.AllowDrop = True
        Me.lblDropInto4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto4.Location = New System.Drawing.Point(104, 24)
        Me.lblDropInto4.Name = "lblDropInto4"
        Me.lblDropInto4.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto4.TabIndex = 60
        '
        'lblDropInto3
        '
        Me.lblDropInto3.AllowDrop = True
        Me.lblDropInto3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto3.Location = New System.Drawing.Point(80, 24)
        Me.lblDropInto3.Name = "lblDropInto3"
        Me.lblDropInto3.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto3.TabIndex = 59
        '
        'lblDropInto2
        '
        Me.lblDropInto2.AllowDrop = True
        Me.lblDropInto2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto2.Location = New System.Drawing.Point(56, 24)
        Me.lblDropInto2.Name = "lblDropInto2"
        Me.lblDropInto2.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto2.TabIndex = 58
        '
        'lblDropInto1
        '
        Me.lblDropInto1.AllowDrop = True
        Me.lblDropInto1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto1.Location = New System.Drawing.Point(32, 24)
        Me.lblDropInto1.Name = "lblDropInto1"
        Me.lblDropInto1.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto1.TabIndex = 57
        '
        'lblDropInto0
        '
        Me.lblDropInto0.AllowDrop = True
        Me.lblDropInto0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDropInto0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDropInto0.Location = New System.Drawing.Point(8, 24)
        Me.lblDropInto0.Name = "lblDropInto0"
        Me.lblDropInto0.Size = New System.Drawing.Size(24, 24)
        Me.lblDropInto0.TabIndex = 56
        '
        'optShow
        '
        Me.optShow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.optShow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optShow.Location = New System.Drawing.Point(406, -3)
        Me.optShow.Name = "optShow"
        Me.optShow.Size = New System.Drawing.Size(144, 24)
        Me.optShow.TabIndex = 0
        Me.optShow.Text = "Show toolbar"
        Me.optShow.UseVisualStyleBackColor = False
        '
        'optHide
        '
        Me.optHide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optHide.Location = New System.Drawing.Point(552, -3)
        Me.optHide.Name = "optHide"
        Me.optHide.Size = New System.Drawing.Size(152, 24)
        Me.optHide.TabIndex = 1
        Me.optHide.Text = "Hide toolbar"
        '
        'btnDefault
        '
        Me.btnDefault.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDefault.Appearance.Options.UseForeColor = True
        Me.btnDefault.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDefault.Location = New System.Drawing.Point(126, 450)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(171, 23)
        Me.btnDefault.TabIndex = 8
        Me.btnDefault.Text = "&Reset to Defaults"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(669, 450)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "&Save"
        '
        'btnUndo
        '
        Me.btnUndo.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnUndo.Appearance.Options.UseForeColor = True
        Me.btnUndo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnUndo.Location = New System.Drawing.Point(6, 450)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(114, 23)
        Me.btnUndo.TabIndex = 7
        Me.btnUndo.Text = "&Undo"
        '
        'lblDrag0
        '
        Me.lblDrag0.AllowDrop = True
        Me.lblDrag0.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag0.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag0.Location = New System.Drawing.Point(8, 74)
        Me.lblDrag0.Name = "lblDrag0"
        Me.lblDrag0.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag0.TabIndex = 10
        '
        'lblText0
        '
        Me.lblText0.BackColor = System.Drawing.Color.Transparent
        Me.lblText0.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText0.Location = New System.Drawing.Point(36, 72)
        Me.lblText0.Name = "lblText0"
        Me.lblText0.Size = New System.Drawing.Size(153, 29)
        Me.lblText0.TabIndex = 11
        Me.lblText0.Text = "New"
        Me.lblText0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblText1
        '
        Me.lblText1.BackColor = System.Drawing.Color.Transparent
        Me.lblText1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText1.Location = New System.Drawing.Point(36, 99)
        Me.lblText1.Name = "lblText1"
        Me.lblText1.Size = New System.Drawing.Size(153, 29)
        Me.lblText1.TabIndex = 13
        Me.lblText1.Text = "Open"
        Me.lblText1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag1
        '
        Me.lblDrag1.AllowDrop = True
        Me.lblDrag1.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag1.Location = New System.Drawing.Point(8, 101)
        Me.lblDrag1.Name = "lblDrag1"
        Me.lblDrag1.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag1.TabIndex = 12
        '
        'lblText2
        '
        Me.lblText2.BackColor = System.Drawing.Color.Transparent
        Me.lblText2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText2.Location = New System.Drawing.Point(36, 126)
        Me.lblText2.Name = "lblText2"
        Me.lblText2.Size = New System.Drawing.Size(153, 29)
        Me.lblText2.TabIndex = 15
        Me.lblText2.Text = "Save as"
        Me.lblText2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag2
        '
        Me.lblDrag2.AllowDrop = True
        Me.lblDrag2.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag2.Location = New System.Drawing.Point(8, 128)
        Me.lblDrag2.Name = "lblDrag2"
        Me.lblDrag2.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag2.TabIndex = 14
        '
        'lblText3
        '
        Me.lblText3.BackColor = System.Drawing.Color.Transparent
        Me.lblText3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText3.Location = New System.Drawing.Point(36, 153)
        Me.lblText3.Name = "lblText3"
        Me.lblText3.Size = New System.Drawing.Size(153, 29)
        Me.lblText3.TabIndex = 17
        Me.lblText3.Text = "Save Snapshot"
        Me.lblText3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag3
        '
        Me.lblDrag3.AllowDrop = True
        Me.lblDrag3.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag3.Location = New System.Drawing.Point(8, 155)
        Me.lblDrag3.Name = "lblDrag3"
        Me.lblDrag3.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag3.TabIndex = 16
        '
        'lblText4
        '
        Me.lblText4.BackColor = System.Drawing.Color.Transparent
        Me.lblText4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText4.Location = New System.Drawing.Point(36, 180)
        Me.lblText4.Name = "lblText4"
        Me.lblText4.Size = New System.Drawing.Size(153, 29)
        Me.lblText4.TabIndex = 19
        Me.lblText4.Text = "Back Up"
        Me.lblText4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag4
        '
        Me.lblDrag4.AllowDrop = True
        Me.lblDrag4.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag4.Location = New System.Drawing.Point(8, 182)
        Me.lblDrag4.Name = "lblDrag4"
        Me.lblDrag4.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag4.TabIndex = 18
        '
        'lblText5
        '
        Me.lblText5.BackColor = System.Drawing.Color.Transparent
        Me.lblText5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText5.Location = New System.Drawing.Point(36, 207)
        Me.lblText5.Name = "lblText5"
        Me.lblText5.Size = New System.Drawing.Size(153, 29)
        Me.lblText5.TabIndex = 21
        Me.lblText5.Text = "Chart of Accounts"
        Me.lblText5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag5
        '
        Me.lblDrag5.AllowDrop = True
        Me.lblDrag5.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag5.Location = New System.Drawing.Point(8, 209)
        Me.lblDrag5.Name = "lblDrag5"
        Me.lblDrag5.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag5.TabIndex = 20
        '
        'lblText6
        '
        Me.lblText6.BackColor = System.Drawing.Color.Transparent
        Me.lblText6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText6.Location = New System.Drawing.Point(36, 234)
        Me.lblText6.Name = "lblText6"
        Me.lblText6.Size = New System.Drawing.Size(153, 29)
        Me.lblText6.TabIndex = 23
        Me.lblText6.Text = "Transaction Entry"
        Me.lblText6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag6
        '
        Me.lblDrag6.AllowDrop = True
        Me.lblDrag6.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag6.Location = New System.Drawing.Point(8, 236)
        Me.lblDrag6.Name = "lblDrag6"
        Me.lblDrag6.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag6.TabIndex = 22
        '
        'lblText7
        '
        Me.lblText7.BackColor = System.Drawing.Color.Transparent
        Me.lblText7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText7.Location = New System.Drawing.Point(36, 288)
        Me.lblText7.Name = "lblText7"
        Me.lblText7.Size = New System.Drawing.Size(153, 29)
        Me.lblText7.TabIndex = 25
        Me.lblText7.Text = "General Journal"
        Me.lblText7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag7
        '
        Me.lblDrag7.AllowDrop = True
        Me.lblDrag7.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag7.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag7.Location = New System.Drawing.Point(8, 290)
        Me.lblDrag7.Name = "lblDrag7"
        Me.lblDrag7.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag7.TabIndex = 24
        '
        'lblText8
        '
        Me.lblText8.BackColor = System.Drawing.Color.Transparent
        Me.lblText8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText8.Location = New System.Drawing.Point(36, 315)
        Me.lblText8.Name = "lblText8"
        Me.lblText8.Size = New System.Drawing.Size(153, 29)
        Me.lblText8.TabIndex = 27
        Me.lblText8.Text = "Point of Sale"
        Me.lblText8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag8
        '
        Me.lblDrag8.AllowDrop = True
        Me.lblDrag8.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag8.Location = New System.Drawing.Point(8, 317)
        Me.lblDrag8.Name = "lblDrag8"
        Me.lblDrag8.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag8.TabIndex = 26
        '
        'lblText9
        '
        Me.lblText9.BackColor = System.Drawing.Color.Transparent
        Me.lblText9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText9.Location = New System.Drawing.Point(36, 369)
        Me.lblText9.Name = "lblText9"
        Me.lblText9.Size = New System.Drawing.Size(153, 29)
        Me.lblText9.TabIndex = 29
        Me.lblText9.Text = "Payroll"
        Me.lblText9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag9
        '
        Me.lblDrag9.AllowDrop = True
        Me.lblDrag9.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag9.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag9.Location = New System.Drawing.Point(8, 371)
        Me.lblDrag9.Name = "lblDrag9"
        Me.lblDrag9.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag9.TabIndex = 28
        '
        'lblText10
        '
        Me.lblText10.BackColor = System.Drawing.Color.Transparent
        Me.lblText10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText10.Location = New System.Drawing.Point(36, 396)
        Me.lblText10.Name = "lblText10"
        Me.lblText10.Size = New System.Drawing.Size(153, 29)
        Me.lblText10.TabIndex = 31
        Me.lblText10.Text = "Process GST/HST Return"
        Me.lblText10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag10
        '
        Me.lblDrag10.AllowDrop = True
        Me.lblDrag10.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag10.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag10.Location = New System.Drawing.Point(8, 398)
        Me.lblDrag10.Name = "lblDrag10"
        Me.lblDrag10.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag10.TabIndex = 30
        '
        'lblText11
        '
        Me.lblText11.BackColor = System.Drawing.Color.Transparent
        Me.lblText11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText11.Location = New System.Drawing.Point(220, 72)
        Me.lblText11.Name = "lblText11"
        Me.lblText11.Size = New System.Drawing.Size(153, 29)
        Me.lblText11.TabIndex = 33
        Me.lblText11.Text = "Process PST Return"
        Me.lblText11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag11
        '
        Me.lblDrag11.AllowDrop = True
        Me.lblDrag11.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag11.Location = New System.Drawing.Point(193, 74)
        Me.lblDrag11.Name = "lblDrag11"
        Me.lblDrag11.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag11.TabIndex = 32
        '
        'lblText24
        '
        Me.lblText24.BackColor = System.Drawing.Color.Transparent
        Me.lblText24.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText24.Location = New System.Drawing.Point(220, 236)
        Me.lblText24.Name = "lblText24"
        Me.lblText24.Size = New System.Drawing.Size(153, 29)
        Me.lblText24.TabIndex = 60
        Me.lblText24.Text = "Help"
        Me.lblText24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag24
        '
        Me.lblDrag24.AllowDrop = True
        Me.lblDrag24.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag24.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag24.Location = New System.Drawing.Point(193, 236)
        Me.lblDrag24.Name = "lblDrag24"
        Me.lblDrag24.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag24.TabIndex = 59
        '
        'lblText23
        '
        Me.lblText23.BackColor = System.Drawing.Color.Transparent
        Me.lblText23.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText23.Location = New System.Drawing.Point(406, 396)
        Me.lblText23.Name = "lblText23"
        Me.lblText23.Size = New System.Drawing.Size(153, 29)
        Me.lblText23.TabIndex = 58
        Me.lblText23.Text = "Field Manager PRO"
        Me.lblText23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag23
        '
        Me.lblDrag23.AllowDrop = True
        Me.lblDrag23.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag23.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag23.Location = New System.Drawing.Point(378, 398)
        Me.lblDrag23.Name = "lblDrag23"
        Me.lblDrag23.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag23.TabIndex = 57
        '
        'lblText21
        '
        Me.lblText21.BackColor = System.Drawing.Color.Transparent
        Me.lblText21.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText21.Location = New System.Drawing.Point(406, 369)
        Me.lblText21.Name = "lblText21"
        Me.lblText21.Size = New System.Drawing.Size(153, 29)
        Me.lblText21.TabIndex = 54
        Me.lblText21.Text = "Field Manager PRO Export"
        Me.lblText21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag21
        '
        Me.lblDrag21.AllowDrop = True
        Me.lblDrag21.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag21.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag21.Location = New System.Drawing.Point(378, 371)
        Me.lblDrag21.Name = "lblDrag21"
        Me.lblDrag21.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag21.TabIndex = 53
        '
        'lblText18
        '
        Me.lblText18.BackColor = System.Drawing.Color.Transparent
        Me.lblText18.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText18.Location = New System.Drawing.Point(220, 209)
        Me.lblText18.Name = "lblText18"
        Me.lblText18.Size = New System.Drawing.Size(153, 29)
        Me.lblText18.TabIndex = 48
        Me.lblText18.Text = "Operational Benchmarking"
        Me.lblText18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag18
        '
        Me.lblDrag18.AllowDrop = True
        Me.lblDrag18.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag18.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag18.Location = New System.Drawing.Point(193, 209)
        Me.lblDrag18.Name = "lblDrag18"
        Me.lblDrag18.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag18.TabIndex = 47
        '
        'lblText17
        '
        Me.lblText17.BackColor = System.Drawing.Color.Transparent
        Me.lblText17.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText17.Location = New System.Drawing.Point(220, 182)
        Me.lblText17.Name = "lblText17"
        Me.lblText17.Size = New System.Drawing.Size(153, 29)
        Me.lblText17.TabIndex = 46
        Me.lblText17.Text = "Loan Calculator"
        Me.lblText17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag17
        '
        Me.lblDrag17.AllowDrop = True
        Me.lblDrag17.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag17.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag17.Location = New System.Drawing.Point(193, 182)
        Me.lblDrag17.Name = "lblDrag17"
        Me.lblDrag17.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag17.TabIndex = 45
        '
        'lblText15
        '
        Me.lblText15.BackColor = System.Drawing.Color.Transparent
        Me.lblText15.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText15.Location = New System.Drawing.Point(220, 155)
        Me.lblText15.Name = "lblText15"
        Me.lblText15.Size = New System.Drawing.Size(153, 29)
        Me.lblText15.TabIndex = 42
        Me.lblText15.Text = "Cash Flow"
        Me.lblText15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag15
        '
        Me.lblDrag15.AllowDrop = True
        Me.lblDrag15.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag15.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag15.Location = New System.Drawing.Point(193, 155)
        Me.lblDrag15.Name = "lblDrag15"
        Me.lblDrag15.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag15.TabIndex = 41
        '
        'lblText14
        '
        Me.lblText14.BackColor = System.Drawing.Color.Transparent
        Me.lblText14.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText14.Location = New System.Drawing.Point(220, 128)
        Me.lblText14.Name = "lblText14"
        Me.lblText14.Size = New System.Drawing.Size(153, 29)
        Me.lblText14.TabIndex = 40
        Me.lblText14.Text = "Budget"
        Me.lblText14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag14
        '
        Me.lblDrag14.AllowDrop = True
        Me.lblDrag14.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag14.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag14.Location = New System.Drawing.Point(193, 128)
        Me.lblDrag14.Name = "lblDrag14"
        Me.lblDrag14.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag14.TabIndex = 39
        '
        'lblText13
        '
        Me.lblText13.BackColor = System.Drawing.Color.Transparent
        Me.lblText13.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText13.Location = New System.Drawing.Point(220, 101)
        Me.lblText13.Name = "lblText13"
        Me.lblText13.Size = New System.Drawing.Size(153, 29)
        Me.lblText13.TabIndex = 38
        Me.lblText13.Text = "Bank Reconciliation"
        Me.lblText13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag13
        '
        Me.lblDrag13.AllowDrop = True
        Me.lblDrag13.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag13.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag13.Location = New System.Drawing.Point(193, 101)
        Me.lblDrag13.Name = "lblDrag13"
        Me.lblDrag13.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag13.TabIndex = 37
        '
        'lblText36
        '
        Me.lblText36.BackColor = System.Drawing.Color.Transparent
        Me.lblText36.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText36.Location = New System.Drawing.Point(406, 234)
        Me.lblText36.Name = "lblText36"
        Me.lblText36.Size = New System.Drawing.Size(153, 29)
        Me.lblText36.TabIndex = 84
        Me.lblText36.Text = "Trial Balance"
        Me.lblText36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag36
        '
        Me.lblDrag36.AllowDrop = True
        Me.lblDrag36.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag36.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag36.Location = New System.Drawing.Point(378, 236)
        Me.lblDrag36.Name = "lblDrag36"
        Me.lblDrag36.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag36.TabIndex = 83
        '
        'lblText35
        '
        Me.lblText35.BackColor = System.Drawing.Color.Transparent
        Me.lblText35.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText35.Location = New System.Drawing.Point(406, 207)
        Me.lblText35.Name = "lblText35"
        Me.lblText35.Size = New System.Drawing.Size(153, 29)
        Me.lblText35.TabIndex = 82
        Me.lblText35.Text = "Chart of Accounts Report"
        Me.lblText35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag35
        '
        Me.lblDrag35.AllowDrop = True
        Me.lblDrag35.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag35.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag35.Location = New System.Drawing.Point(378, 209)
        Me.lblDrag35.Name = "lblDrag35"
        Me.lblDrag35.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag35.TabIndex = 81
        '
        'lblText34
        '
        Me.lblText34.BackColor = System.Drawing.Color.Transparent
        Me.lblText34.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText34.Location = New System.Drawing.Point(406, 180)
        Me.lblText34.Name = "lblText34"
        Me.lblText34.Size = New System.Drawing.Size(153, 29)
        Me.lblText34.TabIndex = 80
        Me.lblText34.Text = "Net Worth Report"
        Me.lblText34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag34
        '
        Me.lblDrag34.AllowDrop = True
        Me.lblDrag34.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag34.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag34.Location = New System.Drawing.Point(378, 182)
        Me.lblDrag34.Name = "lblDrag34"
        Me.lblDrag34.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag34.TabIndex = 79
        '
        'lblText33
        '
        Me.lblText33.BackColor = System.Drawing.Color.Transparent
        Me.lblText33.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText33.Location = New System.Drawing.Point(406, 153)
        Me.lblText33.Name = "lblText33"
        Me.lblText33.Size = New System.Drawing.Size(153, 29)
        Me.lblText33.TabIndex = 78
        Me.lblText33.Text = "Income/Expense Report"
        Me.lblText33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag33
        '
        Me.lblDrag33.AllowDrop = True
        Me.lblDrag33.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag33.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag33.Location = New System.Drawing.Point(378, 155)
        Me.lblDrag33.Name = "lblDrag33"
        Me.lblDrag33.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag33.TabIndex = 77
        '
        'lblText32
        '
        Me.lblText32.BackColor = System.Drawing.Color.Transparent
        Me.lblText32.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText32.Location = New System.Drawing.Point(406, 126)
        Me.lblText32.Name = "lblText32"
        Me.lblText32.Size = New System.Drawing.Size(153, 29)
        Me.lblText32.TabIndex = 76
        Me.lblText32.Text = "Balance Sheet"
        Me.lblText32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag32
        '
        Me.lblDrag32.AllowDrop = True
        Me.lblDrag32.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag32.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag32.Location = New System.Drawing.Point(378, 128)
        Me.lblDrag32.Name = "lblDrag32"
        Me.lblDrag32.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag32.TabIndex = 75
        '
        'lblText31
        '
        Me.lblText31.BackColor = System.Drawing.Color.Transparent
        Me.lblText31.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText31.Location = New System.Drawing.Point(220, 371)
        Me.lblText31.Name = "lblText31"
        Me.lblText31.Size = New System.Drawing.Size(153, 29)
        Me.lblText31.TabIndex = 74
        Me.lblText31.Text = "Contacts"
        Me.lblText31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag31
        '
        Me.lblDrag31.AllowDrop = True
        Me.lblDrag31.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag31.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag31.Location = New System.Drawing.Point(193, 371)
        Me.lblDrag31.Name = "lblDrag31"
        Me.lblDrag31.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag31.TabIndex = 73
        '
        'lblText29
        '
        Me.lblText29.BackColor = System.Drawing.Color.Transparent
        Me.lblText29.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText29.Location = New System.Drawing.Point(220, 344)
        Me.lblText29.Name = "lblText29"
        Me.lblText29.Size = New System.Drawing.Size(153, 29)
        Me.lblText29.TabIndex = 70
        Me.lblText29.Text = "Print Statements"
        Me.lblText29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag29
        '
        Me.lblDrag29.AllowDrop = True
        Me.lblDrag29.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag29.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag29.Location = New System.Drawing.Point(193, 344)
        Me.lblDrag29.Name = "lblDrag29"
        Me.lblDrag29.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag29.TabIndex = 69
        '
        'lblText28
        '
        Me.lblText28.BackColor = System.Drawing.Color.Transparent
        Me.lblText28.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText28.Location = New System.Drawing.Point(220, 317)
        Me.lblText28.Name = "lblText28"
        Me.lblText28.Size = New System.Drawing.Size(153, 29)
        Me.lblText28.TabIndex = 68
        Me.lblText28.Text = "Print Invoices"
        Me.lblText28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag28
        '
        Me.lblDrag28.AllowDrop = True
        Me.lblDrag28.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag28.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag28.Location = New System.Drawing.Point(193, 317)
        Me.lblDrag28.Name = "lblDrag28"
        Me.lblDrag28.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag28.TabIndex = 67
        '
        'lblText27
        '
        Me.lblText27.BackColor = System.Drawing.Color.Transparent
        Me.lblText27.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText27.Location = New System.Drawing.Point(220, 290)
        Me.lblText27.Name = "lblText27"
        Me.lblText27.Size = New System.Drawing.Size(153, 29)
        Me.lblText27.TabIndex = 66
        Me.lblText27.Text = "Print Cheques"
        Me.lblText27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag27
        '
        Me.lblDrag27.AllowDrop = True
        Me.lblDrag27.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag27.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag27.Location = New System.Drawing.Point(193, 290)
        Me.lblDrag27.Name = "lblDrag27"
        Me.lblDrag27.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag27.TabIndex = 65
        '
        'lblText25
        '
        Me.lblText25.BackColor = System.Drawing.Color.Transparent
        Me.lblText25.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText25.Location = New System.Drawing.Point(220, 263)
        Me.lblText25.Name = "lblText25"
        Me.lblText25.Size = New System.Drawing.Size(153, 29)
        Me.lblText25.TabIndex = 62
        Me.lblText25.Text = "Calculator"
        Me.lblText25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag25
        '
        Me.lblDrag25.AllowDrop = True
        Me.lblDrag25.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag25.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag25.Location = New System.Drawing.Point(193, 263)
        Me.lblDrag25.Name = "lblDrag25"
        Me.lblDrag25.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag25.TabIndex = 61
        '
        'lblText49
        '
        Me.lblText49.BackColor = System.Drawing.Color.Transparent
        Me.lblText49.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText49.Location = New System.Drawing.Point(592, 155)
        Me.lblText49.Name = "lblText49"
        Me.lblText49.Size = New System.Drawing.Size(153, 29)
        Me.lblText49.TabIndex = 110
        Me.lblText49.Text = "T1163 Report"
        Me.lblText49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag49
        '
        Me.lblDrag49.AllowDrop = True
        Me.lblDrag49.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag49.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag49.Location = New System.Drawing.Point(564, 155)
        Me.lblDrag49.Name = "lblDrag49"
        Me.lblDrag49.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag49.TabIndex = 109
        '
        'lblText48
        '
        Me.lblText48.BackColor = System.Drawing.Color.Transparent
        Me.lblText48.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText48.Location = New System.Drawing.Point(592, 236)
        Me.lblText48.Name = "lblText48"
        Me.lblText48.Size = New System.Drawing.Size(153, 29)
        Me.lblText48.TabIndex = 108
        Me.lblText48.Text = "Cash Reconciliation Report"
        Me.lblText48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag48
        '
        Me.lblDrag48.AllowDrop = True
        Me.lblDrag48.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag48.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag48.Location = New System.Drawing.Point(564, 236)
        Me.lblDrag48.Name = "lblDrag48"
        Me.lblDrag48.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag48.TabIndex = 107
        '
        'lblText47
        '
        Me.lblText47.BackColor = System.Drawing.Color.Transparent
        Me.lblText47.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText47.Location = New System.Drawing.Point(592, 209)
        Me.lblText47.Name = "lblText47"
        Me.lblText47.Size = New System.Drawing.Size(153, 29)
        Me.lblText47.TabIndex = 106
        Me.lblText47.Text = "CCA Schedule Report"
        Me.lblText47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag47
        '
        Me.lblDrag47.AllowDrop = True
        Me.lblDrag47.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag47.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag47.Location = New System.Drawing.Point(564, 209)
        Me.lblDrag47.Name = "lblDrag47"
        Me.lblDrag47.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag47.TabIndex = 105
        '
        'lblText45
        '
        Me.lblText45.BackColor = System.Drawing.Color.Transparent
        Me.lblText45.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText45.Location = New System.Drawing.Point(592, 182)
        Me.lblText45.Name = "lblText45"
        Me.lblText45.Size = New System.Drawing.Size(153, 29)
        Me.lblText45.TabIndex = 102
        Me.lblText45.Text = "T2042 Report"
        Me.lblText45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag45
        '
        Me.lblDrag45.AllowDrop = True
        Me.lblDrag45.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag45.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag45.Location = New System.Drawing.Point(564, 182)
        Me.lblDrag45.Name = "lblDrag45"
        Me.lblDrag45.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag45.TabIndex = 101
        '
        'lblText44
        '
        Me.lblText44.BackColor = System.Drawing.Color.Transparent
        Me.lblText44.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText44.Location = New System.Drawing.Point(592, 128)
        Me.lblText44.Name = "lblText44"
        Me.lblText44.Size = New System.Drawing.Size(153, 29)
        Me.lblText44.TabIndex = 100
        Me.lblText44.Text = "Bank Report"
        Me.lblText44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag44
        '
        Me.lblDrag44.AllowDrop = True
        Me.lblDrag44.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag44.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag44.Location = New System.Drawing.Point(564, 128)
        Me.lblDrag44.Name = "lblDrag44"
        Me.lblDrag44.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag44.TabIndex = 99
        '
        'lblText43
        '
        Me.lblText43.BackColor = System.Drawing.Color.Transparent
        Me.lblText43.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText43.Location = New System.Drawing.Point(592, 101)
        Me.lblText43.Name = "lblText43"
        Me.lblText43.Size = New System.Drawing.Size(153, 29)
        Me.lblText43.TabIndex = 98
        Me.lblText43.Text = "General Ledger"
        Me.lblText43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag43
        '
        Me.lblDrag43.AllowDrop = True
        Me.lblDrag43.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag43.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag43.Location = New System.Drawing.Point(564, 101)
        Me.lblDrag43.Name = "lblDrag43"
        Me.lblDrag43.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag43.TabIndex = 97
        '
        'lblText42
        '
        Me.lblText42.BackColor = System.Drawing.Color.Transparent
        Me.lblText42.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText42.Location = New System.Drawing.Point(592, 74)
        Me.lblText42.Name = "lblText42"
        Me.lblText42.Size = New System.Drawing.Size(153, 29)
        Me.lblText42.TabIndex = 96
        Me.lblText42.Text = "Transaction Report"
        Me.lblText42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag42
        '
        Me.lblDrag42.AllowDrop = True
        Me.lblDrag42.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag42.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag42.Location = New System.Drawing.Point(564, 74)
        Me.lblDrag42.Name = "lblDrag42"
        Me.lblDrag42.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag42.TabIndex = 95
        '
        'lblText41
        '
        Me.lblText41.BackColor = System.Drawing.Color.Transparent
        Me.lblText41.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText41.Location = New System.Drawing.Point(406, 99)
        Me.lblText41.Name = "lblText41"
        Me.lblText41.Size = New System.Drawing.Size(153, 29)
        Me.lblText41.TabIndex = 94
        Me.lblText41.Text = "A/P Report"
        Me.lblText41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag41
        '
        Me.lblDrag41.AllowDrop = True
        Me.lblDrag41.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag41.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag41.Location = New System.Drawing.Point(378, 101)
        Me.lblDrag41.Name = "lblDrag41"
        Me.lblDrag41.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag41.TabIndex = 93
        '
        'lblText40
        '
        Me.lblText40.BackColor = System.Drawing.Color.Transparent
        Me.lblText40.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText40.Location = New System.Drawing.Point(406, 72)
        Me.lblText40.Name = "lblText40"
        Me.lblText40.Size = New System.Drawing.Size(153, 29)
        Me.lblText40.TabIndex = 92
        Me.lblText40.Text = "A/R Report"
        Me.lblText40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag40
        '
        Me.lblDrag40.AllowDrop = True
        Me.lblDrag40.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag40.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag40.Location = New System.Drawing.Point(378, 74)
        Me.lblDrag40.Name = "lblDrag40"
        Me.lblDrag40.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag40.TabIndex = 91
        '
        'lblText39
        '
        Me.lblText39.BackColor = System.Drawing.Color.Transparent
        Me.lblText39.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText39.Location = New System.Drawing.Point(406, 342)
        Me.lblText39.Name = "lblText39"
        Me.lblText39.Size = New System.Drawing.Size(153, 29)
        Me.lblText39.TabIndex = 90
        Me.lblText39.Text = "Loan Report"
        Me.lblText39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag39
        '
        Me.lblDrag39.AllowDrop = True
        Me.lblDrag39.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag39.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag39.Location = New System.Drawing.Point(378, 344)
        Me.lblDrag39.Name = "lblDrag39"
        Me.lblDrag39.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag39.TabIndex = 89
        '
        'lblText38
        '
        Me.lblText38.BackColor = System.Drawing.Color.Transparent
        Me.lblText38.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText38.Location = New System.Drawing.Point(406, 288)
        Me.lblText38.Name = "lblText38"
        Me.lblText38.Size = New System.Drawing.Size(153, 29)
        Me.lblText38.TabIndex = 88
        Me.lblText38.Text = "Inventory Report"
        Me.lblText38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag38
        '
        Me.lblDrag38.AllowDrop = True
        Me.lblDrag38.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag38.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag38.Location = New System.Drawing.Point(378, 290)
        Me.lblDrag38.Name = "lblDrag38"
        Me.lblDrag38.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag38.TabIndex = 87
        '
        'lblText37
        '
        Me.lblText37.BackColor = System.Drawing.Color.Transparent
        Me.lblText37.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText37.Location = New System.Drawing.Point(406, 261)
        Me.lblText37.Name = "lblText37"
        Me.lblText37.Size = New System.Drawing.Size(153, 29)
        Me.lblText37.TabIndex = 86
        Me.lblText37.Text = "Capital Asset Schedule"
        Me.lblText37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag37
        '
        Me.lblDrag37.AllowDrop = True
        Me.lblDrag37.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag37.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag37.Location = New System.Drawing.Point(378, 263)
        Me.lblDrag37.Name = "lblDrag37"
        Me.lblDrag37.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag37.TabIndex = 85
        '
        'lblText50
        '
        Me.lblText50.BackColor = System.Drawing.Color.Transparent
        Me.lblText50.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText50.Location = New System.Drawing.Point(36, 342)
        Me.lblText50.Name = "lblText50"
        Me.lblText50.Size = New System.Drawing.Size(153, 29)
        Me.lblText50.TabIndex = 112
        Me.lblText50.Text = "Inventory Adjustment"
        Me.lblText50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag50
        '
        Me.lblDrag50.AllowDrop = True
        Me.lblDrag50.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag50.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag50.Location = New System.Drawing.Point(8, 344)
        Me.lblDrag50.Name = "lblDrag50"
        Me.lblDrag50.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag50.TabIndex = 111
        '
        'lblText51
        '
        Me.lblText51.BackColor = System.Drawing.Color.Transparent
        Me.lblText51.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText51.Location = New System.Drawing.Point(406, 315)
        Me.lblText51.Name = "lblText51"
        Me.lblText51.Size = New System.Drawing.Size(153, 29)
        Me.lblText51.TabIndex = 114
        Me.lblText51.Text = "Advanced Inventory Report"
        Me.lblText51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag51
        '
        Me.lblDrag51.AllowDrop = True
        Me.lblDrag51.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag51.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag51.Location = New System.Drawing.Point(378, 317)
        Me.lblDrag51.Name = "lblDrag51"
        Me.lblDrag51.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag51.TabIndex = 113
        '
        'lblText52
        '
        Me.lblText52.BackColor = System.Drawing.Color.Transparent
        Me.lblText52.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText52.Location = New System.Drawing.Point(221, 398)
        Me.lblText52.Name = "lblText52"
        Me.lblText52.Size = New System.Drawing.Size(153, 29)
        Me.lblText52.TabIndex = 116
        Me.lblText52.Text = "AgExpert Analyst Dashboard"
        Me.lblText52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag52
        '
        Me.lblDrag52.AllowDrop = True
        Me.lblDrag52.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag52.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag52.Location = New System.Drawing.Point(193, 398)
        Me.lblDrag52.Name = "lblDrag52"
        Me.lblDrag52.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag52.TabIndex = 115
        '
        'lblText53
        '
        Me.lblText53.BackColor = System.Drawing.Color.Transparent
        Me.lblText53.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblText53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblText53.Location = New System.Drawing.Point(36, 261)
        Me.lblText53.Name = "lblText53"
        Me.lblText53.Size = New System.Drawing.Size(153, 29)
        Me.lblText53.TabIndex = 118
        Me.lblText53.Text = "Edit or Reverse Transaction"
        Me.lblText53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDrag53
        '
        Me.lblDrag53.AllowDrop = True
        Me.lblDrag53.BackColor = System.Drawing.Color.Transparent
        Me.lblDrag53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDrag53.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDrag53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDrag53.Location = New System.Drawing.Point(8, 263)
        Me.lblDrag53.Name = "lblDrag53"
        Me.lblDrag53.Size = New System.Drawing.Size(24, 24)
        Me.lblDrag53.TabIndex = 117
        '
        'frmToolBarEdit
        '
        Me.AEDialog = True
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(751, 479)
        Me.Controls.Add(Me.lblDrag53)
        Me.Controls.Add(Me.lblText52)
        Me.Controls.Add(Me.lblDrag52)
        Me.Controls.Add(Me.lblDrag51)
        Me.Controls.Add(Me.lblText49)
        Me.Controls.Add(Me.lblText48)
        Me.Controls.Add(Me.lblText47)
        Me.Controls.Add(Me.lblText45)
        Me.Controls.Add(Me.lblText44)
        Me.Controls.Add(Me.lblText43)
        Me.Controls.Add(Me.lblText42)
        Me.Controls.Add(Me.lblText41)
        Me.Controls.Add(Me.lblText40)
        Me.Controls.Add(Me.lblText28)
        Me.Controls.Add(Me.lblText27)
        Me.Controls.Add(Me.lblText25)
        Me.Controls.Add(Me.lblText24)
        Me.Controls.Add(Me.lblText18)
        Me.Controls.Add(Me.lblText17)
        Me.Controls.Add(Me.lblText15)
        Me.Controls.Add(Me.lblText14)
        Me.Controls.Add(Me.lblText13)
        Me.Controls.Add(Me.lblText11)
        Me.Controls.Add(Me.lblDrag50)
        Me.Controls.Add(Me.lblDrag49)
        Me.Controls.Add(Me.lblDrag48)
        Me.Controls.Add(Me.lblDrag47)
        Me.Controls.Add(Me.lblDrag45)
        Me.Controls.Add(Me.lblDrag44)
        Me.Controls.Add(Me.lblDrag43)
        Me.Controls.Add(Me.lblDrag42)
        Me.Controls.Add(Me.lblDrag41)
        Me.Controls.Add(Me.lblDrag40)
        Me.Controls.Add(Me.lblDrag39)
        Me.Controls.Add(Me.lblDrag38)
        Me.Controls.Add(Me.lblDrag37)
        Me.Controls.Add(Me.lblDrag36)
        Me.Controls.Add(Me.lblDrag35)
        Me.Controls.Add(Me.lblDrag34)
        Me.Controls.Add(Me.lblDrag33)
        Me.Controls.Add(Me.lblDrag32)
        Me.Controls.Add(Me.lblDrag31)
        Me.Controls.Add(Me.lblDrag29)
        Me.Controls.Add(Me.lblDrag28)
        Me.Controls.Add(Me.lblDrag27)
        Me.Controls.Add(Me.lblDrag25)
        Me.Controls.Add(Me.lblDrag24)
        Me.Controls.Add(Me.lblDrag23)
        Me.Controls.Add(Me.lblDrag21)
        Me.Controls.Add(Me.lblDrag18)
        Me.Controls.Add(Me.lblDrag17)
        Me.Controls.Add(Me.lblDrag15)
        Me.Controls.Add(Me.lblDrag14)
        Me.Controls.Add(Me.lblDrag13)
        Me.Controls.Add(Me.lblDrag11)
        Me.Controls.Add(Me.lblDrag10)
        Me.Controls.Add(Me.lblDrag9)
        Me.Controls.Add(Me.lblDrag8)
        Me.Controls.Add(Me.lblDrag7)
        Me.Controls.Add(Me.lblDrag6)
        Me.Controls.Add(Me.lblDrag5)
        Me.Controls.Add(Me.lblDrag4)
        Me.Controls.Add(Me.lblDrag3)
        Me.Controls.Add(Me.lblDrag2)
        Me.Controls.Add(Me.lblDrag1)
        Me.Controls.Add(Me.lblDrag0)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnUndo)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.lblText51)
        Me.Controls.Add(Me.lblText39)
        Me.Controls.Add(Me.lblText38)
        Me.Controls.Add(Me.lblText37)
        Me.Controls.Add(Me.lblText36)
        Me.Controls.Add(Me.lblText35)
        Me.Controls.Add(Me.lblText34)
        Me.Controls.Add(Me.lblText33)
        Me.Controls.Add(Me.lblText32)
        Me.Controls.Add(Me.lblText31)
        Me.Controls.Add(Me.lblText29)
        Me.Controls.Add(Me.lblText23)
        Me.Controls.Add(Me.lblText21)
        Me.Controls.Add(Me.lblText53)
        Me.Controls.Add(Me.lblText50)
        Me.Controls.Add(Me.lblText10)
        Me.Controls.Add(Me.lblText9)
        Me.Controls.Add(Me.lblText8)
        Me.Controls.Add(Me.lblText7)
        Me.Controls.Add(Me.lblText6)
        Me.Controls.Add(Me.lblText5)
        Me.Controls.Add(Me.lblText4)
        Me.Controls.Add(Me.lblText3)
        Me.Controls.Add(Me.lblText2)
        Me.Controls.Add(Me.lblText1)
        Me.Controls.Add(Me.lblText0)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Name = "frmToolBarEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customize Toolbar"
        Me.grpMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
