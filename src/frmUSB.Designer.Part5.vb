Partial Class frmUSB
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.GBinet.Controls.Add(Me.srvIPbutton)
        Me.GBinet.Controls.Add(Me.UpdateAnyway)
        Me.GBinet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBinet.Location = New System.Drawing.Point(6, 343)
        Me.GBinet.Name = "GBinet"
        Me.GBinet.Size = New System.Drawing.Size(130, 105)
        Me.GBinet.TabIndex = 22
        Me.GBinet.TabStop = False
        Me.GBinet.Text = "INTERNET"
        '
        'srvIPbutton
        '
        Me.srvIPbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.srvIPbutton.Location = New System.Drawing.Point(6, 47)
        Me.srvIPbutton.Name = "srvIPbutton"
        Me.srvIPbutton.Size = New System.Drawing.Size(118, 24)
        Me.srvIPbutton.TabIndex = 0
        Me.srvIPbutton.Text = "server IP"
        Me.srvIPbutton.UseVisualStyleBackColor = True
        '
        'UpdateAnyway
        '
        Me.UpdateAnyway.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateAnyway.Location = New System.Drawing.Point(6, 75)
        Me.UpdateAnyway.Name = "UpdateAnyway"
        Me.UpdateAnyway.Size = New System.Drawing.Size(118, 24)
        Me.UpdateAnyway.TabIndex = 1
        Me.UpdateAnyway.Text = "update anyway"
        Me.UpdateAnyway.UseVisualStyleBackColor = True
        '
        'GBlogging
        '
        Me.GBlogging.Controls.Add(Me.eRPMaffecting)
        Me.GBlogging.Controls.Add(Me.LS)
        Me.GBlogging.Controls.Add(Me.Lreset)
        Me.GBlogging.Location = New System.Drawing.Point(303, 306)
        Me.GBlogging.Name = "GBlogging"
        Me.GBlogging.Size = New System.Drawing.Size(155, 72)
        Me.GBlogging.TabIndex = 3
        Me.GBlogging.TabStop = False
        Me.GBlogging.Text = "LOGGING"
        '
        'eRPMaffecting
        '
        Me.eRPMaffecting.BackColor = System.Drawing.Color.LightGray
        Me.eRPMaffecting.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eRPMaffecting.Location = New System.Drawing.Point(6, 42)
        Me.eRPMaffecting.Name = "eRPMaffecting"
        Me.eRPMaffecting.Size = New System.Drawing.Size(144, 23)
        Me.eRPMaffecting.TabIndex = 0
        Me.eRPMaffecting.Text = "eRPM affects LogStop"
        Me.eRPMaffecting.UseVisualStyleBackColor = False
        '
        'LS
        '
        Me.LS.BackColor = System.Drawing.Color.LightGray
        Me.LS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LS.Location = New System.Drawing.Point(6, 16)
        Me.LS.Name = "LS"
        Me.LS.Size = New System.Drawing.Size(70, 23)
        Me.LS.TabIndex = 1
        Me.LS.Text = "LogStop"
        Me.LS.UseVisualStyleBackColor = False
        '
        'Lreset
        '
        Me.Lreset.BackColor = System.Drawing.Color.LightGray
        Me.Lreset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lreset.Location = New System.Drawing.Point(80, 16)
        Me.Lreset.Name = "Lreset"
        Me.Lreset.Size = New System.Drawing.Size(70, 23)
        Me.Lreset.TabIndex = 2
        Me.Lreset.Text = "log reset"
        Me.Lreset.UseVisualStyleBackColor = False
        '
        'GBusage
        '
        Me.GBusage.Controls.Add(Me.SnameTextbox)
        Me.GBusage.Controls.Add(Me.Label1)
        Me.GBusage.Location = New System.Drawing.Point(720, 2)
        Me.GBusage.Name = "GBusage"
        Me.GBusage.Size = New System.Drawing.Size(110, 46)
        Me.GBusage.TabIndex = 4
        Me.GBusage.TabStop = False
        Me.GBusage.Text = "usage"
        '
        'SnameTextbox
        '
        Me.SnameTextbox.Location = New System.Drawing.Point(38, 17)
        Me.SnameTextbox.MaxLength = 8
        Me.SnameTextbox.Name = "SnameTextbox"
        Me.SnameTextbox.Size = New System.Drawing.Size(66, 20)
        Me.SnameTextbox.TabIndex = 0
        Me.SnameTextbox.Text = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "name"
        '
        'GBdisplaybox
        '
        Me.GBdisplaybox.Controls.Add(Me.PictureBox2)
        Me.GBdisplaybox.Controls.Add(Me.Displaybox)
        Me.GBdisplaybox.Location = New System.Drawing.Point(630, 68)
        Me.GBdisplaybox.Name = "GBdisplaybox"
        Me.GBdisplaybox.Size = New System.Drawing.Size(130, 44)
        Me.GBdisplaybox.TabIndex = 5
        Me.GBdisplaybox.TabStop = False
        Me.GBdisplaybox.Text = "DISPLAYBOX"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.S32Terminal.My.Resources.Resources.Unidisplay
        Me.PictureBox2.Location = New System.Drawing.Point(106, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Displaybox
        '
        Me.Displaybox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Displaybox.DropDownWidth = 110
        Me.Displaybox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Displaybox.FormattingEnabled = True
        Me.Displaybox.Items.AddRange(New Object() {"none", "JETIbox", "HoTT SmartBox", "SM Unidisplay"})
        Me.Displaybox.Location = New System.Drawing.Point(6, 16)
        Me.Displaybox.MaxDropDownItems = 23
        Me.Displaybox.Name = "Displaybox"
        Me.Displaybox.Size = New System.Drawing.Size(96, 21)
        Me.Displaybox.TabIndex = 1
        '
        'AlarmLinesBox
        '
        Me.AlarmLinesBox.Controls.Add(Me.Label7)
        Me.AlarmLinesBox.Controls.Add(Me.FirstAlineType)
        Me.AlarmLinesBox.Controls.Add(Me.NumberOfAlarmlines)
        Me.AlarmLinesBox.Location = New System.Drawing.Point(140, 306)
        Me.AlarmLinesBox.Name = "AlarmLinesBox"
        Me.AlarmLinesBox.Size = New System.Drawing.Size(160, 72)
        Me.AlarmLinesBox.TabIndex = 6
        Me.AlarmLinesBox.TabStop = False
        Me.AlarmLinesBox.Text = "ALARM LINES"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "lines (0..2)"
        '
        'FirstAlineType
        '
        Me.FirstAlineType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FirstAlineType.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.FirstAlineType.FormattingEnabled = True
        Me.FirstAlineType.Items.AddRange(New Object() {"switch", "pulse", "flash", "Morse"})
        Me.FirstAlineType.Location = New System.Drawing.Point(6, 42)
        Me.FirstAlineType.MaxDropDownItems = 23
        Me.FirstAlineType.Name = "FirstAlineType"
        Me.FirstAlineType.Size = New System.Drawing.Size(90, 21)
        Me.FirstAlineType.TabIndex = 1
        '
        'NumberOfAlarmlines
        '
        Me.NumberOfAlarmlines.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.NumberOfAlarmlines.Location = New System.Drawing.Point(62, 17)
        Me.NumberOfAlarmlines.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumberOfAlarmlines.Name = "NumberOfAlarmlines"
        Me.NumberOfAlarmlines.ReadOnly = True
        Me.NumberOfAlarmlines.Size = New System.Drawing.Size(36, 20)
        Me.NumberOfAlarmlines.TabIndex = 2
        '
        'CUSBgb
        '
        Me.CUSBgb.Controls.Add(Me.CUSBgbLabel)
        Me.CUSBgb.Location = New System.Drawing.Point(860, 2)
        Me.CUSBgb.Name = "CUSBgb"
        Me.CUSBgb.Size = New System.Drawing.Size(96, 46)
        Me.CUSBgb.TabIndex = 7
        Me.CUSBgb.TabStop = False
        Me.CUSBgb.Text = "USB"
        '
        'CUSBgbLabel
        '
        Me.CUSBgbLabel.AutoSize = True
        Me.CUSBgbLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CUSBgbLabel.Location = New System.Drawing.Point(6, 18)
        Me.CUSBgbLabel.Name = "CUSBgbLabel"
        Me.CUSBgbLabel.Size = New System.Drawing.Size(80, 24)
        Me.CUSBgbLabel.TabIndex = 0
        Me.CUSBgbLabel.Text = "connecting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to S32 ..."
        '
        'GBs32
        '
        Me.GBs32.Controls.Add(Me.S32view)
        Me.GBs32.Location = New System.Drawing.Point(140, 381)
        Me.GBs32.Name = "GBs32"
        Me.GBs32.Size = New System.Drawing.Size(318, 127)
        Me.GBs32.TabIndex = 8
        Me.GBs32.TabStop = False
        Me.GBs32.Text = "VIEW"
        '
        'S32view
        '
        Me.S32view.Image = Global.S32Terminal.My.Resources.Resources.S32view1
        Me.S32view.Location = New System.Drawing.Point(6, 16)
        Me.S32view.Name = "S32view"
        Me.S32view.Size = New System.Drawing.Size(306, 105)
        Me.S32view.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.S32view.TabIndex = 0
        Me.S32view.TabStop = False
        '
        'Cversion
        '
        Me.Cversion.AutoSize = True
        Me.Cversion.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cversion.Location = New System.Drawing.Point(66, 36)
        Me.Cversion.Name = "Cversion"
        Me.Cversion.Size = New System.Drawing.Size(70, 24)
        Me.Cversion.TabIndex = 9
        Me.Cversion.Text = "v."
        '
        'GBsetup
        '
        Me.GBsetup.Controls.Add(Me.ZERObutton)
        Me.GBsetup.Controls.Add(Me.stepbystep)
        Me.GBsetup.Controls.Add(Me.showall)
        Me.GBsetup.Location = New System.Drawing.Point(466, 2)
        Me.GBsetup.Name = "GBsetup"
        Me.GBsetup.Size = New System.Drawing.Size(250, 48)
        Me.GBsetup.TabIndex = 10
        Me.GBsetup.TabStop = False
        Me.GBsetup.Text = "setup"
        '
        'ZERObutton
        '
        Me.ZERObutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZERObutton.Location = New System.Drawing.Point(175, 14)
        Me.ZERObutton.Name = "ZERObutton"
        Me.ZERObutton.Size = New System.Drawing.Size(68, 27)
        Me.ZERObutton.TabIndex = 0
        Me.ZERObutton.Text = "empty"
        Me.ZERObutton.UseVisualStyleBackColor = True
        '
        'WelcomeButton
        '
        Me.WelcomeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WelcomeButton.Location = New System.Drawing.Point(402, 8)
        Me.WelcomeButton.Name = "WelcomeButton"
        Me.WelcomeButton.Size = New System.Drawing.Size(60, 23)
        Me.WelcomeButton.TabIndex = 11
        Me.WelcomeButton.Text = "Welcome"
        Me.WelcomeButton.UseVisualStyleBackColor = True
        '
        'GBr2
        '
        Me.GBr2.Controls.Add(Me.R2SNbutton)
        Me.GBr2.Controls.Add(Me.Label33)
        Me.GBr2.Controls.Add(Me.HWversionButton)
        Me.GBr2.Controls.Add(Me.Label34)
        Me.GBr2.Controls.Add(Me.R2specialButton)
        Me.GBr2.Controls.Add(Me.APPversionButton)
        Me.GBr2.Controls.Add(Me.BLversionButton)
        Me.GBr2.Controls.Add(Me.Label58)
        Me.GBr2.Controls.Add(Me.Label57)
        Me.GBr2.Location = New System.Drawing.Point(6, 512)
        Me.GBr2.Name = "GBr2"
        Me.GBr2.Size = New System.Drawing.Size(400, 48)
        Me.GBr2.TabIndex = 12
        Me.GBr2.TabStop = False
        Me.GBr2.Text = "S32 DEVICE"
        '
        'R2SNbutton
        '
        Me.R2SNbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R2SNbutton.Location = New System.Drawing.Point(44, 16)
        Me.R2SNbutton.Name = "R2SNbutton"
        Me.R2SNbutton.Size = New System.Drawing.Size(76, 24)
        Me.R2SNbutton.TabIndex = 0
        Me.R2SNbutton.Text = "?"
        Me.R2SNbutton.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 12)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "serial"
        '
        'HWversionButton
        '
        Me.HWversionButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HWversionButton.Location = New System.Drawing.Point(146, 16)
        Me.HWversionButton.Name = "HWversionButton"
        Me.HWversionButton.Size = New System.Drawing.Size(56, 24)
        Me.HWversionButton.TabIndex = 2
        Me.HWversionButton.Text = "?.?.?"
        Me.HWversionButton.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(124, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(20, 12)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "HW"
        '
        'R2specialButton
        '
        Me.R2specialButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.R2specialButton.Location = New System.Drawing.Point(382, 20)
        Me.R2specialButton.Name = "R2specialButton"
        Me.R2specialButton.Size = New System.Drawing.Size(10, 8)
        Me.R2specialButton.TabIndex = 4
        Me.R2specialButton.Text = ""
        Me.R2specialButton.UseVisualStyleBackColor = True
        '
        'APPversionButton
        '
        Me.APPversionButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.APPversionButton.Location = New System.Drawing.Point(310, 16)
        Me.APPversionButton.Name = "APPversionButton"
        Me.APPversionButton.Size = New System.Drawing.Size(66, 24)
        Me.APPversionButton.TabIndex = 5
        Me.APPversionButton.Text = "???.???"
        Me.APPversionButton.UseVisualStyleBackColor = True
        '
        'BLversionButton
        '
        Me.BLversionButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BLversionButton.Location = New System.Drawing.Point(226, 16)
        Me.BLversionButton.Name = "BLversionButton"
        Me.BLversionButton.Size = New System.Drawing.Size(56, 24)
        Me.BLversionButton.TabIndex = 6
        Me.BLversionButton.Text = "??.???"
        Me.BLversionButton.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(288, 22)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(20, 12)
        Me.Label58.TabIndex = 7
        Me.Label58.Text = "FW"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(206, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(18, 12)
        Me.Label57.TabIndex = 8
        Me.Label57.Text = "BL"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TestRepoButton)
        Me.GroupBox1.Controls.Add(Me.DIAGbutton)
        Me.GroupBox1.Controls.Add(Me.Bbidread)
        Me.GroupBox1.Controls.Add(Me.Bbidwrite)
        Me.GroupBox1.Controls.Add(Me.Bgc)
        Me.GroupBox1.Controls.Add(Me.Breload)
        Me.GroupBox1.Controls.Add(Me.CVSandBID)
        Me.GroupBox1.Controls.Add(Me.TestRepoButton6)
        Me.GroupBox1.Controls.Add(Me.TestRepoButton5)
        Me.GroupBox1.Controls.Add(Me.TestRepoButton4)
        Me.GroupBox1.Controls.Add(Me.TestRepoButton3)
        Me.GroupBox1.Controls.Add(Me.TestRepoButton2)
        Me.GroupBox1.Controls.Add(Me.DRAG)
        Me.GroupBox1.Controls.Add(Me.i2cEnableButton)
        Me.GroupBox1.Location = New System.Drawing.Point(410, 512)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(590, 48)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SPECIAL"
        '
        'TestRepoButton
        '
        Me.TestRepoButton.BackColor = System.Drawing.Color.MistyRose
        Me.TestRepoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestRepoButton.Location = New System.Drawing.Point(6, 16)
        Me.TestRepoButton.Name = "TestRepoButton"
        Me.TestRepoButton.Size = New System.Drawing.Size(26, 24)
        Me.TestRepoButton.TabIndex = 0
        Me.TestRepoButton.Text = "R1"
        Me.TestRepoButton.UseVisualStyleBackColor = False
        '
        'DIAGbutton
        '
        Me.DIAGbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DIAGbutton.Location = New System.Drawing.Point(170, 16)
        Me.DIAGbutton.Name = "DIAGbutton"
        Me.DIAGbutton.Size = New System.Drawing.Size(50, 24)
        Me.DIAGbutton.TabIndex = 1
        Me.DIAGbutton.Text = "DIAG"
        Me.DIAGbutton.UseVisualStyleBackColor = True
        '
        'Bbidread
        '
        Me.Bbidread.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bbidread.Location = New System.Drawing.Point(354, 16)
        Me.Bbidread.Name = "Bbidread"
        Me.Bbidread.Size = New System.Drawing.Size(44, 24)
        Me.Bbidread.TabIndex = 2
        Me.Bbidread.Text = "BID rd"
        Me.Bbidread.UseVisualStyleBackColor = True
        '
        'Bbidwrite
        '
        Me.Bbidwrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bbidwrite.Location = New System.Drawing.Point(400, 16)
        Me.Bbidwrite.Name = "Bbidwrite"
        Me.Bbidwrite.Size = New System.Drawing.Size(44, 24)
        Me.Bbidwrite.TabIndex = 3
        Me.Bbidwrite.Text = "BID wr"
        Me.Bbidwrite.UseVisualStyleBackColor = True
        '
        'Bgc
        '
        Me.Bgc.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bgc.Location = New System.Drawing.Point(446, 16)
        Me.Bgc.Name = "Bgc"
        Me.Bgc.Size = New System.Drawing.Size(40, 24)
        Me.Bgc.TabIndex = 4
        Me.Bgc.Text = "GC"
        Me.Bgc.UseVisualStyleBackColor = True
        '
        'Breload
        '
        Me.Breload.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Breload.Location = New System.Drawing.Point(488, 16)
        Me.Breload.Name = "Breload"
        Me.Breload.Size = New System.Drawing.Size(44, 24)
        Me.Breload.TabIndex = 5
        Me.Breload.Text = "reload"
        Me.Breload.UseVisualStyleBackColor = True
        '
        'CVSandBID
        '
        Me.CVSandBID.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CVSandBID.Location = New System.Drawing.Point(224, 16)
        Me.CVSandBID.Name = "CVSandBID"
        Me.CVSandBID.Size = New System.Drawing.Size(70, 24)
        Me.CVSandBID.TabIndex = 6
        Me.CVSandBID.Text = "CVS+BID"
        Me.CVSandBID.UseVisualStyleBackColor = True
        '
        'TestRepoButton6
        '
        Me.TestRepoButton6.BackColor = System.Drawing.Color.MistyRose
        Me.TestRepoButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestRepoButton6.Location = New System.Drawing.Point(141, 16)
        Me.TestRepoButton6.Name = "TestRepoButton6"
        Me.TestRepoButton6.Size = New System.Drawing.Size(26, 24)
        Me.TestRepoButton6.TabIndex = 7
        Me.TestRepoButton6.Text = "R6"
        Me.TestRepoButton6.UseVisualStyleBackColor = False
        '
        'TestRepoButton5
        '
        Me.TestRepoButton5.BackColor = System.Drawing.Color.MistyRose
        Me.TestRepoButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestRepoButton5.Location = New System.Drawing.Point(114, 16)
        Me.TestRepoButton5.Name = "TestRepoButton5"
        Me.TestRepoButton5.Size = New System.Drawing.Size(26, 24)
        Me.TestRepoButton5.TabIndex = 8
        Me.TestRepoButton5.Text = "R5"
        Me.TestRepoButton5.UseVisualStyleBackColor = False
        '
        'TestRepoButton4
        '
        Me.TestRepoButton4.BackColor = System.Drawing.Color.MistyRose
        Me.TestRepoButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestRepoButton4.Location = New System.Drawing.Point(87, 16)
        Me.TestRepoButton4.Name = "TestRepoButton4"
        Me.TestRepoButton4.Size = New System.Drawing.Size(26, 24)
        Me.TestRepoButton4.TabIndex = 9
        Me.TestRepoButton4.Text = "R4"
        Me.TestRepoButton4.UseVisualStyleBackColor = False
        '
        'TestRepoButton3
        '
        Me.TestRepoButton3.BackColor = System.Drawing.Color.MistyRose
        Me.TestRepoButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestRepoButton3.Location = New System.Drawing.Point(60, 16)
        Me.TestRepoButton3.Name = "TestRepoButton3"
        Me.TestRepoButton3.Size = New System.Drawing.Size(26, 24)
        Me.TestRepoButton3.TabIndex = 10
        Me.TestRepoButton3.Text = "R3"
        Me.TestRepoButton3.UseVisualStyleBackColor = False
        '
        'TestRepoButton2
        '
        Me.TestRepoButton2.BackColor = System.Drawing.Color.MistyRose
        Me.TestRepoButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestRepoButton2.Location = New System.Drawing.Point(33, 16)
        Me.TestRepoButton2.Name = "TestRepoButton2"
        Me.TestRepoButton2.Size = New System.Drawing.Size(26, 24)
        Me.TestRepoButton2.TabIndex = 11
        Me.TestRepoButton2.Text = "R2"
        Me.TestRepoButton2.UseVisualStyleBackColor = False
        '
        'DRAG
        '
        Me.DRAG.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DRAG.Location = New System.Drawing.Point(298, 16)
        Me.DRAG.Name = "DRAG"
        Me.DRAG.Size = New System.Drawing.Size(52, 24)
        Me.DRAG.TabIndex = 12
        Me.DRAG.Text = "DRAG"
        Me.DRAG.UseVisualStyleBackColor = True
        '
        'i2cEnableButton
        '
        Me.i2cEnableButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.i2cEnableButton.Location = New System.Drawing.Point(536, 16)
        Me.i2cEnableButton.Name = "i2cEnableButton"
        Me.i2cEnableButton.Size = New System.Drawing.Size(48, 24)
        Me.i2cEnableButton.TabIndex = 13
        Me.i2cEnableButton.Text = "I²C"
        Me.i2cEnableButton.UseVisualStyleBackColor = True
        '
        'REPLUG
        '
        Me.REPLUG.BackColor = System.Drawing.Color.Red
        Me.REPLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.REPLUG.ForeColor = System.Drawing.Color.White
        Me.REPLUG.Location = New System.Drawing.Point(12, 200)
        Me.REPLUG.Name = "REPLUG"
        Me.REPLUG.Size = New System.Drawing.Size(117, 50)
        Me.REPLUG.TabIndex = 14
        Me.REPLUG.Text = "Please replug S32!"
        Me.REPLUG.UseVisualStyleBackColor = False
        '
        'nazaGBsensors
        '
        Me.nazaGBsensors.Controls.Add(Me.nazaCVSbutton)
        Me.nazaGBsensors.Controls.Add(Me.nazaCVSconfig)
        Me.nazaGBsensors.Controls.Add(Me.Label113)
        Me.nazaGBsensors.Location = New System.Drawing.Point(630, 114)
        Me.nazaGBsensors.Name = "nazaGBsensors"
        Me.nazaGBsensors.Size = New System.Drawing.Size(201, 80)
        Me.nazaGBsensors.TabIndex = 15
        Me.nazaGBsensors.TabStop = False
        Me.nazaGBsensors.Text = "NAZA SENSORS"
        '
        'nazaCVSbutton
        '
        Me.nazaCVSbutton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nazaCVSbutton.Location = New System.Drawing.Point(6, 40)
        Me.nazaCVSbutton.Name = "nazaCVSbutton"
        Me.nazaCVSbutton.Size = New System.Drawing.Size(60, 24)
        Me.nazaCVSbutton.TabIndex = 0
        Me.nazaCVSbutton.Text = "CVS16"
        Me.nazaCVSbutton.UseVisualStyleBackColor = True
        '
        'nazaCVSconfig
        '
        Me.nazaCVSconfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nazaCVSconfig.Location = New System.Drawing.Point(70, 40)
        Me.nazaCVSconfig.Name = "nazaCVSconfig"
        Me.nazaCVSconfig.Size = New System.Drawing.Size(60, 24)
        Me.nazaCVSconfig.TabIndex = 1
        Me.nazaCVSconfig.Text = "config"
        Me.nazaCVSconfig.UseVisualStyleBackColor = True
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(6, 20)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(180, 12)
        Me.Label113.TabIndex = 2
        Me.Label113.Text = "CVS16 cell voltage monitor on the databus"
        '
        'ExtraHint
        '
        Me.ExtraHint.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExtraHint.Location = New System.Drawing.Point(837, 475)
        Me.ExtraHint.Name = "ExtraHint"
        Me.ExtraHint.Size = New System.Drawing.Size(163, 23)
        Me.ExtraHint.TabIndex = 16
        Me.ExtraHint.Text = "extra hint"
        Me.ExtraHint.UseVisualStyleBackColor = True
        '
        'GBi2ctester
        '
        Me.GBi2ctester.Controls.Add(Me.Label117)
        Me.GBi2ctester.Controls.Add(Me.Label116)
        Me.GBi2ctester.Controls.Add(Me.Label115)
        Me.GBi2ctester.Controls.Add(Me.i2cLoopButton)
        Me.GBi2ctester.Controls.Add(Me.Label112)
        Me.GBi2ctester.Controls.Add(Me.Label111)
        Me.GBi2ctester.Controls.Add(Me.Label110)
        Me.GBi2ctester.Controls.Add(Me.Label109)
        Me.GBi2ctester.Controls.Add(Me.i2cNumBytes)
        Me.GBi2ctester.Controls.Add(Me.i2cGo)
        Me.GBi2ctester.Controls.Add(Me.i2cRegAdd)
        Me.GBi2ctester.Controls.Add(Me.i2cAddSelRightShifted)
        Me.GBi2ctester.Controls.Add(Me.i2cAddSelRaw)
        Me.GBi2ctester.Controls.Add(Me.i2cButtonReadMultiByte2)
        Me.GBi2ctester.Controls.Add(Me.i2cButtonReadMultiByte)
        Me.GBi2ctester.Controls.Add(Me.i2cButtonReadByte2)
        Me.GBi2ctester.Controls.Add(Me.i2cButtonReadByte)
        Me.GBi2ctester.Controls.Add(Me.Label99)
        Me.GBi2ctester.Controls.Add(Me.Label114)
        Me.GBi2ctester.Location = New System.Drawing.Point(140, 306)
        Me.GBi2ctester.Name = "GBi2ctester"
        Me.GBi2ctester.Size = New System.Drawing.Size(318, 150)
        Me.GBi2ctester.TabIndex = 17
        Me.GBi2ctester.TabStop = False
        Me.GBi2ctester.Text = "I2C READ TESTER"
        Me.GBi2ctester.Visible = False
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(230, 20)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(60, 12)
        Me.Label117.TabIndex = 0
        Me.Label117.Text = "loop"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(230, 50)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(60, 12)
        Me.Label116.TabIndex = 1
        Me.Label116.Text = "execute"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(120, 110)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(90, 12)
        Me.Label115.TabIndex = 2
        Me.Label115.Text = "read w/o address"
        '
        'i2cLoopButton
        '
        Me.i2cLoopButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.i2cLoopButton.Location = New System.Drawing.Point(230, 32)
        Me.i2cLoopButton.Name = "i2cLoopButton"
        Me.i2cLoopButton.Size = New System.Drawing.Size(60, 18)
        Me.i2cLoopButton.TabIndex = 3
        Me.i2cLoopButton.Text = "loop"
        Me.i2cLoopButton.UseVisualStyleBackColor = True
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(6, 110)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(50, 12)
        Me.Label112.TabIndex = 4
        Me.Label112.Text = "#bytes"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(6, 80)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(60, 12)
        Me.Label111.TabIndex = 5
        Me.Label111.Text = "reg/cell addr."
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(6, 50)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(60, 12)
        Me.Label110.TabIndex = 6
        Me.Label110.Text = "addr. 7-bit"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(6, 20)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(60, 12)
        Me.Label109.TabIndex = 7
        Me.Label109.Text = "addr. 8-bit"
        '
        'i2cNumBytes
        '
        Me.i2cNumBytes.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.i2cNumBytes.Location = New System.Drawing.Point(70, 106)
        Me.i2cNumBytes.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.i2cNumBytes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.i2cNumBytes.Name = "i2cNumBytes"
        Me.i2cNumBytes.Size = New System.Drawing.Size(44, 20)
        Me.i2cNumBytes.TabIndex = 8
        Me.i2cNumBytes.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'i2cGo
        '
        Me.i2cGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.i2cGo.Location = New System.Drawing.Point(230, 62)
        Me.i2cGo.Name = "i2cGo"
        Me.i2cGo.Size = New System.Drawing.Size(60, 22)
        Me.i2cGo.TabIndex = 9
        Me.i2cGo.Text = "GO"
        Me.i2cGo.UseVisualStyleBackColor = True
        '
        'i2cRegAdd
        '
        Me.i2cRegAdd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.i2cRegAdd.Location = New System.Drawing.Point(70, 76)
        Me.i2cRegAdd.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.i2cRegAdd.Name = "i2cRegAdd"
        Me.i2cRegAdd.Size = New System.Drawing.Size(44, 20)
        Me.i2cRegAdd.TabIndex = 10
        '
        'i2cAddSelRightShifted
        '
        Me.i2cAddSelRightShifted.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.i2cAddSelRightShifted.Location = New System.Drawing.Point(70, 46)
        Me.i2cAddSelRightShifted.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.i2cAddSelRightShifted.Name = "i2cAddSelRightShifted"
        Me.i2cAddSelRightShifted.Size = New System.Drawing.Size(44, 20)
        Me.i2cAddSelRightShifted.TabIndex = 11
        '
        'i2cAddSelRaw
        '
        Me.i2cAddSelRaw.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.i2cAddSelRaw.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.i2cAddSelRaw.Location = New System.Drawing.Point(70, 16)
        Me.i2cAddSelRaw.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.i2cAddSelRaw.Name = "i2cAddSelRaw"
        Me.i2cAddSelRaw.Size = New System.Drawing.Size(44, 20)
        Me.i2cAddSelRaw.TabIndex = 12
        '
        'i2cButtonReadMultiByte2
        '
        Me.i2cButtonReadMultiByte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.i2cButtonReadMultiByte2.Location = New System.Drawing.Point(214, 104)
        Me.i2cButtonReadMultiByte2.Name = "i2cButtonReadMultiByte2"
        Me.i2cButtonReadMultiByte2.Size = New System.Drawing.Size(44, 20)
        Me.i2cButtonReadMultiByte2.TabIndex = 13
        Me.i2cButtonReadMultiByte2.Text = "multi"
        Me.i2cButtonReadMultiByte2.UseVisualStyleBackColor = True
        '
        'i2cButtonReadMultiByte
        '
        Me.i2cButtonReadMultiByte.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.i2cButtonReadMultiByte.Location = New System.Drawing.Point(120, 76)
        Me.i2cButtonReadMultiByte.Name = "i2cButtonReadMultiByte"
        Me.i2cButtonReadMultiByte.Size = New System.Drawing.Size(44, 20)
        Me.i2cButtonReadMultiByte.TabIndex = 14
        Me.i2cButtonReadMultiByte.Text = "multi"
        Me.i2cButtonReadMultiByte.UseVisualStyleBackColor = True
        '
        'i2cButtonReadByte2
        '
        Me.i2cButtonReadByte2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.i2cButtonReadByte2.Location = New System.Drawing.Point(214, 124)
        Me.i2cButtonReadByte2.Name = "i2cButtonReadByte2"
        Me.i2cButtonReadByte2.Size = New System.Drawing.Size(44, 20)
        Me.i2cButtonReadByte2.TabIndex = 15
        Me.i2cButtonReadByte2.Text = "single"
        Me.i2cButtonReadByte2.UseVisualStyleBackColor = True
        '
        'i2cButtonReadByte
        '
        Me.i2cButtonReadByte.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.i2cButtonReadByte.Location = New System.Drawing.Point(120, 46)
        Me.i2cButtonReadByte.Name = "i2cButtonReadByte"
        Me.i2cButtonReadByte.Size = New System.Drawing.Size(44, 20)
        Me.i2cButtonReadByte.TabIndex = 16
        Me.i2cButtonReadByte.Text = "single"
        Me.i2cButtonReadByte.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.Location = New System.Drawing.Point(120, 20)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(90, 12)
        Me.Label99.TabIndex = 17
        Me.Label99.Text = "read addressed"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(120, 128)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(90, 12)
        Me.Label114.TabIndex = 18
        Me.Label114.Text = "(hex)"
        '
        'TestTxtBox
        '
        Me.TestTxtBox.Location = New System.Drawing.Point(402, 36)
        Me.TestTxtBox.Name = "TestTxtBox"
        Me.TestTxtBox.Size = New System.Drawing.Size(60, 20)
        Me.TestTxtBox.TabIndex = 18
        Me.TestTxtBox.Text = ""
        '
        'Bv4HelpButton
        '
        Me.Bv4HelpButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bv4HelpButton.Location = New System.Drawing.Point(834, 45)
        Me.Bv4HelpButton.Name = "Bv4HelpButton"
        Me.Bv4HelpButton.Size = New System.Drawing.Size(24, 21)
        Me.Bv4HelpButton.TabIndex = 19
        Me.Bv4HelpButton.Text = "?"
        Me.Bv4HelpButton.UseVisualStyleBackColor = True
        '
        'S32webArrow
        '
        Me.S32webArrow.Image = Global.S32Terminal.My.Resources.Resources.Arrow_Info
        Me.S32webArrow.Location = New System.Drawing.Point(374, 36)
        Me.S32webArrow.Name = "S32webArrow"
        Me.S32webArrow.Size = New System.Drawing.Size(24, 24)
        Me.S32webArrow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.S32webArrow.TabIndex = 20
        Me.S32webArrow.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.S32Terminal.My.Resources.Resources.microSDnontransSmall
        Me.PictureBox3.Location = New System.Drawing.Point(374, 8)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 21
        Me.PictureBox3.TabStop = False
        '
        'MuteMusic
        '
        Me.MuteMusic.Image = Global.S32Terminal.My.Resources.Resources.musicON
        Me.MuteMusic.Location = New System.Drawing.Point(320, 36)
        Me.MuteMusic.Name = "MuteMusic"
        Me.MuteMusic.Size = New System.Drawing.Size(24, 24)
        Me.MuteMusic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.MuteMusic.TabIndex = 22
        Me.MuteMusic.TabStop = False
        '
        'Mute
        '
        Me.Mute.Image = Global.S32Terminal.My.Resources.Resources.mynomute
        Me.Mute.Location = New System.Drawing.Point(320, 8)
        Me.Mute.Name = "Mute"
        Me.Mute.Size = New System.Drawing.Size(24, 24)
        Me.Mute.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Mute.TabIndex = 23
        Me.Mute.TabStop = False
        '
        'S32web
        '
        Me.S32web.Image = Global.S32Terminal.My.Resources.Resources.GlobusS32small
        Me.S32web.Location = New System.Drawing.Point(348, 36)
        Me.S32web.Name = "S32web"
        Me.S32web.Size = New System.Drawing.Size(24, 24)
        Me.S32web.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.S32web.TabIndex = 24
        Me.S32web.TabStop = False
        '
        'R2web
        '
        Me.R2web.Image = Global.S32Terminal.My.Resources.Resources.GlobusR2small
        Me.R2web.Location = New System.Drawing.Point(348, 8)
        Me.R2web.Name = "R2web"
        Me.R2web.Size = New System.Drawing.Size(24, 24)
        Me.R2web.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.R2web.TabIndex = 25
        Me.R2web.TabStop = False
        '
        'TopLine
        '
        Me.TopLine.Image = Global.S32Terminal.My.Resources.Resources.S32titleline2
        Me.TopLine.Location = New System.Drawing.Point(66, 4)
        Me.TopLine.Name = "TopLine"
        Me.TopLine.Size = New System.Drawing.Size(250, 30)
        Me.TopLine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.TopLine.TabIndex = 26
        Me.TopLine.TabStop = False
        '
        'R2logo
        '
        Me.R2logo.Image = Global.S32Terminal.My.Resources.Resources.S32botSmall
        Me.R2logo.Location = New System.Drawing.Point(6, 4)
        Me.R2logo.Name = "R2logo"
        Me.R2logo.Size = New System.Drawing.Size(56, 58)
        Me.R2logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.R2logo.TabIndex = 27
        Me.R2logo.TabStop = False
        '
        'DE
        '
        Me.DE.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DE.Location = New System.Drawing.Point(976, 10)
        Me.DE.Name = "DE"
        Me.DE.Size = New System.Drawing.Size(26, 22)
        Me.DE.TabIndex = 28
        Me.DE.Text = "DE"
        Me.DE.UseVisualStyleBackColor = True
        '
        'EN
        '
        Me.EN.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EN.Location = New System.Drawing.Point(976, 34)
        Me.EN.Name = "EN"
        Me.EN.Size = New System.Drawing.Size(26, 22)
        Me.EN.TabIndex = 29
        Me.EN.Text = "EN"
        Me.EN.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(140, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 12)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "S32 setup terminal"
        '
        'frmUSB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 566)
        Me.Controls.Add(Me.REPLUG)
        Me.Controls.Add(Me.GroupESC)
        Me.Controls.Add(Me.GBnaza)
        Me.Controls.Add(Me.GBtelemetry)
        Me.Controls.Add(Me.GBlogging)
        Me.Controls.Add(Me.GBusage)
        Me.Controls.Add(Me.GBdisplaybox)
        Me.Controls.Add(Me.AlarmLinesBox)
        Me.Controls.Add(Me.CUSBgb)
        Me.Controls.Add(Me.GBs32)
        Me.Controls.Add(Me.Cversion)
        Me.Controls.Add(Me.GBsetup)
        Me.Controls.Add(Me.WelcomeButton)
        Me.Controls.Add(Me.GBr2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.nazaGBsensors)
        Me.Controls.Add(Me.ExtraHint)
        Me.Controls.Add(Me.GBi2ctester)
        Me.Controls.Add(Me.TestTxtBox)
        Me.Controls.Add(Me.Bv4HelpButton)
        Me.Controls.Add(Me.S32webArrow)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.MuteMusic)
        Me.Controls.Add(Me.Mute)
        Me.Controls.Add(Me.S32web)
        Me.Controls.Add(Me.R2web)
        Me.Controls.Add(Me.TopLine)
        Me.Controls.Add(Me.R2logo)
        Me.Controls.Add(Me.DE)
        Me.Controls.Add(Me.EN)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.GBusb)
        Me.Controls.Add(Me.GBalarms)
        Me.Controls.Add(Me.GButilization)
        Me.Controls.Add(Me.Moni)
        Me.Controls.Add(Me.ENbutton)
        Me.Controls.Add(Me.DEbutton)
        Me.Controls.Add(Me.GBsdConfig)
        Me.Controls.Add(Me.sbsMenu)
        Me.Controls.Add(Me.GroupHelp)
        Me.Controls.Add(Me.GBsensors)
        Me.Controls.Add(Me.Bv4Abutton)
        Me.Controls.Add(Me.GBinet)
        Me.Name = "frmUSB"
        Me.Text = "S32Terminal"
        Me.GBusb.ResumeLayout(False)
        Me.GBusb.PerformLayout()
        CType(Me.musicfox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBfirmware.ResumeLayout(False)
        Me.GBfirmware.PerformLayout()
        Me.GBusbConfig.ResumeLayout(False)
        Me.GBusbConfig.PerformLayout()
        Me.GBalarms.ResumeLayout(False)
        Me.GBalarms.PerformLayout()
        Me.GBv2alarm.ResumeLayout(False)
        Me.GBv2alarm.PerformLayout()
        CType(Me.V02select, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.V2select, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBv1alarm.ResumeLayout(False)
        Me.GBv1alarm.PerformLayout()
        CType(Me.V01select, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.V1select, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBubecdipalarm.ResumeLayout(False)
        Me.GBubecdipalarm.PerformLayout()
        Me.GBimotalarm.ResumeLayout(False)
        Me.GBimotalarm.PerformLayout()
        CType(Me.ImotMaxVal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBhvbecalarm.ResumeLayout(False)
        Me.GBhvbecalarm.PerformLayout()
        CType(Me.HVBECtemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBt1alarm.ResumeLayout(False)
        Me.GBt1alarm.PerformLayout()
        CType(Me.T1select, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBt2t3alarms.ResumeLayout(False)
        Me.GBt2t3alarms.PerformLayout()
        CType(Me.T3select, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T2select, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBspeedalarms.ResumeLayout(False)
        Me.GBspeedalarms.PerformLayout()
        CType(Me.MaxSpeedSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinSpeedSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBcvsalarm.ResumeLayout(False)
        Me.GBcvsalarm.PerformLayout()
        CType(Me.CellVolt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellVolt01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempPAlimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VolLimit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VolLimit0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CapaLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupESC.ResumeLayout(False)
        Me.GroupESC.PerformLayout()
        Me.GBESCselect.ResumeLayout(False)
        Me.GBESCselect.PerformLayout()
        Me.GBimotshunt.ResumeLayout(False)
        Me.GBimotshunt.PerformLayout()
        CType(Me.ImotCal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBrpm.ResumeLayout(False)
        Me.GBrpm.PerformLayout()
        CType(Me.Pinion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Maingear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HZR01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HZR001, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R001, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BaudrateCorr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NAZAsetup.ResumeLayout(False)
        Me.NAZAsetup.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nazaTimerMM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nazaTimerHH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nazaLalt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nazaLdistance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nazaLubec01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nazaLubec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MagDdegrees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MagDminutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBnaza.ResumeLayout(False)
        Me.GBnaza.PerformLayout()
        Me.GBtelemetry.ResumeLayout(False)
        Me.GBtelemetry.PerformLayout()
        Me.GBFUTsensors.ResumeLayout(False)
        Me.GBFUTsensors.PerformLayout()
        CType(Me.SBUSmanESC1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBFUT10s.ResumeLayout(False)
        Me.GBFUT10s.PerformLayout()
        CType(Me.JETIaltAddr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GButilization.ResumeLayout(False)
        Me.GButilization.PerformLayout()
        CType(Me.P22CUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P21CUT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GBsdConfig.ResumeLayout(False)
        Me.GBsdConfig.PerformLayout()
        Me.sbsMenu.ResumeLayout(False)
        Me.sbsMenu.PerformLayout()
        Me.GroupHelp.ResumeLayout(False)
        Me.GroupHelp.PerformLayout()
        Me.GBsensors.ResumeLayout(False)
        Me.GBsensors.PerformLayout()
        Me.GBPitotCal.ResumeLayout(False)
        Me.GBPitotCal.PerformLayout()
        CType(Me.PitotCalibrator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpmSENSOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBinet.ResumeLayout(False)
        Me.GBinet.PerformLayout()
        Me.GBlogging.ResumeLayout(False)
        Me.GBlogging.PerformLayout()
        Me.GBusage.ResumeLayout(False)
        Me.GBusage.PerformLayout()
        Me.GBdisplaybox.ResumeLayout(False)
        Me.GBdisplaybox.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlarmLinesBox.ResumeLayout(False)
        Me.AlarmLinesBox.PerformLayout()
        CType(Me.NumberOfAlarmlines, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CUSBgb.ResumeLayout(False)
        Me.CUSBgb.PerformLayout()
        Me.GBs32.ResumeLayout(False)
        Me.GBs32.PerformLayout()
        CType(Me.S32view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBsetup.ResumeLayout(False)
        Me.GBsetup.PerformLayout()
        Me.GBr2.ResumeLayout(False)
        Me.GBr2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.nazaGBsensors.ResumeLayout(False)
        Me.nazaGBsensors.PerformLayout()
        Me.GBi2ctester.ResumeLayout(False)
        Me.GBi2ctester.PerformLayout()
        CType(Me.i2cNumBytes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.i2cRegAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.i2cAddSelRightShifted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.i2cAddSelRaw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S32webArrow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MuteMusic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mute, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S32web, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R2web, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R2logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
