Partial Class frmUSB
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me.GBt2t3alarms.Controls.Add(Me.T3gt)
        Me.GBt2t3alarms.Controls.Add(Me.Label62)
        Me.GBt2t3alarms.Controls.Add(Me.T3select)
        Me.GBt2t3alarms.Controls.Add(Me.T2lt)
        Me.GBt2t3alarms.Controls.Add(Me.T2gt)
        Me.GBt2t3alarms.Controls.Add(Me.Label95)
        Me.GBt2t3alarms.Controls.Add(Me.T2select)
        Me.GBt2t3alarms.Location = New System.Drawing.Point(90, 118)
        Me.GBt2t3alarms.Name = "GBt2t3alarms"
        Me.GBt2t3alarms.Size = New System.Drawing.Size(156, 51)
        Me.GBt2t3alarms.TabIndex = 0
        Me.GBt2t3alarms.TabStop = False
        '
        'T3lt
        '
        Me.T3lt.AutoSize = True
        Me.T3lt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T3lt.Location = New System.Drawing.Point(122, 34)
        Me.T3lt.Name = "T3lt"
        Me.T3lt.Size = New System.Drawing.Size(30, 14)
        Me.T3lt.TabIndex = 0
        Me.T3lt.Tag = "z"
        Me.T3lt.Text = "<"
        Me.T3lt.UseVisualStyleBackColor = True
        '
        'T3gt
        '
        Me.T3gt.AutoSize = True
        Me.T3gt.Checked = True
        Me.T3gt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.T3gt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T3gt.Location = New System.Drawing.Point(122, 20)
        Me.T3gt.Name = "T3gt"
        Me.T3gt.Size = New System.Drawing.Size(30, 14)
        Me.T3gt.TabIndex = 1
        Me.T3gt.Tag = "z"
        Me.T3gt.Text = ">"
        Me.T3gt.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(79, 8)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(28, 12)
        Me.Label62.TabIndex = 2
        Me.Label62.Tag = "z"
        Me.Label62.Text = "T3 °C"
        '
        'T3select
        '
        Me.T3select.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.T3select.Location = New System.Drawing.Point(80, 20)
        Me.T3select.Maximum = New Decimal(New Integer() {126, 0, 0, 0})
        Me.T3select.Minimum = New Decimal(New Integer() {39, 0, 0, -2147483648})
        Me.T3select.Name = "T3select"
        Me.T3select.ReadOnly = True
        Me.T3select.Size = New System.Drawing.Size(40, 20)
        Me.T3select.TabIndex = 3
        Me.T3select.Tag = "z"
        '
        'T2lt
        '
        Me.T2lt.AutoSize = True
        Me.T2lt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T2lt.Location = New System.Drawing.Point(47, 34)
        Me.T2lt.Name = "T2lt"
        Me.T2lt.Size = New System.Drawing.Size(30, 14)
        Me.T2lt.TabIndex = 4
        Me.T2lt.Tag = "z"
        Me.T2lt.Text = "<"
        Me.T2lt.UseVisualStyleBackColor = True
        '
        'T2gt
        '
        Me.T2gt.AutoSize = True
        Me.T2gt.Checked = True
        Me.T2gt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.T2gt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T2gt.Location = New System.Drawing.Point(47, 20)
        Me.T2gt.Name = "T2gt"
        Me.T2gt.Size = New System.Drawing.Size(30, 14)
        Me.T2gt.TabIndex = 5
        Me.T2gt.Tag = "z"
        Me.T2gt.Text = ">"
        Me.T2gt.UseVisualStyleBackColor = True
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(4, 8)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(28, 12)
        Me.Label95.TabIndex = 6
        Me.Label95.Tag = "z"
        Me.Label95.Text = "T2 °C"
        '
        'T2select
        '
        Me.T2select.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.T2select.Location = New System.Drawing.Point(5, 20)
        Me.T2select.Maximum = New Decimal(New Integer() {126, 0, 0, 0})
        Me.T2select.Minimum = New Decimal(New Integer() {39, 0, 0, -2147483648})
        Me.T2select.Name = "T2select"
        Me.T2select.ReadOnly = True
        Me.T2select.Size = New System.Drawing.Size(40, 20)
        Me.T2select.TabIndex = 7
        Me.T2select.Tag = "z"
        '
        'GBspeedalarms
        '
        Me.GBspeedalarms.Controls.Add(Me.MaxSpeedSelect)
        Me.GBspeedalarms.Controls.Add(Me.MinSpeedSelect)
        Me.GBspeedalarms.Controls.Add(Me.Label92)
        Me.GBspeedalarms.Controls.Add(Me.Label94)
        Me.GBspeedalarms.Controls.Add(Me.Label93)
        Me.GBspeedalarms.Controls.Add(Me.Label90)
        Me.GBspeedalarms.Controls.Add(Me.Label91)
        Me.GBspeedalarms.Location = New System.Drawing.Point(248, 118)
        Me.GBspeedalarms.Name = "GBspeedalarms"
        Me.GBspeedalarms.Size = New System.Drawing.Size(113, 51)
        Me.GBspeedalarms.TabIndex = 1
        Me.GBspeedalarms.TabStop = False
        '
        'MaxSpeedSelect
        '
        Me.MaxSpeedSelect.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MaxSpeedSelect.Location = New System.Drawing.Point(58, 20)
        Me.MaxSpeedSelect.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.MaxSpeedSelect.Name = "MaxSpeedSelect"
        Me.MaxSpeedSelect.ReadOnly = True
        Me.MaxSpeedSelect.Size = New System.Drawing.Size(40, 20)
        Me.MaxSpeedSelect.TabIndex = 0
        '
        'MinSpeedSelect
        '
        Me.MinSpeedSelect.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MinSpeedSelect.Location = New System.Drawing.Point(5, 20)
        Me.MinSpeedSelect.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.MinSpeedSelect.Name = "MinSpeedSelect"
        Me.MinSpeedSelect.ReadOnly = True
        Me.MinSpeedSelect.Size = New System.Drawing.Size(46, 20)
        Me.MinSpeedSelect.TabIndex = 1
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(99, 24)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(14, 12)
        Me.Label92.TabIndex = 2
        Me.Label92.Text = "x10"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(5, 40)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(30, 9)
        Me.Label94.TabIndex = 3
        Me.Label94.Text = "km/h"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(58, 40)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(40, 9)
        Me.Label93.TabIndex = 4
        Me.Label93.Text = "km/h"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(4, 8)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(35, 12)
        Me.Label90.TabIndex = 5
        Me.Label90.Text = "min v"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(57, 8)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(37, 12)
        Me.Label91.TabIndex = 6
        Me.Label91.Text = "max v"
        '
        'GBcvsalarm
        '
        Me.GBcvsalarm.Controls.Add(Me.Label87)
        Me.GBcvsalarm.Controls.Add(Me.CellVolt1)
        Me.GBcvsalarm.Controls.Add(Me.CellVolt01)
        Me.GBcvsalarm.Controls.Add(Me.Label89)
        Me.GBcvsalarm.Location = New System.Drawing.Point(9, 170)
        Me.GBcvsalarm.Name = "GBcvsalarm"
        Me.GBcvsalarm.Size = New System.Drawing.Size(150, 30)
        Me.GBcvsalarm.TabIndex = 2
        Me.GBcvsalarm.TabStop = False
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(4, 12)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(45, 12)
        Me.Label87.TabIndex = 0
        Me.Label87.Text = "LCV (V)"
        '
        'CellVolt1
        '
        Me.CellVolt1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CellVolt1.Location = New System.Drawing.Point(52, 8)
        Me.CellVolt1.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.CellVolt1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.CellVolt1.Name = "CellVolt1"
        Me.CellVolt1.ReadOnly = True
        Me.CellVolt1.Size = New System.Drawing.Size(34, 20)
        Me.CellVolt1.TabIndex = 1
        Me.CellVolt1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'CellVolt01
        '
        Me.CellVolt01.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CellVolt01.Location = New System.Drawing.Point(98, 8)
        Me.CellVolt01.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.CellVolt01.Name = "CellVolt01"
        Me.CellVolt01.ReadOnly = True
        Me.CellVolt01.Size = New System.Drawing.Size(40, 20)
        Me.CellVolt01.TabIndex = 2
        Me.CellVolt01.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(84, 2)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(20, 29)
        Me.Label89.TabIndex = 3
        Me.Label89.Text = "."
        '
        'ClearAlarms
        '
        Me.ClearAlarms.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClearAlarms.Location = New System.Drawing.Point(250, 172)
        Me.ClearAlarms.Name = "ClearAlarms"
        Me.ClearAlarms.Size = New System.Drawing.Size(112, 24)
        Me.ClearAlarms.TabIndex = 3
        Me.ClearAlarms.Text = "Clear Alarm Thresholds"
        Me.ClearAlarms.UseVisualStyleBackColor = True
        '
        'tempPAlabel
        '
        Me.tempPAlabel.AutoSize = True
        Me.tempPAlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tempPAlabel.Location = New System.Drawing.Point(182, 17)
        Me.tempPAlabel.Name = "tempPAlabel"
        Me.tempPAlabel.Size = New System.Drawing.Size(25, 12)
        Me.tempPAlabel.TabIndex = 4
        Me.tempPAlabel.Text = "tFET"
        '
        'CapLimitLabel
        '
        Me.CapLimitLabel.AutoSize = True
        Me.CapLimitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapLimitLabel.Location = New System.Drawing.Point(11, 17)
        Me.CapLimitLabel.Name = "CapLimitLabel"
        Me.CapLimitLabel.Size = New System.Drawing.Size(40, 12)
        Me.CapLimitLabel.TabIndex = 5
        Me.CapLimitLabel.Text = "CapMax"
        '
        'VolLimitLabel
        '
        Me.VolLimitLabel.AutoSize = True
        Me.VolLimitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolLimitLabel.Location = New System.Drawing.Point(86, 17)
        Me.VolLimitLabel.Name = "VolLimitLabel"
        Me.VolLimitLabel.Size = New System.Drawing.Size(30, 12)
        Me.VolLimitLabel.TabIndex = 6
        Me.VolLimitLabel.Text = "Ubat"
        '
        'tempPAlimit
        '
        Me.tempPAlimit.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tempPAlimit.Location = New System.Drawing.Point(182, 31)
        Me.tempPAlimit.Maximum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.tempPAlimit.Name = "tempPAlimit"
        Me.tempPAlimit.ReadOnly = True
        Me.tempPAlimit.Size = New System.Drawing.Size(45, 20)
        Me.tempPAlimit.TabIndex = 7
        '
        'VolLimit1
        '
        Me.VolLimit1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.VolLimit1.Location = New System.Drawing.Point(136, 31)
        Me.VolLimit1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.VolLimit1.Name = "VolLimit1"
        Me.VolLimit1.ReadOnly = True
        Me.VolLimit1.Size = New System.Drawing.Size(30, 20)
        Me.VolLimit1.TabIndex = 8
        '
        'VolLimit0
        '
        Me.VolLimit0.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.VolLimit0.Location = New System.Drawing.Point(86, 31)
        Me.VolLimit0.Maximum = New Decimal(New Integer() {73, 0, 0, 0})
        Me.VolLimit0.Name = "VolLimit0"
        Me.VolLimit0.ReadOnly = True
        Me.VolLimit0.Size = New System.Drawing.Size(40, 20)
        Me.VolLimit0.TabIndex = 9
        '
        'CapaLimit
        '
        Me.CapaLimit.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CapaLimit.Location = New System.Drawing.Point(10, 31)
        Me.CapaLimit.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.CapaLimit.Name = "CapaLimit"
        Me.CapaLimit.ReadOnly = True
        Me.CapaLimit.Size = New System.Drawing.Size(45, 20)
        Me.CapaLimit.TabIndex = 10
        '
        'VolLimitLabel2
        '
        Me.VolLimitLabel2.AutoSize = True
        Me.VolLimitLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolLimitLabel2.Location = New System.Drawing.Point(124, 25)
        Me.VolLimitLabel2.Name = "VolLimitLabel2"
        Me.VolLimitLabel2.Size = New System.Drawing.Size(20, 29)
        Me.VolLimitLabel2.TabIndex = 11
        Me.VolLimitLabel2.Text = "."
        '
        'CapLimitUnit
        '
        Me.CapLimitUnit.AutoSize = True
        Me.CapLimitUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapLimitUnit.Location = New System.Drawing.Point(56, 35)
        Me.CapLimitUnit.Name = "CapLimitUnit"
        Me.CapLimitUnit.Size = New System.Drawing.Size(22, 12)
        Me.CapLimitUnit.TabIndex = 12
        Me.CapLimitUnit.Text = "x0.1Ah"
        '
        'tempPAlabel2
        '
        Me.tempPAlabel2.AutoSize = True
        Me.tempPAlabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tempPAlabel2.Location = New System.Drawing.Point(228, 35)
        Me.tempPAlabel2.Name = "tempPAlabel2"
        Me.tempPAlabel2.Size = New System.Drawing.Size(16, 12)
        Me.tempPAlabel2.TabIndex = 13
        Me.tempPAlabel2.Text = "°C"
        '
        'GroupESC
        '
        Me.GroupESC.Controls.Add(Me.ESCinfo)
        Me.GroupESC.Controls.Add(Me.ESClabel)
        Me.GroupESC.Controls.Add(Me.ESC)
        Me.GroupESC.Controls.Add(Me.C200button)
        Me.GroupESC.Controls.Add(Me.GBESCselect)
        Me.GroupESC.Location = New System.Drawing.Point(140, 68)
        Me.GroupESC.Name = "GroupESC"
        Me.GroupESC.Size = New System.Drawing.Size(318, 238)
        Me.GroupESC.TabIndex = 0
        Me.GroupESC.TabStop = False
        Me.GroupESC.Text = "MAIN SENSOR"
        '
        'ESCinfo
        '
        Me.ESCinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ESCinfo.Location = New System.Drawing.Point(211, 15)
        Me.ESCinfo.Name = "ESCinfo"
        Me.ESCinfo.Size = New System.Drawing.Size(46, 23)
        Me.ESCinfo.TabIndex = 0
        Me.ESCinfo.Text = "info"
        Me.ESCinfo.UseVisualStyleBackColor = True
        '
        'ESClabel
        '
        Me.ESClabel.AutoSize = True
        Me.ESClabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ESClabel.Location = New System.Drawing.Point(4, 20)
        Me.ESClabel.Name = "ESClabel"
        Me.ESClabel.Size = New System.Drawing.Size(26, 12)
        Me.ESClabel.TabIndex = 1
        Me.ESClabel.Text = "type"
        '
        'ESC
        '
        Me.ESC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ESC.DropDownWidth = 230
        Me.ESC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ESC.FormattingEnabled = True
        Me.ESC.Items.AddRange(New Object() {"none", "Kontronik JIVE, Heli JIVE", "Kontronik KOSMIK", "Kontronik JIVE Pro", "Kontronik KOSMIK (KT)", "Kontronik JIVE Pro (KT)", "Kontronik KOLIBRI", "Kontronik KONTROL-X", "YGE LVT|HVT", "YGE LVT|HVT +BEC", "Castle Creations ICE/EDGE", "Graupner/SJ BLC+T", "JETI MEZON", "Hobbywing Platinum v3", "Hobbywing Platinum v4", "HiFei KingKong III Pro", "HERKULES III", "DJI NAZA", "AC-3Xv3", "Scorpion Tribunus", "PixHawk PX4", "C200 (current sensor standalone)", "(== test values ==)"})
        Me.ESC.Location = New System.Drawing.Point(32, 16)
        Me.ESC.MaxDropDownItems = 23
        Me.ESC.Name = "ESC"
        Me.ESC.Size = New System.Drawing.Size(176, 21)
        Me.ESC.TabIndex = 2
        '
        'C200button
        '
        Me.C200button.BackColor = System.Drawing.Color.LightGray
        Me.C200button.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C200button.Location = New System.Drawing.Point(260, 15)
        Me.C200button.Name = "C200button"
        Me.C200button.Size = New System.Drawing.Size(52, 23)
        Me.C200button.TabIndex = 3
        Me.C200button.Text = "C200"
        Me.C200button.UseVisualStyleBackColor = False
        '
        'GBESCselect
        '
        Me.GBESCselect.Controls.Add(Me.NAZAlabel)
        Me.GBESCselect.Controls.Add(Me.NAZAsetup)
        Me.GBESCselect.Controls.Add(Me.AC3CurrentSensor)
        Me.GBESCselect.Controls.Add(Me.bCC100Hz)
        Me.GBESCselect.Controls.Add(Me.ButtonKWA46)
        Me.GBESCselect.Controls.Add(Me.HWv460)
        Me.GBESCselect.Controls.Add(Me.GBimotshunt)
        Me.GBESCselect.Controls.Add(Me.GBrpm)
        Me.GBESCselect.Controls.Add(Me.Mopto)
        Me.GBESCselect.Controls.Add(Me.BaudrateCorr)
        Me.GBESCselect.Controls.Add(Me.BRClabel)
        Me.GBESCselect.Controls.Add(Me.BRCcover)
        Me.GBESCselect.Controls.Add(Me.BRCexpert)
        Me.GBESCselect.Location = New System.Drawing.Point(6, 42)
        Me.GBESCselect.Name = "GBESCselect"
        Me.GBESCselect.Size = New System.Drawing.Size(306, 190)
        Me.GBESCselect.TabIndex = 4
        Me.GBESCselect.TabStop = False
        '
        'NAZAlabel
        '
        Me.NAZAlabel.AutoSize = True
        Me.NAZAlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NAZAlabel.ForeColor = System.Drawing.Color.DarkRed
        Me.NAZAlabel.Location = New System.Drawing.Point(65, 12)
        Me.NAZAlabel.Name = "NAZAlabel"
        Me.NAZAlabel.Size = New System.Drawing.Size(160, 24)
        Me.NAZAlabel.TabIndex = 0
        Me.NAZAlabel.Text = "NAZA"
        '
        'NAZAsetup
        '
        Me.NAZAsetup.Controls.Add(Me.GroupBox3)
        Me.NAZAsetup.Controls.Add(Me.GroupBox2)
        Me.NAZAsetup.Location = New System.Drawing.Point(4, 34)
        Me.NAZAsetup.Name = "NAZAsetup"
        Me.NAZAsetup.Size = New System.Drawing.Size(298, 152)
        Me.NAZAsetup.TabIndex = 1
        Me.NAZAsetup.TabStop = False
        Me.NAZAsetup.Text = "NAZA setup"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.nazaClearAlarms)
        Me.GroupBox3.Controls.Add(Me.Label104)
        Me.GroupBox3.Controls.Add(Me.nazaTimerMM)
        Me.GroupBox3.Controls.Add(Me.nazaTimerHH)
        Me.GroupBox3.Controls.Add(Me.Label105)
        Me.GroupBox3.Controls.Add(Me.Label103)
        Me.GroupBox3.Controls.Add(Me.nazaLalt)
        Me.GroupBox3.Controls.Add(Me.Label102)
        Me.GroupBox3.Controls.Add(Me.nazaLdistance)
        Me.GroupBox3.Controls.Add(Me.Label98)
        Me.GroupBox3.Controls.Add(Me.nazaLubec01)
        Me.GroupBox3.Controls.Add(Me.nazaLubec)
        Me.GroupBox3.Controls.Add(Me.Label101)
        Me.GroupBox3.Controls.Add(Me.Label106)
        Me.GroupBox3.Controls.Add(Me.Label107)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 14)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(150, 134)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "NAZA alarms"
        '
        'nazaClearAlarms
        '
        Me.nazaClearAlarms.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nazaClearAlarms.Location = New System.Drawing.Point(4, 106)
        Me.nazaClearAlarms.Name = "nazaClearAlarms"
        Me.nazaClearAlarms.Size = New System.Drawing.Size(140, 22)
        Me.nazaClearAlarms.TabIndex = 0
        Me.nazaClearAlarms.Text = "clear NAZA alarms"
        Me.nazaClearAlarms.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(112, 66)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(14, 12)
        Me.Label104.TabIndex = 1
        Me.Label104.Text = "m"
        '
        'nazaTimerMM
        '
        Me.nazaTimerMM.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.nazaTimerMM.Location = New System.Drawing.Point(92, 84)
        Me.nazaTimerMM.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.nazaTimerMM.Name = "nazaTimerMM"
        Me.nazaTimerMM.Size = New System.Drawing.Size(40, 20)
        Me.nazaTimerMM.TabIndex = 2
        '
        'nazaTimerHH
        '
        Me.nazaTimerHH.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.nazaTimerHH.Location = New System.Drawing.Point(50, 84)
        Me.nazaTimerHH.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nazaTimerHH.Name = "nazaTimerHH"
        Me.nazaTimerHH.Size = New System.Drawing.Size(36, 20)
        Me.nazaTimerHH.TabIndex = 3
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(4, 88)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(44, 12)
        Me.Label105.TabIndex = 4
        Me.Label105.Text = "timer h:m"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(4, 64)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(40, 12)
        Me.Label103.TabIndex = 5
        Me.Label103.Text = "alt. max"
        '
        'nazaLalt
        '
        Me.nazaLalt.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.nazaLalt.Location = New System.Drawing.Point(50, 61)
        Me.nazaLalt.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nazaLalt.Name = "nazaLalt"
        Me.nazaLalt.Size = New System.Drawing.Size(60, 20)
        Me.nazaLalt.TabIndex = 6
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.Location = New System.Drawing.Point(112, 42)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(14, 12)
        Me.Label102.TabIndex = 7
        Me.Label102.Text = "m"
        '
        'nazaLdistance
        '
        Me.nazaLdistance.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.nazaLdistance.Location = New System.Drawing.Point(50, 38)
        Me.nazaLdistance.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nazaLdistance.Name = "nazaLdistance"
        Me.nazaLdistance.Size = New System.Drawing.Size(60, 20)
        Me.nazaLdistance.TabIndex = 8
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(4, 42)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(40, 12)
        Me.Label98.TabIndex = 9
        Me.Label98.Text = "dist. max"
        '
        'nazaLubec01
        '
        Me.nazaLubec01.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.nazaLubec01.Location = New System.Drawing.Point(92, 15)
        Me.nazaLubec01.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.nazaLubec01.Name = "nazaLubec01"
        Me.nazaLubec01.Size = New System.Drawing.Size(34, 20)
        Me.nazaLubec01.TabIndex = 10
        '
        'nazaLubec
        '
        Me.nazaLubec.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.nazaLubec.Location = New System.Drawing.Point(50, 15)
        Me.nazaLubec.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nazaLubec.Name = "nazaLubec"
        Me.nazaLubec.Size = New System.Drawing.Size(34, 20)
        Me.nazaLubec.TabIndex = 11
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(4, 19)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(40, 12)
        Me.Label101.TabIndex = 12
        Me.Label101.Text = "Ubec min"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(82, 8)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(14, 24)
        Me.Label106.TabIndex = 13
        Me.Label106.Text = "."
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(128, 19)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(12, 12)
        Me.Label107.TabIndex = 14
        Me.Label107.Text = "V"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label86)
        Me.GroupBox2.Controls.Add(Me.DSTlabel)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.DSTbutton)
        Me.GroupBox2.Controls.Add(Me.Label59)
        Me.GroupBox2.Controls.Add(Me.MagDdegrees)
        Me.GroupBox2.Controls.Add(Me.TZbox)
        Me.GroupBox2.Controls.Add(Me.MagDminutes)
        Me.GroupBox2.Controls.Add(Me.TZlabel)
        Me.GroupBox2.Controls.Add(Me.Label100)
        Me.GroupBox2.Controls.Add(Me.Label108)
        Me.GroupBox2.Location = New System.Drawing.Point(156, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(138, 134)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "clock / compass"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(32, 112)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(80, 12)
        Me.Label86.TabIndex = 0
        Me.Label86.Text = "NOAA calculator"
        '
        'DSTlabel
        '
        Me.DSTlabel.AutoSize = True
        Me.DSTlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DSTlabel.Location = New System.Drawing.Point(4, 42)
        Me.DSTlabel.Name = "DSTlabel"
        Me.DSTlabel.Size = New System.Drawing.Size(56, 12)
        Me.DSTlabel.TabIndex = 1
        Me.DSTlabel.Text = "summer time"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.S32Terminal.My.Resources.Resources.NOAA
        Me.PictureBox1.Location = New System.Drawing.Point(4, 106)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'DSTbutton
        '
        Me.DSTbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DSTbutton.Location = New System.Drawing.Point(66, 37)
        Me.DSTbutton.Name = "DSTbutton"
        Me.DSTbutton.Size = New System.Drawing.Size(44, 22)
        Me.DSTbutton.TabIndex = 3
        Me.DSTbutton.Text = "DST"
        Me.DSTbutton.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(4, 66)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 12)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "magnetic declination"
        '
        'MagDdegrees
        '
        Me.MagDdegrees.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MagDdegrees.Location = New System.Drawing.Point(4, 80)
        Me.MagDdegrees.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.MagDdegrees.Minimum = New Decimal(New Integer() {99, 0, 0, -2147483648})
        Me.MagDdegrees.Name = "MagDdegrees"
        Me.MagDdegrees.Size = New System.Drawing.Size(46, 20)
        Me.MagDdegrees.TabIndex = 5
        '
        'TZbox
        '
        Me.TZbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TZbox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.TZbox.FormattingEnabled = True
        Me.TZbox.Items.AddRange(New Object() {"-12", "-11", "-10", "-9", "-8", "-7", "-6", "-5", "-4", "-3", "-2", "-1", "0 GMT", "+1", "+2", "+3", "+4", "+5", "+6", "+7", "+8", "+9", "+10", "+11", "+12"})
        Me.TZbox.Location = New System.Drawing.Point(66, 13)
        Me.TZbox.MaxDropDownItems = 23
        Me.TZbox.Name = "TZbox"
        Me.TZbox.Size = New System.Drawing.Size(66, 21)
        Me.TZbox.TabIndex = 6
        '
        'MagDminutes
        '
        Me.MagDminutes.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MagDminutes.Location = New System.Drawing.Point(66, 80)
        Me.MagDminutes.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.MagDminutes.Name = "MagDminutes"
        Me.MagDminutes.Size = New System.Drawing.Size(40, 20)
        Me.MagDminutes.TabIndex = 7
        '
        'TZlabel
        '
        Me.TZlabel.AutoSize = True
        Me.TZlabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TZlabel.Location = New System.Drawing.Point(4, 17)
        Me.TZlabel.Name = "TZlabel"
        Me.TZlabel.Size = New System.Drawing.Size(50, 12)
        Me.TZlabel.TabIndex = 8
        Me.TZlabel.Text = "time zone"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(52, 82)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(10, 12)
        Me.Label100.TabIndex = 9
        Me.Label100.Text = "°"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(108, 82)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(10, 12)
        Me.Label108.TabIndex = 10
        Me.Label108.Text = "'"
        '
        'AC3CurrentSensor
        '
        Me.AC3CurrentSensor.BackColor = System.Drawing.Color.LightGray
        Me.AC3CurrentSensor.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AC3CurrentSensor.Location = New System.Drawing.Point(6, 10)
        Me.AC3CurrentSensor.Name = "AC3CurrentSensor"
        Me.AC3CurrentSensor.Size = New System.Drawing.Size(70, 23)
        Me.AC3CurrentSensor.TabIndex = 2
        Me.AC3CurrentSensor.Text = "I-sensor"
        Me.AC3CurrentSensor.UseVisualStyleBackColor = False
        '
        'bCC100Hz
        '
        Me.bCC100Hz.BackColor = System.Drawing.Color.LightGray
        Me.bCC100Hz.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bCC100Hz.Location = New System.Drawing.Point(6, 10)
        Me.bCC100Hz.Name = "bCC100Hz"
        Me.bCC100Hz.Size = New System.Drawing.Size(170, 23)
        Me.bCC100Hz.TabIndex = 3
        Me.bCC100Hz.Text = "THR Pulse Frequency = 50Hz"
        Me.bCC100Hz.UseVisualStyleBackColor = False
        '
        'ButtonKWA46
        '
        Me.ButtonKWA46.BackColor = System.Drawing.Color.LightGray
        Me.ButtonKWA46.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonKWA46.Location = New System.Drawing.Point(6, 10)
        Me.ButtonKWA46.Name = "ButtonKWA46"
        Me.ButtonKWA46.Size = New System.Drawing.Size(56, 23)
        Me.ButtonKWA46.TabIndex = 4
        Me.ButtonKWA46.Text = "kwa46"
        Me.ButtonKWA46.UseVisualStyleBackColor = False
        '
        'HWv460
        '
        Me.HWv460.BackColor = System.Drawing.Color.LightGray
        Me.HWv460.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HWv460.Location = New System.Drawing.Point(6, 10)
        Me.HWv460.Name = "HWv460"
        Me.HWv460.Size = New System.Drawing.Size(70, 23)
        Me.HWv460.TabIndex = 5
        Me.HWv460.Text = "60A version"
        Me.HWv460.UseVisualStyleBackColor = False
        '
        'GBimotshunt
        '
        Me.GBimotshunt.Controls.Add(Me.ImotCal)
        Me.GBimotshunt.Controls.Add(Me.Label5)
        Me.GBimotshunt.Controls.Add(Me.Label88)
        Me.GBimotshunt.Location = New System.Drawing.Point(6, 36)
        Me.GBimotshunt.Name = "GBimotshunt"
        Me.GBimotshunt.Size = New System.Drawing.Size(80, 66)
        Me.GBimotshunt.TabIndex = 6
        Me.GBimotshunt.TabStop = False
        Me.GBimotshunt.Text = "shunt"
        '
        'ImotCal
        '
        Me.ImotCal.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ImotCal.Location = New System.Drawing.Point(6, 32)
        Me.ImotCal.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.ImotCal.Minimum = New Decimal(New Integer() {63, 0, 0, -2147483648})
        Me.ImotCal.Name = "ImotCal"
        Me.ImotCal.ReadOnly = True
        Me.ImotCal.Size = New System.Drawing.Size(44, 20)
        Me.ImotCal.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Imot / mAh"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(52, 36)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(26, 12)
        Me.Label88.TabIndex = 2
        Me.Label88.Text = "corr."
        '
        'GBrpm
        '
        Me.GBrpm.Controls.Add(Me.Button5)
        Me.GBrpm.Controls.Add(Me.Poles)
        Me.GBrpm.Controls.Add(Me.Label36)
        Me.GBrpm.Controls.Add(Me.Label37)
        Me.GBrpm.Controls.Add(Me.Pinion)
        Me.GBrpm.Controls.Add(Me.ComboBox3)
        Me.GBrpm.Controls.Add(Me.Label38)
        Me.GBrpm.Controls.Add(Me.Maingear)
        Me.GBrpm.Controls.Add(Me.Label39)
        Me.GBrpm.Controls.Add(Me.CheckBox3)
        Me.GBrpm.Controls.Add(Me.HZR01)
        Me.GBrpm.Controls.Add(Me.NumericUpDown13)
        Me.GBrpm.Controls.Add(Me.Label40)
        Me.GBrpm.Controls.Add(Me.Label41)
        Me.GBrpm.Controls.Add(Me.HZR001)
        Me.GBrpm.Controls.Add(Me.NumericUpDown15)
        Me.GBrpm.Controls.Add(Me.NumericUpDown16)
        Me.GBrpm.Controls.Add(Me.Label43)
        Me.GBrpm.Controls.Add(Me.Label44)
        Me.GBrpm.Controls.Add(Me.NumericUpDown17)
        Me.GBrpm.Controls.Add(Me.Label45)
        Me.GBrpm.Controls.Add(Me.NumericUpDown18)
        Me.GBrpm.Controls.Add(Me.Label46)
        Me.GBrpm.Controls.Add(Me.RichTextBox3)
        Me.GBrpm.Controls.Add(Me.R1)
        Me.GBrpm.Controls.Add(Me.Label47)
        Me.GBrpm.Controls.Add(Me.PoleDis)
        Me.GBrpm.Controls.Add(Me.NumericUpDown20)
        Me.GBrpm.Controls.Add(Me.R01)
        Me.GBrpm.Controls.Add(Me.NumericUpDown22)
        Me.GBrpm.Controls.Add(Me.Label49)
        Me.GBrpm.Controls.Add(Me.R001)
        Me.GBrpm.Controls.Add(Me.Label50)
        Me.GBrpm.Controls.Add(Me.Label51)
        Me.GBrpm.Controls.Add(Me.Label52)
        Me.GBrpm.Controls.Add(Me.Label53)
        Me.GBrpm.Controls.Add(Me.Label54)
        Me.GBrpm.Controls.Add(Me.Label55)
        Me.GBrpm.Controls.Add(Me.CheckBox6)
        Me.GBrpm.Controls.Add(Me.RatioByGear)
        Me.GBrpm.Controls.Add(Me.Label56)
        Me.GBrpm.Controls.Add(Me.RatioNumerical)
        Me.GBrpm.Location = New System.Drawing.Point(90, 36)
        Me.GBrpm.Name = "GBrpm"
        Me.GBrpm.Size = New System.Drawing.Size(212, 112)
        Me.GBrpm.TabIndex = 7
        Me.GBrpm.TabStop = False
        Me.GBrpm.Text = "RPM"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(166, 46)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 22)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "num."
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Poles
        '
        Me.Poles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Poles.DropDownWidth = 120
        Me.Poles.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Poles.FormattingEnabled = True
        Me.Poles.Items.AddRange(New Object() {"2", "4", "6", "8", "10", "12", "14", "16", "18", "20", "22", "24", "26", "28", "30", "32", "34", "36", "38", "40", "42", "44", "46", "48", "50", "52", "54", "56", "58", "60", "62", "64", " KIRA", " FUN", " KBM", " Align250SP", " Align400x", " Align450x", " Align500x", " Align600x", " Align650x", " HK2221", " HK3026-1600", " HK3026-1900", " TANGO", " A40", " A50 ET", " HK3026-1000", " HK3026-1210", " HK4015", " HK4020", " HK4025", " HK4035-xxx", " HK4225", " Align700M", " Align700MX", " PYRO", " HK3026-880", " HK3026-1400", " HKIII 4025", " HK4035-560", " ORBIT 25-08", " ORBIT 30-12", " PYRO xxx", " PYRO 600-11", " PYRO 600-12", " PYRO 650", " PYRO 700", " KORA", " KORATOP", " PYRO 600-8", " PYRO 600-9", " DANCER"})
        Me.Poles.Location = New System.Drawing.Point(40, 12)
        Me.Poles.MaxDropDownItems = 23
        Me.Poles.Name = "Poles"
        Me.Poles.Size = New System.Drawing.Size(100, 21)
        Me.Poles.TabIndex = 1
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(4, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(32, 12)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "poles"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(4, 36)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 12)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "pinion"
        '
        'Pinion
        '
        Me.Pinion.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Pinion.Location = New System.Drawing.Point(4, 48)
        Me.Pinion.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.Pinion.Name = "Pinion"
        Me.Pinion.Size = New System.Drawing.Size(40, 20)
        Me.Pinion.TabIndex = 4
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(40, 12)
        Me.ComboBox3.MaxDropDownItems = 23
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox3.TabIndex = 5
        Me.ComboBox3.Visible = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(48, 36)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(46, 12)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "main gear"
        '
        'Maingear
        '
        Me.Maingear.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Maingear.Location = New System.Drawing.Point(48, 48)
        Me.Maingear.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.Maingear.Name = "Maingear"
        Me.Maingear.Size = New System.Drawing.Size(44, 20)
        Me.Maingear.TabIndex = 7
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(96, 36)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(22, 12)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "+.x"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(180, 90)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(20, 14)
        Me.CheckBox3.TabIndex = 9
        Me.CheckBox3.Text = ""
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'HZR01
        '
        Me.HZR01.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.HZR01.Location = New System.Drawing.Point(96, 48)
        Me.HZR01.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.HZR01.Name = "HZR01"
        Me.HZR01.Size = New System.Drawing.Size(32, 20)
        Me.HZR01.TabIndex = 10
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.NumericUpDown13.Location = New System.Drawing.Point(4, 48)
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown13.TabIndex = 11
        Me.NumericUpDown13.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(130, 36)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 12)
        Me.Label40.TabIndex = 12
        Me.Label40.Text = "+.0x"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(4, 72)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(32, 12)
        Me.Label41.TabIndex = 13
        Me.Label41.Text = "ratio"
        '
        'HZR001
        '
        Me.HZR001.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.HZR001.Location = New System.Drawing.Point(130, 48)
        Me.HZR001.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.HZR001.Name = "HZR001"
        Me.HZR001.Size = New System.Drawing.Size(32, 20)
        Me.HZR001.TabIndex = 14
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.NumericUpDown15.Location = New System.Drawing.Point(84, 84)
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Size = New System.Drawing.Size(32, 20)
        Me.NumericUpDown15.TabIndex = 15
        Me.NumericUpDown15.Visible = False
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.NumericUpDown16.Location = New System.Drawing.Point(48, 48)
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Size = New System.Drawing.Size(44, 20)
        Me.NumericUpDown16.TabIndex = 16
        Me.NumericUpDown16.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(44, 88)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(8, 12)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "."
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(120, 88)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(30, 12)
        Me.Label44.TabIndex = 18
        Me.Label44.Text = ": 1"
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.NumericUpDown17.Location = New System.Drawing.Point(50, 84)
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Size = New System.Drawing.Size(32, 20)
        Me.NumericUpDown17.TabIndex = 19
        Me.NumericUpDown17.Visible = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(4, 48)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(40, 12)
        Me.Label45.TabIndex = 20
        Me.Label45.Text = ""
        Me.Label45.Visible = False
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.NumericUpDown18.Location = New System.Drawing.Point(96, 48)
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Size = New System.Drawing.Size(32, 20)
        Me.NumericUpDown18.TabIndex = 21
        Me.NumericUpDown18.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(48, 48)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(40, 12)
        Me.Label46.TabIndex = 22
        Me.Label46.Text = ""
        Me.Label46.Visible = False
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(144, 12)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(30, 21)
        Me.RichTextBox3.TabIndex = 23
        Me.RichTextBox3.Text = ""
        Me.RichTextBox3.Visible = False
        '
        'R1
        '
        Me.R1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.R1.Location = New System.Drawing.Point(4, 84)
        Me.R1.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.R1.Name = "R1"
        Me.R1.Size = New System.Drawing.Size(40, 20)
        Me.R1.TabIndex = 24
        Me.R1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(50, 72)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(30, 12)
        Me.Label47.TabIndex = 25
        Me.Label47.Text = ".x"
        '
        'PoleDis
        '
        Me.PoleDis.Location = New System.Drawing.Point(144, 12)
        Me.PoleDis.Name = "PoleDis"
        Me.PoleDis.ReadOnly = True
        Me.PoleDis.Size = New System.Drawing.Size(30, 21)
        Me.PoleDis.TabIndex = 26
        Me.PoleDis.Text = "8"
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.NumericUpDown20.Location = New System.Drawing.Point(4, 84)
        Me.NumericUpDown20.Name = "NumericUpDown20"
        Me.NumericUpDown20.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown20.TabIndex = 27
        Me.NumericUpDown20.Visible = False
        '
        'R01
        '
        Me.R01.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.R01.Location = New System.Drawing.Point(50, 84)
        Me.R01.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.R01.Name = "R01"
        Me.R01.Size = New System.Drawing.Size(32, 20)
        Me.R01.TabIndex = 28
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.NumericUpDown22.Location = New System.Drawing.Point(130, 48)
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Size = New System.Drawing.Size(32, 20)
        Me.NumericUpDown22.TabIndex = 29
        Me.NumericUpDown22.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(84, 72)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(30, 12)
        Me.Label49.TabIndex = 30
        Me.Label49.Text = ".0x"
        '
        'R001
        '
        Me.R001.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.R001.Location = New System.Drawing.Point(84, 84)
        Me.R001.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.R001.Name = "R001"
        Me.R001.Size = New System.Drawing.Size(32, 20)
        Me.R001.TabIndex = 31
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(4, 72)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 12)
        Me.Label50.TabIndex = 32
        Me.Label50.Text = ""
        Me.Label50.Visible = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(4, 72)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(40, 12)
        Me.Label51.TabIndex = 33
        Me.Label51.Text = ""
        Me.Label51.Visible = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(4, 72)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(40, 12)
        Me.Label52.TabIndex = 34
        Me.Label52.Text = ""
        Me.Label52.Visible = False
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(4, 72)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 12)
        Me.Label53.TabIndex = 35
        Me.Label53.Text = ""
        Me.Label53.Visible = False
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(4, 72)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(40, 12)
        Me.Label54.TabIndex = 36
        Me.Label54.Text = ""
        Me.Label54.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(4, 72)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(40, 12)
        Me.Label55.TabIndex = 37
        Me.Label55.Text = ""
        Me.Label55.Visible = False
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(180, 90)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(20, 14)
        Me.CheckBox6.TabIndex = 38
        Me.CheckBox6.Text = ""
        Me.CheckBox6.UseVisualStyleBackColor = True
        Me.CheckBox6.Visible = False
        '
        'RatioByGear
        '
        Me.RatioByGear.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RatioByGear.Location = New System.Drawing.Point(166, 46)
        Me.RatioByGear.Name = "RatioByGear"
        Me.RatioByGear.Size = New System.Drawing.Size(42, 22)
        Me.RatioByGear.TabIndex = 39
        Me.RatioByGear.Text = "gear"
        Me.RatioByGear.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(166, 36)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(40, 12)
        Me.Label56.TabIndex = 40
        Me.Label56.Text = "set by"
        '
        'RatioNumerical
        '
        Me.RatioNumerical.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RatioNumerical.Location = New System.Drawing.Point(166, 46)
        Me.RatioNumerical.Name = "RatioNumerical"
        Me.RatioNumerical.Size = New System.Drawing.Size(42, 22)
        Me.RatioNumerical.TabIndex = 41
        Me.RatioNumerical.Text = "ratio"
        Me.RatioNumerical.UseVisualStyleBackColor = True
        '
        'Mopto
        '
        Me.Mopto.BackColor = System.Drawing.Color.LightGray
        Me.Mopto.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mopto.Location = New System.Drawing.Point(6, 10)
        Me.Mopto.Name = "Mopto"
        Me.Mopto.Size = New System.Drawing.Size(70, 23)
        Me.Mopto.TabIndex = 8
        Me.Mopto.Text = "OPTO"
        Me.Mopto.UseVisualStyleBackColor = False
        '
        'BaudrateCorr
        '
        Me.BaudrateCorr.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BaudrateCorr.Location = New System.Drawing.Point(176, 11)
        Me.BaudrateCorr.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.BaudrateCorr.Minimum = New Decimal(New Integer() {7, 0, 0, -2147483648})
        Me.BaudrateCorr.Name = "BaudrateCorr"
        Me.BaudrateCorr.ReadOnly = True
        Me.BaudrateCorr.Size = New System.Drawing.Size(40, 20)
        Me.BaudrateCorr.TabIndex = 9
        '
        'BRClabel
        '
        Me.BRClabel.AutoSize = True
        Me.BRClabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRClabel.Location = New System.Drawing.Point(82, 15)
        Me.BRClabel.Name = "BRClabel"
        Me.BRClabel.Size = New System.Drawing.Size(92, 12)
        Me.BRClabel.TabIndex = 10
        Me.BRClabel.Text = "baud rate corr. (%)"
        '
        'BRCcover
        '
        Me.BRCcover.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRCcover.Location = New System.Drawing.Point(6, 10)
        Me.BRCcover.Name = "BRCcover"
        Me.BRCcover.Size = New System.Drawing.Size(70, 23)
        Me.BRCcover.TabIndex = 11
        Me.BRCcover.Text = "hide"
        Me.BRCcover.UseVisualStyleBackColor = True
        '
        'BRCexpert
        '
        Me.BRCexpert.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRCexpert.Location = New System.Drawing.Point(6, 10)
        Me.BRCexpert.Name = "BRCexpert"
        Me.BRCexpert.Size = New System.Drawing.Size(70, 23)
        Me.BRCexpert.TabIndex = 12
        Me.BRCexpert.Text = "expert"
        Me.BRCexpert.UseVisualStyleBackColor = True
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'GBnaza
        '
        Me.GBnaza.Controls.Add(Me.Label11)
        Me.GBnaza.Location = New System.Drawing.Point(303, 381)
        Me.GBnaza.Name = "GBnaza"
        Me.GBnaza.Size = New System.Drawing.Size(155, 40)
        Me.GBnaza.TabIndex = 1
        Me.GBnaza.TabStop = False
        Me.GBnaza.Text = "NAZA"
        Me.GBnaza.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "NAZA"
        '
        'GBtelemetry
        '
        Me.GBtelemetry.Controls.Add(Me.GBFUTsensors)
        Me.GBtelemetry.Controls.Add(Me.SRXLrrxButton)
        Me.GBtelemetry.Controls.Add(Me.SRXLrrxSysmode)
        Me.GBtelemetry.Controls.Add(Me.JETIaltAddr)
        Me.GBtelemetry.Controls.Add(Me.JETIaltAddrButton)
        Me.GBtelemetry.Controls.Add(Me.SPEKdisplayINFO)
        Me.GBtelemetry.Controls.Add(Me.OpenFormatINFO)
        Me.GBtelemetry.Controls.Add(Me.hottGPS)
        Me.GBtelemetry.Controls.Add(Me.hottVARIO)
        Me.GBtelemetry.Controls.Add(Me.hottEAM)
        Me.GBtelemetry.Controls.Add(Me.hottGAM)
        Me.GBtelemetry.Controls.Add(Me.hottESC)
        Me.GBtelemetry.Controls.Add(Me.JETIexTextBox)
        Me.GBtelemetry.Controls.Add(Me.JETIinfo)
        Me.GBtelemetry.Controls.Add(Me.MPXerpm)
        Me.GBtelemetry.Controls.Add(Me.Label67)
        Me.GBtelemetry.Controls.Add(Me.JETIEXconf)
        Me.GBtelemetry.Controls.Add(Me.Label80)
        Me.GBtelemetry.Controls.Add(Me.Telemetry)
        Me.GBtelemetry.Controls.Add(Me.Label73)
        Me.GBtelemetry.Controls.Add(Me.MPXt3)
        Me.GBtelemetry.Controls.Add(Me.Label68)
        Me.GBtelemetry.Controls.Add(Me.MPXubat)
        Me.GBtelemetry.Controls.Add(Me.Label69)
        Me.GBtelemetry.Controls.Add(Me.MPXimot)
        Me.GBtelemetry.Controls.Add(Me.Label70)
        Me.GBtelemetry.Controls.Add(Me.MPXrpmu)
        Me.GBtelemetry.Controls.Add(Me.Label65)
        Me.GBtelemetry.Controls.Add(Me.MPXtpa)
        Me.GBtelemetry.Controls.Add(Me.Label66)
        Me.GBtelemetry.Controls.Add(Me.MPXcapa)
        Me.GBtelemetry.Controls.Add(Me.Label64)
        Me.GBtelemetry.Controls.Add(Me.MPXubec)
        Me.GBtelemetry.Controls.Add(Me.Label63)
        Me.GBtelemetry.Controls.Add(Me.MPXibec)
        Me.GBtelemetry.Controls.Add(Me.MPXrpmM)
        Me.GBtelemetry.Controls.Add(Me.Label79)
        Me.GBtelemetry.Controls.Add(Me.Label81)
        Me.GBtelemetry.Controls.Add(Me.MPXt1)
        Me.GBtelemetry.Controls.Add(Me.MPXPWM)
        Me.GBtelemetry.Controls.Add(Me.MPXt2)
        Me.GBtelemetry.Controls.Add(Me.Label82)
        Me.GBtelemetry.Controls.Add(Me.Label78)
        Me.GBtelemetry.Controls.Add(Me.MPXTHR)
        Me.GBtelemetry.Controls.Add(Me.Label77)
        Me.GBtelemetry.Controls.Add(Me.Label75)
        Me.GBtelemetry.Controls.Add(Me.MPXt4)
        Me.GBtelemetry.Controls.Add(Me.MPXt5)
        Me.GBtelemetry.Controls.Add(Me.Label76)
        Me.GBtelemetry.Controls.Add(Me.SPEKdisplayINFOsrxl)
        Me.GBtelemetry.Controls.Add(Me.SkyTdisplay)
        Me.GBtelemetry.Location = New System.Drawing.Point(461, 68)
        Me.GBtelemetry.Name = "GBtelemetry"
        Me.GBtelemetry.Size = New System.Drawing.Size(166, 238)
        Me.GBtelemetry.TabIndex = 2
        Me.GBtelemetry.TabStop = False
        Me.GBtelemetry.Text = "TELEMETRY"
        '
        'GBFUTsensors
        '
        Me.GBFUTsensors.Controls.Add(Me.T18MZbutton)
        Me.GBFUTsensors.Controls.Add(Me.FUTsensorHelpButton)
        Me.GBFUTsensors.Controls.Add(Me.SBUSmanAssign)
        Me.GBFUTsensors.Controls.Add(Me.SBUSmanESC1)
        Me.GBFUTsensors.Controls.Add(Me.FUT10button)
        Me.GBFUTsensors.Controls.Add(Me.GBFUT10s)
        Me.GBFUTsensors.Controls.Add(Me.LabelS1)
        Me.GBFUTsensors.Controls.Add(Me.S1ss)
        Me.GBFUTsensors.Controls.Add(Me.FUTs1Button)
        Me.GBFUTsensors.Controls.Add(Me.LabelS2)
        Me.GBFUTsensors.Controls.Add(Me.S2ss)
        Me.GBFUTsensors.Controls.Add(Me.FUTs2Button)
        Me.GBFUTsensors.Controls.Add(Me.LabelS3)
        Me.GBFUTsensors.Controls.Add(Me.S3ss)
        Me.GBFUTsensors.Controls.Add(Me.FUTs3Button)
        Me.GBFUTsensors.Controls.Add(Me.LabelS4)
        Me.GBFUTsensors.Controls.Add(Me.S4ss)
        Me.GBFUTsensors.Controls.Add(Me.FUTs4Button)
        Me.GBFUTsensors.Controls.Add(Me.LabelS5)
        Me.GBFUTsensors.Controls.Add(Me.S5ss)
        Me.GBFUTsensors.Controls.Add(Me.FUTs5Button)
        Me.GBFUTsensors.Controls.Add(Me.LabelS6)
        Me.GBFUTsensors.Controls.Add(Me.S6ss)
        Me.GBFUTsensors.Controls.Add(Me.FUTs6Button)
        Me.GBFUTsensors.Location = New System.Drawing.Point(3, 40)
        Me.GBFUTsensors.Name = "GBFUTsensors"
        Me.GBFUTsensors.Size = New System.Drawing.Size(160, 184)
        Me.GBFUTsensors.TabIndex = 0
        Me.GBFUTsensors.TabStop = False
        Me.GBFUTsensors.Text = "S.Bus2 sensors"
        '
        'T18MZbutton
        '
        Me.T18MZbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T18MZbutton.Location = New System.Drawing.Point(56, 130)
        Me.T18MZbutton.Name = "T18MZbutton"
        Me.T18MZbutton.Size = New System.Drawing.Size(50, 22)
        Me.T18MZbutton.TabIndex = 0
        Me.T18MZbutton.Text = "T18MZ"
        Me.T18MZbutton.UseVisualStyleBackColor = True
        '
        'FUTsensorHelpButton
        '
        Me.FUTsensorHelpButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FUTsensorHelpButton.Location = New System.Drawing.Point(109, 130)
        Me.FUTsensorHelpButton.Name = "FUTsensorHelpButton"
        Me.FUTsensorHelpButton.Size = New System.Drawing.Size(48, 22)
        Me.FUTsensorHelpButton.TabIndex = 1
        Me.FUTsensorHelpButton.Text = "help"
        Me.FUTsensorHelpButton.UseVisualStyleBackColor = True
        '
        'SBUSmanAssign
        '
        Me.SBUSmanAssign.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SBUSmanAssign.Location = New System.Drawing.Point(3, 155)
        Me.SBUSmanAssign.Name = "SBUSmanAssign"
        Me.SBUSmanAssign.Size = New System.Drawing.Size(70, 22)
        Me.SBUSmanAssign.TabIndex = 2
        Me.SBUSmanAssign.Text = "man. assign"
        Me.SBUSmanAssign.UseVisualStyleBackColor = True
        '
        'SBUSmanESC1
        '
        Me.SBUSmanESC1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.SBUSmanESC1.Location = New System.Drawing.Point(78, 156)
        Me.SBUSmanESC1.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.SBUSmanESC1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SBUSmanESC1.Name = "SBUSmanESC1"
        Me.SBUSmanESC1.Size = New System.Drawing.Size(44, 20)
        Me.SBUSmanESC1.TabIndex = 3
        Me.SBUSmanESC1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FUT10button
        '
        Me.FUT10button.BackColor = System.Drawing.Color.Thistle
        Me.FUT10button.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FUT10button.Location = New System.Drawing.Point(3, 130)
        Me.FUT10button.Name = "FUT10button"
        Me.FUT10button.Size = New System.Drawing.Size(50, 22)
        Me.FUT10button.TabIndex = 4
        Me.FUT10button.Text = "10 sens."
        Me.FUT10button.UseVisualStyleBackColor = False
        '
        'GBFUT10s
        '
        Me.GBFUT10s.Controls.Add(Me.LabelS7)
        Me.GBFUT10s.Controls.Add(Me.S7ss)
        Me.GBFUT10s.Controls.Add(Me.FUTs7Button)
        Me.GBFUT10s.Controls.Add(Me.LabelS8)
        Me.GBFUT10s.Controls.Add(Me.S8ss)
        Me.GBFUT10s.Controls.Add(Me.FUTs8Button)
        Me.GBFUT10s.Controls.Add(Me.LabelS9)
        Me.GBFUT10s.Controls.Add(Me.S9ss)
        Me.GBFUT10s.Controls.Add(Me.FUTs9Button)
        Me.GBFUT10s.Controls.Add(Me.LabelS10)
        Me.GBFUT10s.Controls.Add(Me.S10ss)
        Me.GBFUT10s.Controls.Add(Me.FUTs10Button)
        Me.GBFUT10s.Location = New System.Drawing.Point(94, 6)
        Me.GBFUT10s.Name = "GBFUT10s"
        Me.GBFUT10s.Size = New System.Drawing.Size(64, 90)
        Me.GBFUT10s.TabIndex = 5
        Me.GBFUT10s.TabStop = False
        '
        'LabelS7
        '
        Me.LabelS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS7.Location = New System.Drawing.Point(1, 12)
        Me.LabelS7.Name = "LabelS7"
        Me.LabelS7.Size = New System.Drawing.Size(32, 12)
        Me.LabelS7.TabIndex = 0
        Me.LabelS7.Text = "S7 CUR"
        '
        'S7ss
        '
        Me.S7ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S7ss.Location = New System.Drawing.Point(33, 10)
        Me.S7ss.Name = "S7ss"
        Me.S7ss.ReadOnly = True
        Me.S7ss.Size = New System.Drawing.Size(20, 17)
        Me.S7ss.TabIndex = 1
        Me.S7ss.Text = "-"
        '
        'FUTs7Button
        '
        Me.FUTs7Button.Location = New System.Drawing.Point(54, 11)
        Me.FUTs7Button.Name = "FUTs7Button"
        Me.FUTs7Button.Size = New System.Drawing.Size(8, 15)
        Me.FUTs7Button.TabIndex = 2
        Me.FUTs7Button.Text = ""
        Me.FUTs7Button.UseVisualStyleBackColor = True
        '
        'LabelS8
        '
        Me.LabelS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS8.Location = New System.Drawing.Point(1, 31)
        Me.LabelS8.Name = "LabelS8"
        Me.LabelS8.Size = New System.Drawing.Size(32, 12)
        Me.LabelS8.TabIndex = 3
        Me.LabelS8.Text = "S8 RPM"
        '
        'S8ss
        '
        Me.S8ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S8ss.Location = New System.Drawing.Point(33, 29)
        Me.S8ss.Name = "S8ss"
        Me.S8ss.ReadOnly = True
        Me.S8ss.Size = New System.Drawing.Size(20, 17)
        Me.S8ss.TabIndex = 4
        Me.S8ss.Text = "-"
        '
        'FUTs8Button
        '
        Me.FUTs8Button.Location = New System.Drawing.Point(54, 30)
        Me.FUTs8Button.Name = "FUTs8Button"
        Me.FUTs8Button.Size = New System.Drawing.Size(8, 15)
        Me.FUTs8Button.TabIndex = 5
        Me.FUTs8Button.Text = ""
        Me.FUTs8Button.UseVisualStyleBackColor = True
        '
        'LabelS9
        '
        Me.LabelS9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS9.Location = New System.Drawing.Point(1, 50)
        Me.LabelS9.Name = "LabelS9"
        Me.LabelS9.Size = New System.Drawing.Size(32, 12)
        Me.LabelS9.TabIndex = 6
        Me.LabelS9.Text = "S9 TEMP"
        '
        'S9ss
        '
        Me.S9ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S9ss.Location = New System.Drawing.Point(33, 48)
        Me.S9ss.Name = "S9ss"
        Me.S9ss.ReadOnly = True
        Me.S9ss.Size = New System.Drawing.Size(20, 17)
        Me.S9ss.TabIndex = 7
        Me.S9ss.Text = "-"
        '
        'FUTs9Button
        '
        Me.FUTs9Button.Location = New System.Drawing.Point(54, 49)
        Me.FUTs9Button.Name = "FUTs9Button"
        Me.FUTs9Button.Size = New System.Drawing.Size(8, 15)
        Me.FUTs9Button.TabIndex = 8
        Me.FUTs9Button.Text = ""
        Me.FUTs9Button.UseVisualStyleBackColor = True
        '
        'LabelS10
        '
        Me.LabelS10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS10.Location = New System.Drawing.Point(1, 69)
        Me.LabelS10.Name = "LabelS10"
        Me.LabelS10.Size = New System.Drawing.Size(32, 12)
        Me.LabelS10.TabIndex = 9
        Me.LabelS10.Text = "S10 CUR"
        '
        'S10ss
        '
        Me.S10ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S10ss.Location = New System.Drawing.Point(33, 67)
        Me.S10ss.Name = "S10ss"
        Me.S10ss.ReadOnly = True
        Me.S10ss.Size = New System.Drawing.Size(20, 17)
        Me.S10ss.TabIndex = 10
        Me.S10ss.Text = "-"
        '
        'FUTs10Button
        '
        Me.FUTs10Button.Location = New System.Drawing.Point(54, 68)
        Me.FUTs10Button.Name = "FUTs10Button"
        Me.FUTs10Button.Size = New System.Drawing.Size(8, 15)
        Me.FUTs10Button.TabIndex = 11
        Me.FUTs10Button.Text = ""
        Me.FUTs10Button.UseVisualStyleBackColor = True
        '
        'LabelS1
        '
        Me.LabelS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS1.Location = New System.Drawing.Point(2, 16)
        Me.LabelS1.Name = "LabelS1"
        Me.LabelS1.Size = New System.Drawing.Size(56, 12)
        Me.LabelS1.TabIndex = 6
        Me.LabelS1.Text = "S1   ""ESC"":"
        '
        'S1ss
        '
        Me.S1ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S1ss.Location = New System.Drawing.Point(58, 14)
        Me.S1ss.Name = "S1ss"
        Me.S1ss.ReadOnly = True
        Me.S1ss.Size = New System.Drawing.Size(22, 17)
        Me.S1ss.TabIndex = 7
        Me.S1ss.Text = "-"
        '
        'FUTs1Button
        '
        Me.FUTs1Button.Location = New System.Drawing.Point(81, 15)
        Me.FUTs1Button.Name = "FUTs1Button"
        Me.FUTs1Button.Size = New System.Drawing.Size(10, 15)
        Me.FUTs1Button.TabIndex = 8
        Me.FUTs1Button.Text = ""
        Me.FUTs1Button.UseVisualStyleBackColor = True
        '
        'LabelS2
        '
        Me.LabelS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS2.Location = New System.Drawing.Point(2, 35)
        Me.LabelS2.Name = "LabelS2"
        Me.LabelS2.Size = New System.Drawing.Size(56, 12)
        Me.LabelS2.TabIndex = 9
        Me.LabelS2.Text = "S2   ""TEMP"":"
        '
        'S2ss
        '
        Me.S2ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S2ss.Location = New System.Drawing.Point(58, 33)
        Me.S2ss.Name = "S2ss"
        Me.S2ss.ReadOnly = True
        Me.S2ss.Size = New System.Drawing.Size(22, 17)
        Me.S2ss.TabIndex = 10
        Me.S2ss.Text = "-"
        '
        'FUTs2Button
        '
        Me.FUTs2Button.Location = New System.Drawing.Point(81, 34)
        Me.FUTs2Button.Name = "FUTs2Button"
        Me.FUTs2Button.Size = New System.Drawing.Size(10, 15)
        Me.FUTs2Button.TabIndex = 11
        Me.FUTs2Button.Text = ""
        Me.FUTs2Button.UseVisualStyleBackColor = True
        '
        'LabelS3
        '
        Me.LabelS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS3.Location = New System.Drawing.Point(2, 54)
        Me.LabelS3.Name = "LabelS3"
        Me.LabelS3.Size = New System.Drawing.Size(56, 12)
        Me.LabelS3.TabIndex = 12
        Me.LabelS3.Text = "S3   ""TEMP"":"
        '
        'S3ss
        '
        Me.S3ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S3ss.Location = New System.Drawing.Point(58, 52)
        Me.S3ss.Name = "S3ss"
        Me.S3ss.ReadOnly = True
        Me.S3ss.Size = New System.Drawing.Size(22, 17)
        Me.S3ss.TabIndex = 13
        Me.S3ss.Text = "-"
        '
        'FUTs3Button
        '
        Me.FUTs3Button.Location = New System.Drawing.Point(81, 53)
        Me.FUTs3Button.Name = "FUTs3Button"
        Me.FUTs3Button.Size = New System.Drawing.Size(10, 15)
        Me.FUTs3Button.TabIndex = 14
        Me.FUTs3Button.Text = ""
        Me.FUTs3Button.UseVisualStyleBackColor = True
        '
        'LabelS4
        '
        Me.LabelS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS4.Location = New System.Drawing.Point(2, 73)
        Me.LabelS4.Name = "LabelS4"
        Me.LabelS4.Size = New System.Drawing.Size(56, 12)
        Me.LabelS4.TabIndex = 15
        Me.LabelS4.Text = "S4   ""TEMP"":"
        '
        'S4ss
        '
        Me.S4ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S4ss.Location = New System.Drawing.Point(58, 71)
        Me.S4ss.Name = "S4ss"
        Me.S4ss.ReadOnly = True
        Me.S4ss.Size = New System.Drawing.Size(22, 17)
        Me.S4ss.TabIndex = 16
        Me.S4ss.Text = "-"
        '
        'FUTs4Button
        '
        Me.FUTs4Button.Location = New System.Drawing.Point(81, 72)
        Me.FUTs4Button.Name = "FUTs4Button"
        Me.FUTs4Button.Size = New System.Drawing.Size(10, 15)
        Me.FUTs4Button.TabIndex = 17
        Me.FUTs4Button.Text = ""
        Me.FUTs4Button.UseVisualStyleBackColor = True
        '
        'LabelS5
        '
        Me.LabelS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS5.Location = New System.Drawing.Point(2, 92)
        Me.LabelS5.Name = "LabelS5"
        Me.LabelS5.Size = New System.Drawing.Size(56, 12)
        Me.LabelS5.TabIndex = 18
        Me.LabelS5.Text = "S5   ""ESC"":"
        '
        'S5ss
        '
        Me.S5ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S5ss.Location = New System.Drawing.Point(58, 90)
        Me.S5ss.Name = "S5ss"
        Me.S5ss.ReadOnly = True
        Me.S5ss.Size = New System.Drawing.Size(22, 17)
        Me.S5ss.TabIndex = 19
        Me.S5ss.Text = "-"
        '
        'FUTs5Button
        '
        Me.FUTs5Button.Location = New System.Drawing.Point(81, 91)
        Me.FUTs5Button.Name = "FUTs5Button"
        Me.FUTs5Button.Size = New System.Drawing.Size(10, 15)
        Me.FUTs5Button.TabIndex = 20
        Me.FUTs5Button.Text = ""
        Me.FUTs5Button.UseVisualStyleBackColor = True
        '
        'LabelS6
        '
        Me.LabelS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelS6.Location = New System.Drawing.Point(2, 111)
        Me.LabelS6.Name = "LabelS6"
        Me.LabelS6.Size = New System.Drawing.Size(56, 12)
        Me.LabelS6.TabIndex = 21
        Me.LabelS6.Text = "S6   ""CURR"":"
        '
        'S6ss
        '
        Me.S6ss.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.S6ss.Location = New System.Drawing.Point(58, 109)
        Me.S6ss.Name = "S6ss"
        Me.S6ss.ReadOnly = True
        Me.S6ss.Size = New System.Drawing.Size(22, 17)
        Me.S6ss.TabIndex = 22
        Me.S6ss.Text = "-"
        '
        'FUTs6Button
        '
        Me.FUTs6Button.Location = New System.Drawing.Point(81, 110)
        Me.FUTs6Button.Name = "FUTs6Button"
        Me.FUTs6Button.Size = New System.Drawing.Size(10, 15)
        Me.FUTs6Button.TabIndex = 23
        Me.FUTs6Button.Text = ""
        Me.FUTs6Button.UseVisualStyleBackColor = True
        '
        'SRXLrrxButton
        '
        Me.SRXLrrxButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SRXLrrxButton.Location = New System.Drawing.Point(6, 41)
        Me.SRXLrrxButton.Name = "SRXLrrxButton"
        Me.SRXLrrxButton.Size = New System.Drawing.Size(50, 23)
        Me.SRXLrrxButton.TabIndex = 1
        Me.SRXLrrxButton.Text = "RRX"
        Me.SRXLrrxButton.UseVisualStyleBackColor = True
        '
        'SRXLrrxSysmode
        '
        Me.SRXLrrxSysmode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SRXLrrxSysmode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.SRXLrrxSysmode.FormattingEnabled = True
        Me.SRXLrrxSysmode.Items.AddRange(New Object() {"2048 DSM2", "2048 DSMS", "2048 DSMX"})
        Me.SRXLrrxSysmode.Location = New System.Drawing.Point(60, 42)
        Me.SRXLrrxSysmode.MaxDropDownItems = 23
        Me.SRXLrrxSysmode.Name = "SRXLrrxSysmode"
        Me.SRXLrrxSysmode.Size = New System.Drawing.Size(100, 21)
        Me.SRXLrrxSysmode.TabIndex = 2
        '
        'JETIaltAddr
        '
        Me.JETIaltAddr.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.JETIaltAddr.Location = New System.Drawing.Point(112, 42)
        Me.JETIaltAddr.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.JETIaltAddr.Minimum = New Decimal(New Integer() {21, 0, 0, 0})
        Me.JETIaltAddr.Name = "JETIaltAddr"
        Me.JETIaltAddr.Size = New System.Drawing.Size(48, 20)
        Me.JETIaltAddr.TabIndex = 3
        Me.JETIaltAddr.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'JETIaltAddrButton
        '
        Me.JETIaltAddrButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JETIaltAddrButton.Location = New System.Drawing.Point(50, 41)
        Me.JETIaltAddrButton.Name = "JETIaltAddrButton"
        Me.JETIaltAddrButton.Size = New System.Drawing.Size(60, 23)
        Me.JETIaltAddrButton.TabIndex = 4
        Me.JETIaltAddrButton.Text = "alt. ID"
        Me.JETIaltAddrButton.UseVisualStyleBackColor = True
        '
        'SPEKdisplayINFO
        '
        Me.SPEKdisplayINFO.AutoSize = True
        Me.SPEKdisplayINFO.Location = New System.Drawing.Point(16, 74)
        Me.SPEKdisplayINFO.Name = "SPEKdisplayINFO"
        Me.SPEKdisplayINFO.Size = New System.Drawing.Size(110, 130)
        Me.SPEKdisplayINFO.TabIndex = 5
        Me.SPEKdisplayINFO.Text = "SPEKTRUM Displays:"
        '
        'OpenFormatINFO
        '
        Me.OpenFormatINFO.AutoSize = True
        Me.OpenFormatINFO.Location = New System.Drawing.Point(10, 50)
        Me.OpenFormatINFO.Name = "OpenFormatINFO"
        Me.OpenFormatINFO.Size = New System.Drawing.Size(140, 60)
        Me.OpenFormatINFO.TabIndex = 6
        Me.OpenFormatINFO.Text = "OpenFormat live stream:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "S32 sends its data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "for LogView or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "other devices."
        '
        'hottGPS
        '
        Me.hottGPS.BackColor = System.Drawing.Color.LightGray
        Me.hottGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hottGPS.Location = New System.Drawing.Point(131, 42)
        Me.hottGPS.Name = "hottGPS"
        Me.hottGPS.Size = New System.Drawing.Size(29, 22)
        Me.hottGPS.TabIndex = 7
        Me.hottGPS.Text = "GPS"
        Me.hottGPS.UseVisualStyleBackColor = False
        '
        'hottVARIO
        '
        Me.hottVARIO.BackColor = System.Drawing.Color.LightGray
        Me.hottVARIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hottVARIO.Location = New System.Drawing.Point(94, 42)
        Me.hottVARIO.Name = "hottVARIO"
        Me.hottVARIO.Size = New System.Drawing.Size(37, 22)
        Me.hottVARIO.TabIndex = 8
        Me.hottVARIO.Text = "VARIO"
        Me.hottVARIO.UseVisualStyleBackColor = False
        '
        'hottEAM
        '
        Me.hottEAM.BackColor = System.Drawing.Color.LightGray
        Me.hottEAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hottEAM.Location = New System.Drawing.Point(64, 42)
        Me.hottEAM.Name = "hottEAM"
        Me.hottEAM.Size = New System.Drawing.Size(30, 22)
        Me.hottEAM.TabIndex = 9
        Me.hottEAM.Text = "EAM"
        Me.hottEAM.UseVisualStyleBackColor = False
        '
        'hottGAM
        '
        Me.hottGAM.BackColor = System.Drawing.Color.LightGray
        Me.hottGAM.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hottGAM.Location = New System.Drawing.Point(34, 42)
        Me.hottGAM.Name = "hottGAM"
        Me.hottGAM.Size = New System.Drawing.Size(30, 22)
        Me.hottGAM.TabIndex = 10
        Me.hottGAM.Text = "GAM"
        Me.hottGAM.UseVisualStyleBackColor = False
        '
        'hottESC
        '
        Me.hottESC.BackColor = System.Drawing.Color.LightGray
        Me.hottESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hottESC.Location = New System.Drawing.Point(6, 42)
        Me.hottESC.Name = "hottESC"
        Me.hottESC.Size = New System.Drawing.Size(28, 22)
        Me.hottESC.TabIndex = 11
        Me.hottESC.Text = "ESC"
        Me.hottESC.UseVisualStyleBackColor = False
        '
        'JETIexTextBox
        '
        Me.JETIexTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JETIexTextBox.Location = New System.Drawing.Point(6, 66)
        Me.JETIexTextBox.Name = "JETIexTextBox"
        Me.JETIexTextBox.ReadOnly = True
        Me.JETIexTextBox.Size = New System.Drawing.Size(154, 140)
        Me.JETIexTextBox.TabIndex = 12
        Me.JETIexTextBox.Text = ""
        '
        'JETIinfo
        '
        Me.JETIinfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JETIinfo.Location = New System.Drawing.Point(6, 212)
        Me.JETIinfo.Name = "JETIinfo"
        Me.JETIinfo.Size = New System.Drawing.Size(154, 22)
        Me.JETIinfo.TabIndex = 13
        Me.JETIinfo.Text = "JETI info"
        Me.JETIinfo.UseVisualStyleBackColor = True
        '
        'MPXerpm
        '
        Me.MPXerpm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXerpm.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXerpm.FormattingEnabled = True
        Me.MPXerpm.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXerpm.Location = New System.Drawing.Point(114, 56)
        Me.MPXerpm.MaxDropDownItems = 23
        Me.MPXerpm.Name = "MPXerpm"
        Me.MPXerpm.Size = New System.Drawing.Size(39, 21)
        Me.MPXerpm.TabIndex = 14
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.Location = New System.Drawing.Point(80, 59)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(30, 9)
        Me.Label67.TabIndex = 15
        Me.Label67.Text = "eRPM"
        '
        'JETIEXconf
        '
        Me.JETIEXconf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.JETIEXconf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.JETIEXconf.FormattingEnabled = True
        Me.JETIEXconf.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.JETIEXconf.Location = New System.Drawing.Point(6, 42)
        Me.JETIEXconf.MaxDropDownItems = 23
        Me.JETIEXconf.Name = "JETIEXconf"
        Me.JETIEXconf.Size = New System.Drawing.Size(40, 21)
        Me.JETIEXconf.TabIndex = 16
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(80, 80)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(30, 9)
        Me.Label80.TabIndex = 17
        Me.Label80.Text = "THR"
        '
        'Telemetry
        '
        Me.Telemetry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Telemetry.DropDownWidth = 190
        Me.Telemetry.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Telemetry.FormattingEnabled = True
        Me.Telemetry.Items.AddRange(New Object() {"none", "Multiplex MSBv2", "Multiplex MSBv1", "JETI jetibox+EX telemetry", "JETI EX (skytractor)", "JETI EXbus", "JETI EXbus (skytractor)", "Graupner/SJ HoTTv4", "Futaba S.Bus2", "SPEKTRUM X-Bus", "SPEKTRUM SRXL", "HiTec", "JR DMSS", "FrSky S.Port", "OpenFormat Livestream", "SM Unidisplay"})
        Me.Telemetry.Location = New System.Drawing.Point(6, 16)
        Me.Telemetry.MaxDropDownItems = 23
        Me.Telemetry.Name = "Telemetry"
        Me.Telemetry.Size = New System.Drawing.Size(154, 21)
        Me.Telemetry.TabIndex = 18
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(4, 41)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 12)
        Me.Label73.TabIndex = 19
        Me.Label73.Text = "Multiplex addresses"
        '
        'MPXt3
        '
        Me.MPXt3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXt3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXt3.FormattingEnabled = True
        Me.MPXt3.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXt3.Location = New System.Drawing.Point(114, 161)
        Me.MPXt3.MaxDropDownItems = 23
        Me.MPXt3.Name = "MPXt3"
        Me.MPXt3.Size = New System.Drawing.Size(39, 21)
        Me.MPXt3.TabIndex = 20
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(4, 122)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(30, 9)
        Me.Label68.TabIndex = 21
        Me.Label68.Text = "Ibec"
        '
        'MPXubat
        '
        Me.MPXubat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXubat.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXubat.FormattingEnabled = True
        Me.MPXubat.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXubat.Location = New System.Drawing.Point(40, 56)
        Me.MPXubat.MaxDropDownItems = 23
        Me.MPXubat.Name = "MPXubat"
        Me.MPXubat.Size = New System.Drawing.Size(39, 21)
        Me.MPXubat.TabIndex = 22
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(4, 101)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(30, 9)
        Me.Label69.TabIndex = 23
        Me.Label69.Text = "Ubec"
        '
        'MPXimot
        '
        Me.MPXimot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXimot.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXimot.FormattingEnabled = True
        Me.MPXimot.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXimot.Location = New System.Drawing.Point(40, 77)
        Me.MPXimot.MaxDropDownItems = 23
        Me.MPXimot.Name = "MPXimot"
        Me.MPXimot.Size = New System.Drawing.Size(39, 21)
        Me.MPXimot.TabIndex = 24
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(4, 143)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(30, 9)
        Me.Label70.TabIndex = 25
        Me.Label70.Text = "mAh"
        '
        'MPXrpmu
        '
        Me.MPXrpmu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXrpmu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXrpmu.FormattingEnabled = True
        Me.MPXrpmu.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXrpmu.Location = New System.Drawing.Point(40, 182)
        Me.MPXrpmu.MaxDropDownItems = 23
        Me.MPXrpmu.Name = "MPXrpmu"
        Me.MPXrpmu.Size = New System.Drawing.Size(39, 21)
        Me.MPXrpmu.TabIndex = 26
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Black
        Me.Label65.Location = New System.Drawing.Point(4, 164)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(30, 9)
        Me.Label65.TabIndex = 27
        Me.Label65.Text = "tFET"
        '
        'MPXtpa
        '
        Me.MPXtpa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXtpa.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXtpa.FormattingEnabled = True
        Me.MPXtpa.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXtpa.Location = New System.Drawing.Point(40, 161)
        Me.MPXtpa.MaxDropDownItems = 23
        Me.MPXtpa.Name = "MPXtpa"
        Me.MPXtpa.Size = New System.Drawing.Size(39, 21)
        Me.MPXtpa.TabIndex = 28
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Black
        Me.Label66.Location = New System.Drawing.Point(4, 182)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(30, 18)
        Me.Label66.TabIndex = 29
        Me.Label66.Text = "RPM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "uni"
        '
        'MPXcapa
        '
        Me.MPXcapa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXcapa.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXcapa.FormattingEnabled = True
        Me.MPXcapa.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXcapa.Location = New System.Drawing.Point(40, 140)
        Me.MPXcapa.MaxDropDownItems = 23
        Me.MPXcapa.Name = "MPXcapa"
        Me.MPXcapa.Size = New System.Drawing.Size(39, 21)
        Me.MPXcapa.TabIndex = 30
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.Black
        Me.Label64.Location = New System.Drawing.Point(4, 80)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(30, 9)
        Me.Label64.TabIndex = 31
        Me.Label64.Text = "Imot"
        '
        'MPXubec
        '
        Me.MPXubec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXubec.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXubec.FormattingEnabled = True
        Me.MPXubec.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXubec.Location = New System.Drawing.Point(40, 98)
        Me.MPXubec.MaxDropDownItems = 23
        Me.MPXubec.Name = "MPXubec"
        Me.MPXubec.Size = New System.Drawing.Size(39, 21)
        Me.MPXubec.TabIndex = 32
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(4, 59)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(30, 9)
        Me.Label63.TabIndex = 33
        Me.Label63.Text = "Ubat"
        '
        'MPXibec
        '
        Me.MPXibec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXibec.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXibec.FormattingEnabled = True
        Me.MPXibec.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXibec.Location = New System.Drawing.Point(40, 119)
        Me.MPXibec.MaxDropDownItems = 23
        Me.MPXibec.Name = "MPXibec"
        Me.MPXibec.Size = New System.Drawing.Size(39, 21)
        Me.MPXibec.TabIndex = 34
        '
        'MPXrpmM
        '
        Me.MPXrpmM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXrpmM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXrpmM.FormattingEnabled = True
        Me.MPXrpmM.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXrpmM.Location = New System.Drawing.Point(40, 203)
        Me.MPXrpmM.MaxDropDownItems = 23
        Me.MPXrpmM.Name = "MPXrpmM"
        Me.MPXrpmM.Size = New System.Drawing.Size(39, 21)
        Me.MPXrpmM.TabIndex = 35
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(80, 122)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(30, 9)
        Me.Label79.TabIndex = 36
        Me.Label79.Text = "T1"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Black
        Me.Label81.Location = New System.Drawing.Point(4, 203)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(30, 18)
        Me.Label81.TabIndex = 37
        Me.Label81.Text = "RPM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "mot"
        '
        'MPXt1
        '
        Me.MPXt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXt1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXt1.FormattingEnabled = True
        Me.MPXt1.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXt1.Location = New System.Drawing.Point(114, 119)
        Me.MPXt1.MaxDropDownItems = 23
        Me.MPXt1.Name = "MPXt1"
        Me.MPXt1.Size = New System.Drawing.Size(39, 21)
        Me.MPXt1.TabIndex = 38
        '
        'MPXPWM
        '
        Me.MPXPWM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXPWM.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXPWM.FormattingEnabled = True
        Me.MPXPWM.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXPWM.Location = New System.Drawing.Point(114, 98)
        Me.MPXPWM.MaxDropDownItems = 23
        Me.MPXPWM.Name = "MPXPWM"
        Me.MPXPWM.Size = New System.Drawing.Size(39, 21)
        Me.MPXPWM.TabIndex = 39
        '
        'MPXt2
        '
        Me.MPXt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXt2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXt2.FormattingEnabled = True
        Me.MPXt2.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXt2.Location = New System.Drawing.Point(114, 140)
        Me.MPXt2.MaxDropDownItems = 23
        Me.MPXt2.Name = "MPXt2"
        Me.MPXt2.Size = New System.Drawing.Size(39, 21)
        Me.MPXt2.TabIndex = 40
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Black
        Me.Label82.Location = New System.Drawing.Point(80, 101)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(30, 9)
        Me.Label82.TabIndex = 41
        Me.Label82.Text = "PWM"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(80, 161)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(30, 18)
        Me.Label78.TabIndex = 42
        Me.Label78.Text = "T3" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "speed"
        '
        'MPXTHR
        '
        Me.MPXTHR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXTHR.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXTHR.FormattingEnabled = True
        Me.MPXTHR.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXTHR.Location = New System.Drawing.Point(114, 77)
        Me.MPXTHR.MaxDropDownItems = 23
        Me.MPXTHR.Name = "MPXTHR"
        Me.MPXTHR.Size = New System.Drawing.Size(39, 21)
        Me.MPXTHR.TabIndex = 43
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(80, 185)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(30, 9)
        Me.Label77.TabIndex = 44
        Me.Label77.Text = "LCV"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.Black
        Me.Label75.Location = New System.Drawing.Point(80, 143)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(30, 9)
        Me.Label75.TabIndex = 45
        Me.Label75.Text = "T2"
        '
        'MPXt4
        '
        Me.MPXt4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MPXt4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.MPXt4.FormattingEnabled = True
        Me.MPXt4.Items.AddRange(New Object() {"-", "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.MPXt4.Location = New System.Drawing.Point(114, 182)
        Me.MPXt4.MaxDropDownItems = 23
        Me.MPXt4.Name = "MPXt4"
    End Sub

End Class
