<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BID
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BID))
        Me.BwriteBID = New System.Windows.Forms.Button()
        Me.GBbocsdataset = New System.Windows.Forms.GroupBox()
        Me.BOCdischarged = New System.Windows.Forms.TextBox()
        Me.BOCcycles = New System.Windows.Forms.TextBox()
        Me.GBcellvolt = New System.Windows.Forms.GroupBox()
        Me.CellVolt1 = New System.Windows.Forms.NumericUpDown()
        Me.CellVolt01 = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BOCtimestamp = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BautoLimit = New System.Windows.Forms.Button()
        Me.BmanLimit = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BOCcapwarn = New System.Windows.Forms.NumericUpDown()
        Me.VolLimitLabel = New System.Windows.Forms.Label()
        Me.VolLimit1 = New System.Windows.Forms.NumericUpDown()
        Me.VolLimit0 = New System.Windows.Forms.NumericUpDown()
        Me.VolLimitLabel2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BOCbidname = New System.Windows.Forms.TextBox()
        Me.BOCbatyp = New System.Windows.Forms.ComboBox()
        Me.BOCcellnum = New System.Windows.Forms.NumericUpDown()
        Me.BOCcapa = New System.Windows.Forms.NumericUpDown()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.extBIDcapa = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GBchargersdataset = New System.Windows.Forms.GroupBox()
        Me.BIDcapa = New System.Windows.Forms.TextBox()
        Me.BIDbatyp = New System.Windows.Forms.TextBox()
        Me.BIDcellnum = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BIDtimestamp = New System.Windows.Forms.TextBox()
        Me.BIDcycles = New System.Windows.Forms.TextBox()
        Me.BIDdischargecurrent = New System.Windows.Forms.TextBox()
        Me.BIDmaxdischarged = New System.Windows.Forms.TextBox()
        Me.BIDdischarged = New System.Windows.Forms.TextBox()
        Me.BIDchargecurrent = New System.Windows.Forms.TextBox()
        Me.BIDmaxcharged = New System.Windows.Forms.TextBox()
        Me.BIDcharged = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BIDfound = New System.Windows.Forms.Button()
        Me.BOCformatted = New System.Windows.Forms.Button()
        Me.GBstatus = New System.Windows.Forms.GroupBox()
        Me.Bexit = New System.Windows.Forms.Button()
        Me.GBsetup = New System.Windows.Forms.GroupBox()
        Me.CVSconfig = New System.Windows.Forms.Button()
        Me.Bautocharge = New System.Windows.Forms.Button()
        Me.Bignorecharger = New System.Windows.Forms.Button()
        Me.BuseforCVS = New System.Windows.Forms.Button()
        Me.GBaction = New System.Windows.Forms.GroupBox()
        Me.Bformat = New System.Windows.Forms.Button()
        Me.Bhelp = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CapwarneffT = New System.Windows.Forms.TextBox()
        Me.CapwarneffL = New System.Windows.Forms.Label()
        Me.noS32popupNOusb = New System.Windows.Forms.ListBox()
        Me.noS32popupNObid = New System.Windows.Forms.ListBox()
        Me.GBbocsdataset.SuspendLayout()
        Me.GBcellvolt.SuspendLayout()
        CType(Me.CellVolt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CellVolt01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.BOCcapwarn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VolLimit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VolLimit0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOCcellnum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BOCcapa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBchargersdataset.SuspendLayout()
        Me.GBstatus.SuspendLayout()
        Me.GBsetup.SuspendLayout()
        Me.GBaction.SuspendLayout()
        Me.SuspendLayout()
        '
        'BwriteBID
        '
        Me.BwriteBID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BwriteBID.ForeColor = System.Drawing.Color.Red
        Me.BwriteBID.Location = New System.Drawing.Point(15, 325)
        Me.BwriteBID.Name = "BwriteBID"
        Me.BwriteBID.Size = New System.Drawing.Size(240, 25)
        Me.BwriteBID.TabIndex = 434
        Me.BwriteBID.Text = "Write BID"
        Me.BwriteBID.UseVisualStyleBackColor = True
        '
        'GBbocsdataset
        '
        Me.GBbocsdataset.Controls.Add(Me.BOCdischarged)
        Me.GBbocsdataset.Controls.Add(Me.BOCcycles)
        Me.GBbocsdataset.Controls.Add(Me.GBcellvolt)
        Me.GBbocsdataset.Controls.Add(Me.BOCtimestamp)
        Me.GBbocsdataset.Controls.Add(Me.GroupBox1)
        Me.GBbocsdataset.Controls.Add(Me.BOCbidname)
        Me.GBbocsdataset.Controls.Add(Me.BOCbatyp)
        Me.GBbocsdataset.Controls.Add(Me.BOCcellnum)
        Me.GBbocsdataset.Controls.Add(Me.BOCcapa)
        Me.GBbocsdataset.Controls.Add(Me.Label90)
        Me.GBbocsdataset.Controls.Add(Me.Label5)
        Me.GBbocsdataset.Controls.Add(Me.Label2)
        Me.GBbocsdataset.Controls.Add(Me.Label1)
        Me.GBbocsdataset.Controls.Add(Me.extBIDcapa)
        Me.GBbocsdataset.Controls.Add(Me.Label12)
        Me.GBbocsdataset.Controls.Add(Me.Label9)
        Me.GBbocsdataset.Controls.Add(Me.Label11)
        Me.GBbocsdataset.Location = New System.Drawing.Point(14, 46)
        Me.GBbocsdataset.Name = "GBbocsdataset"
        Me.GBbocsdataset.Size = New System.Drawing.Size(241, 268)
        Me.GBbocsdataset.TabIndex = 433
        Me.GBbocsdataset.TabStop = False
        Me.GBbocsdataset.Text = "S32's DATA SET"
        '
        'BOCdischarged
        '
        Me.BOCdischarged.Location = New System.Drawing.Point(139, 187)
        Me.BOCdischarged.Name = "BOCdischarged"
        Me.BOCdischarged.Size = New System.Drawing.Size(90, 20)
        Me.BOCdischarged.TabIndex = 489
        '
        'BOCcycles
        '
        Me.BOCcycles.Location = New System.Drawing.Point(11, 233)
        Me.BOCcycles.Name = "BOCcycles"
        Me.BOCcycles.Size = New System.Drawing.Size(65, 20)
        Me.BOCcycles.TabIndex = 487
        '
        'GBcellvolt
        '
        Me.GBcellvolt.Controls.Add(Me.CellVolt1)
        Me.GBcellvolt.Controls.Add(Me.CellVolt01)
        Me.GBcellvolt.Controls.Add(Me.Label22)
        Me.GBcellvolt.Controls.Add(Me.Label21)
        Me.GBcellvolt.Location = New System.Drawing.Point(11, 181)
        Me.GBcellvolt.Name = "GBcellvolt"
        Me.GBcellvolt.Size = New System.Drawing.Size(120, 42)
        Me.GBcellvolt.TabIndex = 486
        Me.GBcellvolt.TabStop = False
        Me.GBcellvolt.Text = "with CVS16"
        '
        'CellVolt1
        '
        Me.CellVolt1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CellVolt1.Location = New System.Drawing.Point(9, 16)
        Me.CellVolt1.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.CellVolt1.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.CellVolt1.Name = "CellVolt1"
        Me.CellVolt1.ReadOnly = True
        Me.CellVolt1.Size = New System.Drawing.Size(30, 20)
        Me.CellVolt1.TabIndex = 481
        Me.CellVolt1.Tag = "z"
        Me.CellVolt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CellVolt1.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'CellVolt01
        '
        Me.CellVolt01.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CellVolt01.Location = New System.Drawing.Point(45, 16)
        Me.CellVolt01.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.CellVolt01.Name = "CellVolt01"
        Me.CellVolt01.ReadOnly = True
        Me.CellVolt01.Size = New System.Drawing.Size(35, 20)
        Me.CellVolt01.TabIndex = 482
        Me.CellVolt01.Tag = "z"
        Me.CellVolt01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.CellVolt01.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(33, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(20, 29)
        Me.Label22.TabIndex = 483
        Me.Label22.Text = "."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(80, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 24)
        Me.Label21.TabIndex = 480
        Me.Label21.Tag = "z"
        Me.Label21.Text = "Cell" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Voltage"
        '
        'BOCtimestamp
        '
        Me.BOCtimestamp.Location = New System.Drawing.Point(112, 233)
        Me.BOCtimestamp.Name = "BOCtimestamp"
        Me.BOCtimestamp.Size = New System.Drawing.Size(117, 20)
        Me.BOCtimestamp.TabIndex = 474
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BautoLimit)
        Me.GroupBox1.Controls.Add(Me.BmanLimit)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.BOCcapwarn)
        Me.GroupBox1.Controls.Add(Me.VolLimitLabel)
        Me.GroupBox1.Controls.Add(Me.VolLimit1)
        Me.GroupBox1.Controls.Add(Me.VolLimit0)
        Me.GroupBox1.Controls.Add(Me.VolLimitLabel2)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(218, 85)
        Me.GroupBox1.TabIndex = 473
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "manually set thresholds"
        '
        'BautoLimit
        '
        Me.BautoLimit.Location = New System.Drawing.Point(110, 53)
        Me.BautoLimit.Name = "BautoLimit"
        Me.BautoLimit.Size = New System.Drawing.Size(87, 24)
        Me.BautoLimit.TabIndex = 485
        Me.BautoLimit.Text = "auto"
        Me.BautoLimit.UseVisualStyleBackColor = True
        '
        'BmanLimit
        '
        Me.BmanLimit.Location = New System.Drawing.Point(17, 53)
        Me.BmanLimit.Name = "BmanLimit"
        Me.BmanLimit.Size = New System.Drawing.Size(87, 24)
        Me.BmanLimit.TabIndex = 477
        Me.BmanLimit.Text = "use"
        Me.BmanLimit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(153, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 12)
        Me.Label3.TabIndex = 478
        Me.Label3.Tag = "z"
        Me.Label3.Text = "CapWarn"
        '
        'BOCcapwarn
        '
        Me.BOCcapwarn.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BOCcapwarn.Location = New System.Drawing.Point(153, 28)
        Me.BOCcapwarn.Name = "BOCcapwarn"
        Me.BOCcapwarn.ReadOnly = True
        Me.BOCcapwarn.Size = New System.Drawing.Size(44, 20)
        Me.BOCcapwarn.TabIndex = 478
        Me.BOCcapwarn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VolLimitLabel
        '
        Me.VolLimitLabel.AutoSize = True
        Me.VolLimitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolLimitLabel.Location = New System.Drawing.Point(15, 16)
        Me.VolLimitLabel.Name = "VolLimitLabel"
        Me.VolLimitLabel.Size = New System.Drawing.Size(78, 12)
        Me.VolLimitLabel.TabIndex = 401
        Me.VolLimitLabel.Text = "--- UbatMin (V) ---"
        '
        'VolLimit1
        '
        Me.VolLimit1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.VolLimit1.ForeColor = System.Drawing.Color.Black
        Me.VolLimit1.Location = New System.Drawing.Point(63, 28)
        Me.VolLimit1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.VolLimit1.Name = "VolLimit1"
        Me.VolLimit1.ReadOnly = True
        Me.VolLimit1.Size = New System.Drawing.Size(28, 20)
        Me.VolLimit1.TabIndex = 399
        '
        'VolLimit0
        '
        Me.VolLimit0.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.VolLimit0.Location = New System.Drawing.Point(17, 28)
        Me.VolLimit0.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.VolLimit0.Name = "VolLimit0"
        Me.VolLimit0.ReadOnly = True
        Me.VolLimit0.Size = New System.Drawing.Size(40, 20)
        Me.VolLimit0.TabIndex = 398
        Me.VolLimit0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VolLimitLabel2
        '
        Me.VolLimitLabel2.AutoSize = True
        Me.VolLimitLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VolLimitLabel2.ForeColor = System.Drawing.Color.Black
        Me.VolLimitLabel2.Location = New System.Drawing.Point(51, 22)
        Me.VolLimitLabel2.Name = "VolLimitLabel2"
        Me.VolLimitLabel2.Size = New System.Drawing.Size(20, 29)
        Me.VolLimitLabel2.TabIndex = 400
        Me.VolLimitLabel2.Text = "."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(196, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 12)
        Me.Label10.TabIndex = 479
        Me.Label10.Tag = "z"
        Me.Label10.Text = "%"
        '
        'BOCbidname
        '
        Me.BOCbidname.BackColor = System.Drawing.SystemColors.Info
        Me.BOCbidname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOCbidname.Location = New System.Drawing.Point(11, 58)
        Me.BOCbidname.MaxLength = 16
        Me.BOCbidname.Name = "BOCbidname"
        Me.BOCbidname.Size = New System.Drawing.Size(168, 22)
        Me.BOCbidname.TabIndex = 471
        '
        'BOCbatyp
        '
        Me.BOCbatyp.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BOCbatyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BOCbatyp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BOCbatyp.FormattingEnabled = True
        Me.BOCbatyp.Items.AddRange(New Object() {"LiPo 4.2V", "LiPo 4.3V", "LiPo 4.35V", "LiFePo 3.2V", "LiFePo 3.3V", "NiMH 1.2V"})
        Me.BOCbatyp.Location = New System.Drawing.Point(67, 19)
        Me.BOCbatyp.MaxDropDownItems = 23
        Me.BOCbatyp.Name = "BOCbatyp"
        Me.BOCbatyp.Size = New System.Drawing.Size(90, 21)
        Me.BOCbatyp.TabIndex = 435
        '
        'BOCcellnum
        '
        Me.BOCcellnum.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BOCcellnum.Location = New System.Drawing.Point(11, 19)
        Me.BOCcellnum.Maximum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.BOCcellnum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.BOCcellnum.Name = "BOCcellnum"
        Me.BOCcellnum.ReadOnly = True
        Me.BOCcellnum.Size = New System.Drawing.Size(36, 20)
        Me.BOCcellnum.TabIndex = 465
        Me.BOCcellnum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BOCcellnum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BOCcapa
        '
        Me.BOCcapa.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.BOCcapa.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.BOCcapa.Location = New System.Drawing.Point(177, 19)
        Me.BOCcapa.Maximum = New Decimal(New Integer() {25500, 0, 0, 0})
        Me.BOCcapa.Name = "BOCcapa"
        Me.BOCcapa.ReadOnly = True
        Me.BOCcapa.Size = New System.Drawing.Size(50, 20)
        Me.BOCcapa.TabIndex = 448
        Me.BOCcapa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.BOCcapa.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(188, 7)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(25, 12)
        Me.Label90.TabIndex = 452
        Me.Label90.Text = "mAh"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(181, 69)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 12)
        Me.Label5.TabIndex = 472
        Me.Label5.Text = "BID name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(95, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 12)
        Me.Label2.TabIndex = 469
        Me.Label2.Text = "cell type"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 12)
        Me.Label1.TabIndex = 467
        Me.Label1.Text = "cell #"
        '
        'extBIDcapa
        '
        Me.extBIDcapa.AutoSize = True
        Me.extBIDcapa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.extBIDcapa.Location = New System.Drawing.Point(182, 39)
        Me.extBIDcapa.Name = "extBIDcapa"
        Me.extBIDcapa.Size = New System.Drawing.Size(40, 12)
        Me.extBIDcapa.TabIndex = 464
        Me.extBIDcapa.Text = "capacity"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(110, 252)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 12)
        Me.Label12.TabIndex = 475
        Me.Label12.Text = "time stamp:  last discharged"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 252)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 12)
        Me.Label9.TabIndex = 488
        Me.Label9.Text = "cycles / Zyklen"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(139, 207)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 12)
        Me.Label11.TabIndex = 490
        Me.Label11.Text = "discharged / entladen"
        '
        'GBchargersdataset
        '
        Me.GBchargersdataset.Controls.Add(Me.BIDcapa)
        Me.GBchargersdataset.Controls.Add(Me.BIDbatyp)
        Me.GBchargersdataset.Controls.Add(Me.BIDcellnum)
        Me.GBchargersdataset.Controls.Add(Me.Label17)
        Me.GBchargersdataset.Controls.Add(Me.Label18)
        Me.GBchargersdataset.Controls.Add(Me.Label19)
        Me.GBchargersdataset.Controls.Add(Me.Label15)
        Me.GBchargersdataset.Controls.Add(Me.Label16)
        Me.GBchargersdataset.Controls.Add(Me.Label14)
        Me.GBchargersdataset.Controls.Add(Me.Label13)
        Me.GBchargersdataset.Controls.Add(Me.BIDtimestamp)
        Me.GBchargersdataset.Controls.Add(Me.BIDcycles)
        Me.GBchargersdataset.Controls.Add(Me.BIDdischargecurrent)
        Me.GBchargersdataset.Controls.Add(Me.BIDmaxdischarged)
        Me.GBchargersdataset.Controls.Add(Me.BIDdischarged)
        Me.GBchargersdataset.Controls.Add(Me.BIDchargecurrent)
        Me.GBchargersdataset.Controls.Add(Me.BIDmaxcharged)
        Me.GBchargersdataset.Controls.Add(Me.BIDcharged)
        Me.GBchargersdataset.Controls.Add(Me.Label6)
        Me.GBchargersdataset.Controls.Add(Me.Label7)
        Me.GBchargersdataset.Controls.Add(Me.Label8)
        Me.GBchargersdataset.Controls.Add(Me.Label20)
        Me.GBchargersdataset.Location = New System.Drawing.Point(384, 46)
        Me.GBchargersdataset.Name = "GBchargersdataset"
        Me.GBchargersdataset.Size = New System.Drawing.Size(241, 268)
        Me.GBchargersdataset.TabIndex = 473
        Me.GBchargersdataset.TabStop = False
        Me.GBchargersdataset.Text = "CHARGER's DATA SET"
        '
        'BIDcapa
        '
        Me.BIDcapa.BackColor = System.Drawing.SystemColors.Window
        Me.BIDcapa.Location = New System.Drawing.Point(182, 20)
        Me.BIDcapa.Name = "BIDcapa"
        Me.BIDcapa.Size = New System.Drawing.Size(44, 20)
        Me.BIDcapa.TabIndex = 491
        '
        'BIDbatyp
        '
        Me.BIDbatyp.Location = New System.Drawing.Point(78, 20)
        Me.BIDbatyp.Name = "BIDbatyp"
        Me.BIDbatyp.Size = New System.Drawing.Size(72, 20)
        Me.BIDbatyp.TabIndex = 490
        '
        'BIDcellnum
        '
        Me.BIDcellnum.Location = New System.Drawing.Point(11, 20)
        Me.BIDcellnum.Name = "BIDcellnum"
        Me.BIDcellnum.Size = New System.Drawing.Size(36, 20)
        Me.BIDcellnum.TabIndex = 489
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(12, 226)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 12)
        Me.Label17.TabIndex = 488
        Me.Label17.Text = "BID  init date / Init Datum"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 206)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 12)
        Me.Label18.TabIndex = 487
        Me.Label18.Text = "charge cycles / Ladezyklen"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(138, 12)
        Me.Label19.TabIndex = 486
        Me.Label19.Text = "discharge current / Entladestrom"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 142)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(92, 12)
        Me.Label15.TabIndex = 484
        Me.Label15.Text = "discharged / entladen"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(115, 12)
        Me.Label16.TabIndex = 483
        Me.Label16.Text = "charge current / Ladestrom"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 100)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(117, 12)
        Me.Label14.TabIndex = 482
        Me.Label14.Text = "max charged / max geladen"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 12)
        Me.Label13.TabIndex = 481
        Me.Label13.Text = "charged / geladen"
        '
        'BIDtimestamp
        '
        Me.BIDtimestamp.Location = New System.Drawing.Point(151, 222)
        Me.BIDtimestamp.Name = "BIDtimestamp"
        Me.BIDtimestamp.Size = New System.Drawing.Size(78, 20)
        Me.BIDtimestamp.TabIndex = 480
        '
        'BIDcycles
        '
        Me.BIDcycles.Location = New System.Drawing.Point(151, 201)
        Me.BIDcycles.Name = "BIDcycles"
        Me.BIDcycles.Size = New System.Drawing.Size(78, 20)
        Me.BIDcycles.TabIndex = 479
        '
        'BIDdischargecurrent
        '
        Me.BIDdischargecurrent.Location = New System.Drawing.Point(151, 180)
        Me.BIDdischargecurrent.Name = "BIDdischargecurrent"
        Me.BIDdischargecurrent.Size = New System.Drawing.Size(78, 20)
        Me.BIDdischargecurrent.TabIndex = 478
        '
        'BIDmaxdischarged
        '
        Me.BIDmaxdischarged.Location = New System.Drawing.Point(151, 159)
        Me.BIDmaxdischarged.Name = "BIDmaxdischarged"
        Me.BIDmaxdischarged.Size = New System.Drawing.Size(78, 20)
        Me.BIDmaxdischarged.TabIndex = 477
        '
        'BIDdischarged
        '
        Me.BIDdischarged.Location = New System.Drawing.Point(151, 138)
        Me.BIDdischarged.Name = "BIDdischarged"
        Me.BIDdischarged.Size = New System.Drawing.Size(78, 20)
        Me.BIDdischarged.TabIndex = 476
        '
        'BIDchargecurrent
        '
        Me.BIDchargecurrent.Location = New System.Drawing.Point(151, 117)
        Me.BIDchargecurrent.Name = "BIDchargecurrent"
        Me.BIDchargecurrent.Size = New System.Drawing.Size(78, 20)
        Me.BIDchargecurrent.TabIndex = 475
        '
        'BIDmaxcharged
        '
        Me.BIDmaxcharged.Location = New System.Drawing.Point(151, 96)
        Me.BIDmaxcharged.Name = "BIDmaxcharged"
        Me.BIDmaxcharged.Size = New System.Drawing.Size(78, 20)
        Me.BIDmaxcharged.TabIndex = 474
        '
        'BIDcharged
        '
        Me.BIDcharged.Location = New System.Drawing.Point(151, 75)
        Me.BIDcharged.Name = "BIDcharged"
        Me.BIDcharged.Size = New System.Drawing.Size(78, 20)
        Me.BIDcharged.TabIndex = 473
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(94, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 12)
        Me.Label6.TabIndex = 469
        Me.Label6.Text = "cell type"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 12)
        Me.Label7.TabIndex = 467
        Me.Label7.Text = "cell #"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(186, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 12)
        Me.Label8.TabIndex = 464
        Me.Label8.Text = "capacity"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(12, 163)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(132, 12)
        Me.Label20.TabIndex = 485
        Me.Label20.Text = "max discharged / max entladen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(154, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(317, 16)
        Me.Label4.TabIndex = 474
        Me.Label4.Text = "BATTERY TAG ""BID""  -  battery's personality"
        '
        'BIDfound
        '
        Me.BIDfound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIDfound.Location = New System.Drawing.Point(3, 18)
        Me.BIDfound.Name = "BIDfound"
        Me.BIDfound.Size = New System.Drawing.Size(111, 23)
        Me.BIDfound.TabIndex = 475
        Me.BIDfound.Text = "BID found"
        Me.BIDfound.UseVisualStyleBackColor = True
        '
        'BOCformatted
        '
        Me.BOCformatted.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOCformatted.Location = New System.Drawing.Point(3, 48)
        Me.BOCformatted.Name = "BOCformatted"
        Me.BOCformatted.Size = New System.Drawing.Size(111, 23)
        Me.BOCformatted.TabIndex = 476
        Me.BOCformatted.Text = "S32-formatted"
        Me.BOCformatted.UseVisualStyleBackColor = True
        '
        'GBstatus
        '
        Me.GBstatus.Controls.Add(Me.BIDfound)
        Me.GBstatus.Controls.Add(Me.BOCformatted)
        Me.GBstatus.Location = New System.Drawing.Point(261, 46)
        Me.GBstatus.Name = "GBstatus"
        Me.GBstatus.Size = New System.Drawing.Size(117, 77)
        Me.GBstatus.TabIndex = 477
        Me.GBstatus.TabStop = False
        Me.GBstatus.Text = "STATUS"
        '
        'Bexit
        '
        Me.Bexit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bexit.Location = New System.Drawing.Point(383, 325)
        Me.Bexit.Name = "Bexit"
        Me.Bexit.Size = New System.Drawing.Size(117, 25)
        Me.Bexit.TabIndex = 478
        Me.Bexit.Text = "Exit"
        Me.Bexit.UseVisualStyleBackColor = True
        '
        'GBsetup
        '
        Me.GBsetup.Controls.Add(Me.CVSconfig)
        Me.GBsetup.Controls.Add(Me.Bautocharge)
        Me.GBsetup.Controls.Add(Me.Bignorecharger)
        Me.GBsetup.Controls.Add(Me.BuseforCVS)
        Me.GBsetup.Location = New System.Drawing.Point(261, 130)
        Me.GBsetup.Name = "GBsetup"
        Me.GBsetup.Size = New System.Drawing.Size(117, 105)
        Me.GBsetup.TabIndex = 478
        Me.GBsetup.TabStop = False
        Me.GBsetup.Text = "SETUP"
        '
        'CVSconfig
        '
        Me.CVSconfig.BackColor = System.Drawing.SystemColors.Info
        Me.CVSconfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CVSconfig.ForeColor = System.Drawing.Color.Black
        Me.CVSconfig.Location = New System.Drawing.Point(75, 0)
        Me.CVSconfig.Name = "CVSconfig"
        Me.CVSconfig.Size = New System.Drawing.Size(39, 17)
        Me.CVSconfig.TabIndex = 495
        Me.CVSconfig.Text = "CVS16"
        Me.CVSconfig.UseVisualStyleBackColor = False
        '
        'Bautocharge
        '
        Me.Bautocharge.Location = New System.Drawing.Point(3, 76)
        Me.Bautocharge.Name = "Bautocharge"
        Me.Bautocharge.Size = New System.Drawing.Size(111, 23)
        Me.Bautocharge.TabIndex = 478
        Me.Bautocharge.Text = "auto-charge"
        Me.Bautocharge.UseVisualStyleBackColor = True
        '
        'Bignorecharger
        '
        Me.Bignorecharger.Location = New System.Drawing.Point(3, 46)
        Me.Bignorecharger.Name = "Bignorecharger"
        Me.Bignorecharger.Size = New System.Drawing.Size(111, 23)
        Me.Bignorecharger.TabIndex = 477
        Me.Bignorecharger.Text = "ignore charger"
        Me.Bignorecharger.UseVisualStyleBackColor = True
        '
        'BuseforCVS
        '
        Me.BuseforCVS.Location = New System.Drawing.Point(3, 16)
        Me.BuseforCVS.Name = "BuseforCVS"
        Me.BuseforCVS.Size = New System.Drawing.Size(111, 23)
        Me.BuseforCVS.TabIndex = 476
        Me.BuseforCVS.Text = "use for CVS params"
        Me.BuseforCVS.UseVisualStyleBackColor = True
        '
        'GBaction
        '
        Me.GBaction.Controls.Add(Me.Bformat)
        Me.GBaction.Location = New System.Drawing.Point(261, 243)
        Me.GBaction.Name = "GBaction"
        Me.GBaction.Size = New System.Drawing.Size(117, 47)
        Me.GBaction.TabIndex = 479
        Me.GBaction.TabStop = False
        Me.GBaction.Text = "ACTION"
        '
        'Bformat
        '
        Me.Bformat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Bformat.Location = New System.Drawing.Point(3, 18)
        Me.Bformat.Name = "Bformat"
        Me.Bformat.Size = New System.Drawing.Size(111, 23)
        Me.Bformat.TabIndex = 475
        Me.Bformat.Text = "format/re-use"
        Me.Bformat.UseVisualStyleBackColor = True
        '
        'Bhelp
        '
        Me.Bhelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bhelp.Location = New System.Drawing.Point(535, 325)
        Me.Bhelp.Name = "Bhelp"
        Me.Bhelp.Size = New System.Drawing.Size(90, 25)
        Me.Bhelp.TabIndex = 480
        Me.Bhelp.Text = "Help"
        Me.Bhelp.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'CapwarneffT
        '
        Me.CapwarneffT.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapwarneffT.Location = New System.Drawing.Point(340, 296)
        Me.CapwarneffT.Name = "CapwarneffT"
        Me.CapwarneffT.Size = New System.Drawing.Size(38, 18)
        Me.CapwarneffT.TabIndex = 492
        '
        'CapwarneffL
        '
        Me.CapwarneffL.AutoSize = True
        Me.CapwarneffL.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapwarneffL.Location = New System.Drawing.Point(259, 301)
        Me.CapwarneffL.Name = "CapwarneffL"
        Me.CapwarneffL.Size = New System.Drawing.Size(68, 9)
        Me.CapwarneffL.TabIndex = 491
        Me.CapwarneffL.Text = "eff. mAh threshold:"
        '
        'noS32popupNOusb
        '
        Me.noS32popupNOusb.Font = New System.Drawing.Font("Microsoft Sans Serif", 51.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noS32popupNOusb.ForeColor = System.Drawing.Color.Silver
        Me.noS32popupNOusb.FormattingEnabled = True
        Me.noS32popupNOusb.ItemHeight = 79
        Me.noS32popupNOusb.Items.AddRange(New Object() {"", " S32 disconnected!", "             bye"})
        Me.noS32popupNOusb.Location = New System.Drawing.Point(0, 40)
        Me.noS32popupNOusb.Name = "noS32popupNOusb"
        Me.noS32popupNOusb.Size = New System.Drawing.Size(642, 320)
        Me.noS32popupNOusb.TabIndex = 493
        '
        'noS32popupNObid
        '
        Me.noS32popupNObid.Font = New System.Drawing.Font("Microsoft Sans Serif", 51.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noS32popupNObid.ForeColor = System.Drawing.Color.Silver
        Me.noS32popupNObid.FormattingEnabled = True
        Me.noS32popupNObid.ItemHeight = 79
        Me.noS32popupNObid.Items.AddRange(New Object() {"", "   No BID in setup!", "             bye"})
        Me.noS32popupNObid.Location = New System.Drawing.Point(-1, 40)
        Me.noS32popupNObid.Name = "noS32popupNObid"
        Me.noS32popupNObid.Size = New System.Drawing.Size(642, 320)
        Me.noS32popupNObid.TabIndex = 494
        '
        'BID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 360)
        Me.ControlBox = False
        Me.Controls.Add(Me.CapwarneffT)
        Me.Controls.Add(Me.Bhelp)
        Me.Controls.Add(Me.GBaction)
        Me.Controls.Add(Me.GBsetup)
        Me.Controls.Add(Me.Bexit)
        Me.Controls.Add(Me.GBstatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GBchargersdataset)
        Me.Controls.Add(Me.BwriteBID)
        Me.Controls.Add(Me.GBbocsdataset)
        Me.Controls.Add(Me.CapwarneffL)
        Me.Controls.Add(Me.noS32popupNObid)
        Me.Controls.Add(Me.noS32popupNOusb)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BID"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BID"
        Me.GBbocsdataset.ResumeLayout(False)
        Me.GBbocsdataset.PerformLayout()
        Me.GBcellvolt.ResumeLayout(False)
        Me.GBcellvolt.PerformLayout()
        CType(Me.CellVolt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CellVolt01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.BOCcapwarn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VolLimit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VolLimit0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOCcellnum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BOCcapa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBchargersdataset.ResumeLayout(False)
        Me.GBchargersdataset.PerformLayout()
        Me.GBstatus.ResumeLayout(False)
        Me.GBsetup.ResumeLayout(False)
        Me.GBaction.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BwriteBID As System.Windows.Forms.Button
    Friend WithEvents GBbocsdataset As System.Windows.Forms.GroupBox
    Friend WithEvents BOCcellnum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BOCcapa As System.Windows.Forms.NumericUpDown
    Friend WithEvents extBIDcapa As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BOCbatyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BOCbidname As System.Windows.Forms.TextBox
    Friend WithEvents GBchargersdataset As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BIDfound As System.Windows.Forms.Button
    Friend WithEvents BOCformatted As System.Windows.Forms.Button
    Friend WithEvents GBstatus As System.Windows.Forms.GroupBox
    Friend WithEvents BIDchargecurrent As System.Windows.Forms.TextBox
    Friend WithEvents BIDmaxcharged As System.Windows.Forms.TextBox
    Friend WithEvents BIDcharged As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VolLimitLabel As System.Windows.Forms.Label
    Friend WithEvents VolLimit1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents VolLimit0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents VolLimitLabel2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BOCcapwarn As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BmanLimit As System.Windows.Forms.Button
    Friend WithEvents BIDtimestamp As System.Windows.Forms.TextBox
    Friend WithEvents BIDcycles As System.Windows.Forms.TextBox
    Friend WithEvents BIDdischargecurrent As System.Windows.Forms.TextBox
    Friend WithEvents BIDmaxdischarged As System.Windows.Forms.TextBox
    Friend WithEvents BIDdischarged As System.Windows.Forms.TextBox
    Friend WithEvents Bexit As System.Windows.Forms.Button
    Friend WithEvents GBcellvolt As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CellVolt1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CellVolt01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents BOCtimestamp As System.Windows.Forms.TextBox
    Friend WithEvents BautoLimit As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BIDcapa As System.Windows.Forms.TextBox
    Friend WithEvents BIDbatyp As System.Windows.Forms.TextBox
    Friend WithEvents BIDcellnum As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GBsetup As System.Windows.Forms.GroupBox
    Friend WithEvents BuseforCVS As System.Windows.Forms.Button
    Friend WithEvents BOCcycles As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Bautocharge As System.Windows.Forms.Button
    Friend WithEvents Bignorecharger As System.Windows.Forms.Button
    Friend WithEvents GBaction As System.Windows.Forms.GroupBox
    Friend WithEvents Bformat As System.Windows.Forms.Button
    Friend WithEvents BOCdischarged As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Bhelp As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CapwarneffT As System.Windows.Forms.TextBox
    Friend WithEvents CapwarneffL As System.Windows.Forms.Label
    Friend WithEvents noS32popupNOusb As System.Windows.Forms.ListBox
    Friend WithEvents noS32popupNObid As System.Windows.Forms.ListBox
    Friend WithEvents CVSconfig As System.Windows.Forms.Button
End Class
