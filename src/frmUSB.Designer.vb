Partial Class frmUSB
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GBusb = New System.Windows.Forms.GroupBox()
        Me.musicfox = New System.Windows.Forms.PictureBox()
        Me.USBstat = New System.Windows.Forms.Button()
        Me.GBfirmware = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.availableFW = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.flashedFW = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Flash = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GBusbConfig = New System.Windows.Forms.GroupBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.ReadButton = New System.Windows.Forms.Button()
        Me.rfile = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GBalarms = New System.Windows.Forms.GroupBox()
        Me.GBv2alarm = New System.Windows.Forms.GroupBox()
        Me.V02select = New System.Windows.Forms.NumericUpDown()
        Me.V2lt = New System.Windows.Forms.CheckBox()
        Me.V2gt = New System.Windows.Forms.CheckBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.V2select = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GBv1alarm = New System.Windows.Forms.GroupBox()
        Me.V01select = New System.Windows.Forms.NumericUpDown()
        Me.V1select = New System.Windows.Forms.NumericUpDown()
        Me.V1lt = New System.Windows.Forms.CheckBox()
        Me.V1gt = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.mAhPreWarnButton = New System.Windows.Forms.Button()
        Me.GBubecdipalarm = New System.Windows.Forms.GroupBox()
        Me.UBECdipCB = New System.Windows.Forms.CheckBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.GBimotalarm = New System.Windows.Forms.GroupBox()
        Me.ImotMaxVal = New System.Windows.Forms.NumericUpDown()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.GBhvbecalarm = New System.Windows.Forms.GroupBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.HVBECtemp = New System.Windows.Forms.NumericUpDown()
        Me.GBt1alarm = New System.Windows.Forms.GroupBox()
        Me.T1lt = New System.Windows.Forms.CheckBox()
        Me.T1gt = New System.Windows.Forms.CheckBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.T1select = New System.Windows.Forms.NumericUpDown()
        Me.Lhightemp = New System.Windows.Forms.Label()
        Me.GBt2t3alarms = New System.Windows.Forms.GroupBox()
        Me.T3lt = New System.Windows.Forms.CheckBox()
        Me.T3gt = New System.Windows.Forms.CheckBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.T3select = New System.Windows.Forms.NumericUpDown()
        Me.T2lt = New System.Windows.Forms.CheckBox()
        Me.T2gt = New System.Windows.Forms.CheckBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.T2select = New System.Windows.Forms.NumericUpDown()
        Me.GBspeedalarms = New System.Windows.Forms.GroupBox()
        Me.MaxSpeedSelect = New System.Windows.Forms.NumericUpDown()
        Me.MinSpeedSelect = New System.Windows.Forms.NumericUpDown()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.GBcvsalarm = New System.Windows.Forms.GroupBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.CellVolt1 = New System.Windows.Forms.NumericUpDown()
        Me.CellVolt01 = New System.Windows.Forms.NumericUpDown()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.ClearAlarms = New System.Windows.Forms.Button()
        Me.tempPAlabel = New System.Windows.Forms.Label()
        Me.CapLimitLabel = New System.Windows.Forms.Label()
        Me.VolLimitLabel = New System.Windows.Forms.Label()
        Me.tempPAlimit = New System.Windows.Forms.NumericUpDown()
        Me.VolLimit1 = New System.Windows.Forms.NumericUpDown()
        Me.VolLimit0 = New System.Windows.Forms.NumericUpDown()
        Me.CapaLimit = New System.Windows.Forms.NumericUpDown()
        Me.VolLimitLabel2 = New System.Windows.Forms.Label()
        Me.CapLimitUnit = New System.Windows.Forms.Label()
        Me.tempPAlabel2 = New System.Windows.Forms.Label()
        Me.GroupESC = New System.Windows.Forms.GroupBox()
        Me.ESCinfo = New System.Windows.Forms.Button()
        Me.ESClabel = New System.Windows.Forms.Label()
        Me.ESC = New System.Windows.Forms.ComboBox()
        Me.C200button = New System.Windows.Forms.Button()
        Me.GBESCselect = New System.Windows.Forms.GroupBox()
        Me.AC3CurrentSensor = New System.Windows.Forms.Button()
        Me.bCC100Hz = New System.Windows.Forms.Button()
        Me.NAZAlabel = New System.Windows.Forms.Label()
        Me.ButtonKWA46 = New System.Windows.Forms.Button()
        Me.HWv460 = New System.Windows.Forms.Button()
        Me.GBimotshunt = New System.Windows.Forms.GroupBox()
        Me.ImotCal = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.GBrpm = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Poles = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Pinion = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Maingear = New System.Windows.Forms.NumericUpDown()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.HZR01 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.HZR001 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.R1 = New System.Windows.Forms.NumericUpDown()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.PoleDis = New System.Windows.Forms.RichTextBox()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.R01 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.R001 = New System.Windows.Forms.NumericUpDown()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.RatioByGear = New System.Windows.Forms.Button()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.RatioNumerical = New System.Windows.Forms.Button()
        Me.Mopto = New System.Windows.Forms.Button()
        Me.BaudrateCorr = New System.Windows.Forms.NumericUpDown()
        Me.BRClabel = New System.Windows.Forms.Label()
        Me.BRCcover = New System.Windows.Forms.Button()
        Me.BRCexpert = New System.Windows.Forms.Button()
        Me.NAZAsetup = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.nazaClearAlarms = New System.Windows.Forms.Button()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.nazaTimerMM = New System.Windows.Forms.NumericUpDown()
        Me.nazaTimerHH = New System.Windows.Forms.NumericUpDown()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.nazaLalt = New System.Windows.Forms.NumericUpDown()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.nazaLdistance = New System.Windows.Forms.NumericUpDown()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.nazaLubec01 = New System.Windows.Forms.NumericUpDown()
        Me.nazaLubec = New System.Windows.Forms.NumericUpDown()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.DSTlabel = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.DSTbutton = New System.Windows.Forms.Button()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.MagDdegrees = New System.Windows.Forms.NumericUpDown()
        Me.TZbox = New System.Windows.Forms.ComboBox()
        Me.MagDminutes = New System.Windows.Forms.NumericUpDown()
        Me.TZlabel = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.GBnaza = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GBtelemetry = New System.Windows.Forms.GroupBox()
        Me.GBFUTsensors = New System.Windows.Forms.GroupBox()
        Me.T18MZbutton = New System.Windows.Forms.Button()
        Me.FUTsensorHelpButton = New System.Windows.Forms.Button()
        Me.LabelS4 = New System.Windows.Forms.Label()
        Me.SBUSmanAssign = New System.Windows.Forms.Button()
        Me.SBUSmanESC1 = New System.Windows.Forms.NumericUpDown()
        Me.S1ss = New System.Windows.Forms.RichTextBox()
        Me.FUT10button = New System.Windows.Forms.Button()
        Me.S2ss = New System.Windows.Forms.RichTextBox()
        Me.FUTs6Button = New System.Windows.Forms.Button()
        Me.S3ss = New System.Windows.Forms.RichTextBox()
        Me.FUTs5Button = New System.Windows.Forms.Button()
        Me.S4ss = New System.Windows.Forms.RichTextBox()
        Me.LabelS6 = New System.Windows.Forms.Label()
        Me.LabelS1 = New System.Windows.Forms.Label()
        Me.FUTs4Button = New System.Windows.Forms.Button()
        Me.S5ss = New System.Windows.Forms.RichTextBox()
        Me.S6ss = New System.Windows.Forms.RichTextBox()
        Me.LabelS2 = New System.Windows.Forms.Label()
        Me.FUTs3Button = New System.Windows.Forms.Button()
        Me.LabelS3 = New System.Windows.Forms.Label()
        Me.FUTs2Button = New System.Windows.Forms.Button()
        Me.FUTs1Button = New System.Windows.Forms.Button()
        Me.LabelS5 = New System.Windows.Forms.Label()
        Me.GBFUT10s = New System.Windows.Forms.GroupBox()
        Me.LabelS8 = New System.Windows.Forms.Label()
        Me.FUTs10Button = New System.Windows.Forms.Button()
        Me.FUTs9Button = New System.Windows.Forms.Button()
        Me.FUTs8Button = New System.Windows.Forms.Button()
        Me.LabelS9 = New System.Windows.Forms.Label()
        Me.FUTs7Button = New System.Windows.Forms.Button()
        Me.LabelS10 = New System.Windows.Forms.Label()
        Me.S7ss = New System.Windows.Forms.RichTextBox()
        Me.S8ss = New System.Windows.Forms.RichTextBox()
        Me.S10ss = New System.Windows.Forms.RichTextBox()
        Me.S9ss = New System.Windows.Forms.RichTextBox()
        Me.LabelS7 = New System.Windows.Forms.Label()
        Me.SRXLrrxButton = New System.Windows.Forms.Button()
        Me.SRXLrrxSysmode = New System.Windows.Forms.ComboBox()
        Me.JETIaltAddr = New System.Windows.Forms.NumericUpDown()
        Me.JETIaltAddrButton = New System.Windows.Forms.Button()
        Me.SPEKdisplayINFO = New System.Windows.Forms.Label()
        Me.OpenFormatINFO = New System.Windows.Forms.Label()
        Me.hottGPS = New System.Windows.Forms.Button()
        Me.hottVARIO = New System.Windows.Forms.Button()
        Me.hottEAM = New System.Windows.Forms.Button()
        Me.hottGAM = New System.Windows.Forms.Button()
        Me.hottESC = New System.Windows.Forms.Button()
        Me.JETIexTextBox = New System.Windows.Forms.RichTextBox()
        Me.MPXerpm = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.JETIEXconf = New System.Windows.Forms.ComboBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Telemetry = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.MPXt3 = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.MPXubat = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.MPXimot = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.MPXrpmu = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.MPXtpa = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.MPXcapa = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.MPXubec = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.MPXibec = New System.Windows.Forms.ComboBox()
        Me.MPXrpmM = New System.Windows.Forms.ComboBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.MPXt1 = New System.Windows.Forms.ComboBox()
        Me.MPXPWM = New System.Windows.Forms.ComboBox()
        Me.MPXt2 = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.MPXTHR = New System.Windows.Forms.ComboBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.MPXt4 = New System.Windows.Forms.ComboBox()
        Me.MPXt5 = New System.Windows.Forms.ComboBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.SPEKdisplayINFOsrxl = New System.Windows.Forms.Label()
        Me.SkyTdisplay = New System.Windows.Forms.Label()
        Me.GButilization = New System.Windows.Forms.GroupBox()
        Me.P22CUT = New System.Windows.Forms.PictureBox()
        Me.P21CUT = New System.Windows.Forms.PictureBox()
        Me.Bwildmix = New System.Windows.Forms.Button()
        Me.Text1optGND = New System.Windows.Forms.TextBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.RB8spek = New System.Windows.Forms.RadioButton()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.RB7databus = New System.Windows.Forms.RadioButton()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.RB6canbus = New System.Windows.Forms.RadioButton()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.RB5kosmik = New System.Windows.Forms.RadioButton()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.RB3comGND = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RB1optGND = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RB2jiveGND = New System.Windows.Forms.RadioButton()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.RB2jiveCentre = New System.Windows.Forms.RadioButton()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.RB3comPlusIn = New System.Windows.Forms.RadioButton()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.RB2jiveSig = New System.Windows.Forms.RadioButton()
        Me.Text8spekLeft = New System.Windows.Forms.TextBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.RB3comSig = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RB1optCentre = New System.Windows.Forms.RadioButton()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.RB4sbusGND = New System.Windows.Forms.RadioButton()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.RB4sbusPlusInOut = New System.Windows.Forms.RadioButton()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Text8spekRight = New System.Windows.Forms.TextBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.RB1optSig = New System.Windows.Forms.RadioButton()
        Me.Text7databus = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Text6canbus = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Text5kosmik = New System.Windows.Forms.TextBox()
        Me.Text2jiveGND = New System.Windows.Forms.TextBox()
        Me.Text2jiveCentre = New System.Windows.Forms.TextBox()
        Me.Text2jiveSig = New System.Windows.Forms.TextBox()
        Me.Text3comGND = New System.Windows.Forms.TextBox()
        Me.Text4sbusGND = New System.Windows.Forms.TextBox()
        Me.Text4sbusPlusInOut = New System.Windows.Forms.TextBox()
        Me.Text3comPlusIn = New System.Windows.Forms.TextBox()
        Me.Text3comSig = New System.Windows.Forms.TextBox()
        Me.Text4sbusSig = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RB4sbusSig = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Text1optCentre = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Text1optSig = New System.Windows.Forms.TextBox()
        Me.Moni = New System.Windows.Forms.ListBox()
        Me.ENbutton = New System.Windows.Forms.RadioButton()
        Me.DEbutton = New System.Windows.Forms.RadioButton()
        Me.cfile = New System.Windows.Forms.OpenFileDialog()
        Me.wfile = New System.Windows.Forms.SaveFileDialog()
        Me.GBsdConfig = New System.Windows.Forms.GroupBox()
        Me.SDsave = New System.Windows.Forms.Button()
        Me.SDload = New System.Windows.Forms.Button()
        Me.ProxyDef = New System.Windows.Forms.Button()
        Me.stepbystep = New System.Windows.Forms.Button()
        Me.showall = New System.Windows.Forms.Button()
        Me.sbsMenu = New System.Windows.Forms.GroupBox()
        Me.MgeneralInfo = New System.Windows.Forms.Button()
        Me.Mescinfo = New System.Windows.Forms.Button()
        Me.Malarmlines = New System.Windows.Forms.Button()
        Me.Malarm = New System.Windows.Forms.Button()
        Me.Msensor = New System.Windows.Forms.Button()
        Me.Mtel = New System.Windows.Forms.Button()
        Me.Mesc = New System.Windows.Forms.Button()
        Me.sbsMenuInfo = New System.Windows.Forms.Button()
        Me.GroupHelp = New System.Windows.Forms.GroupBox()
        Me.GBsensors = New System.Windows.Forms.GroupBox()
        Me.RPMconfig = New System.Windows.Forms.Button()
        Me.BIDconfig = New System.Windows.Forms.Button()
        Me.CVSconfig = New System.Windows.Forms.Button()
        Me.CBpulse2 = New System.Windows.Forms.CheckBox()
        Me.CBpulse1 = New System.Windows.Forms.CheckBox()
        Me.GBPitotCal = New System.Windows.Forms.GroupBox()
        Me.SBbutton = New System.Windows.Forms.Button()
        Me.SBbuttonLabel = New System.Windows.Forms.Label()
        Me.PitotCalibrator = New System.Windows.Forms.NumericUpDown()
        Me.VoltSENSOR2 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VoltSENSOR1 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SpeedSensor = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.eRPMpoles = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tempSENSORs = New System.Windows.Forms.ComboBox()
        Me.DataBusDevices = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rpmSENSOR = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ItsAmotor = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ItsAmotorLabel = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Bv4Abutton = New System.Windows.Forms.Button()
        Me.GBinet = New System.Windows.Forms.GroupBox()
        Me.GBlogging = New System.Windows.Forms.GroupBox()
        Me.eRPMaffecting = New System.Windows.Forms.Button()
        Me.LS = New System.Windows.Forms.Button()
        Me.Lreset = New System.Windows.Forms.Button()
        Me.GBusage = New System.Windows.Forms.GroupBox()
        Me.SnameTextbox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GBdisplaybox = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Displaybox = New System.Windows.Forms.ComboBox()
        Me.AlarmLinesBox = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FirstAlineType = New System.Windows.Forms.ComboBox()
        Me.NumberOfAlarmlines = New System.Windows.Forms.NumericUpDown()
        Me.CUSBgbLabel = New System.Windows.Forms.Label()
        Me.CUSBgb = New System.Windows.Forms.GroupBox()
        Me.GBs32 = New System.Windows.Forms.GroupBox()
        Me.S32view = New System.Windows.Forms.PictureBox()
        Me.Cversion = New System.Windows.Forms.Label()
        Me.GBsetup = New System.Windows.Forms.GroupBox()
        Me.WelcomeButton = New System.Windows.Forms.Button()
        Me.ZERObutton = New System.Windows.Forms.Button()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.TestRepoButton = New System.Windows.Forms.Button()
        Me.DIAGbutton = New System.Windows.Forms.Button()
        Me.Bbidread = New System.Windows.Forms.Button()
        Me.Bbidwrite = New System.Windows.Forms.Button()
        Me.Bgc = New System.Windows.Forms.Button()
        Me.Breload = New System.Windows.Forms.Button()
        Me.UpdateAnyway = New System.Windows.Forms.Button()
        Me.CVSandBID = New System.Windows.Forms.Button()
        Me.R2SNbutton = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.HWversionButton = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GBr2 = New System.Windows.Forms.GroupBox()
        Me.R2specialButton = New System.Windows.Forms.Button()
        Me.APPversionButton = New System.Windows.Forms.Button()
        Me.BLversionButton = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.srvIPbutton = New System.Windows.Forms.Button()
        Me.TestRepoButton6 = New System.Windows.Forms.Button()
        Me.TestRepoButton5 = New System.Windows.Forms.Button()
        Me.TestRepoButton4 = New System.Windows.Forms.Button()
        Me.TestRepoButton3 = New System.Windows.Forms.Button()
        Me.TestRepoButton2 = New System.Windows.Forms.Button()
        Me.DRAG = New System.Windows.Forms.Button()
        Me.REPLUG = New System.Windows.Forms.Button()
        Me.nazaGBsensors = New System.Windows.Forms.GroupBox()
        Me.nazaCVSbutton = New System.Windows.Forms.Button()
        Me.nazaCVSconfig = New System.Windows.Forms.Button()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.JETIinfo = New System.Windows.Forms.Button()
        Me.ExtraHint = New System.Windows.Forms.Button()
        Me.GBi2ctester = New System.Windows.Forms.GroupBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.i2cLoopButton = New System.Windows.Forms.Button()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.i2cNumBytes = New System.Windows.Forms.NumericUpDown()
        Me.i2cGo = New System.Windows.Forms.Button()
        Me.i2cRegAdd = New System.Windows.Forms.NumericUpDown()
        Me.i2cAddSelRightShifted = New System.Windows.Forms.NumericUpDown()
        Me.i2cAddSelRaw = New System.Windows.Forms.NumericUpDown()
        Me.i2cButtonReadMultiByte2 = New System.Windows.Forms.Button()
        Me.i2cButtonReadMultiByte = New System.Windows.Forms.Button()
        Me.i2cButtonReadByte2 = New System.Windows.Forms.Button()
        Me.i2cButtonReadByte = New System.Windows.Forms.Button()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.i2cEnableButton = New System.Windows.Forms.Button()
        Me.TestTxtBox = New System.Windows.Forms.TextBox()
        Me.Bv4HelpButton = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.S32webArrow = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.MuteMusic = New System.Windows.Forms.PictureBox()
        Me.Mute = New System.Windows.Forms.PictureBox()
        Me.S32web = New System.Windows.Forms.PictureBox()
        Me.R2web = New System.Windows.Forms.PictureBox()
        Me.TopLine = New System.Windows.Forms.PictureBox()
        Me.R2logo = New System.Windows.Forms.PictureBox()
        Me.DE = New System.Windows.Forms.Button()
        Me.EN = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GBusb.SuspendLayout()
        CType(Me.musicfox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBfirmware.SuspendLayout()
        Me.GBusbConfig.SuspendLayout()
        Me.GBalarms.SuspendLayout()
        Me.GBv2alarm.SuspendLayout()
        CType(Me.V02select, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.V2select, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBv1alarm.SuspendLayout()
        CType(Me.V01select, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.V1select, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBubecdipalarm.SuspendLayout()
        Me.GBimotalarm.SuspendLayout()
        CType(Me.ImotMaxVal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBhvbecalarm.SuspendLayout()
        CType(Me.HVBECtemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBt1alarm.SuspendLayout()
        CType(Me.T1select, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBt2t3alarms.SuspendLayout()
        CType(Me.T3select, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T2select, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBspeedalarms.SuspendLayout()
        CType(Me.MaxSpeedSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinSpeedSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBcvsalarm.SuspendLayout()
        CType(Me.CellVolt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CellVolt01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempPAlimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VolLimit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VolLimit0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CapaLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupESC.SuspendLayout()
        Me.GBESCselect.SuspendLayout()
        Me.GBimotshunt.SuspendLayout()
        CType(Me.ImotCal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBrpm.SuspendLayout()
        CType(Me.Pinion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Maingear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HZR01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HZR001, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R001, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BaudrateCorr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NAZAsetup.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nazaTimerMM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nazaTimerHH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nazaLalt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nazaLdistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nazaLubec01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nazaLubec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MagDdegrees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MagDminutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBnaza.SuspendLayout()
        Me.GBtelemetry.SuspendLayout()
        Me.GBFUTsensors.SuspendLayout()
        CType(Me.SBUSmanESC1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBFUT10s.SuspendLayout()
        CType(Me.JETIaltAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GButilization.SuspendLayout()
        CType(Me.P22CUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P21CUT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel20.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GBsdConfig.SuspendLayout()
        Me.sbsMenu.SuspendLayout()
        Me.GroupHelp.SuspendLayout()
        Me.GBsensors.SuspendLayout()
        Me.GBPitotCal.SuspendLayout()
        CType(Me.PitotCalibrator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpmSENSOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBinet.SuspendLayout()
        Me.GBlogging.SuspendLayout()
        Me.GBusage.SuspendLayout()
        Me.GBdisplaybox.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlarmLinesBox.SuspendLayout()
        CType(Me.NumberOfAlarmlines, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CUSBgb.SuspendLayout()
        Me.GBs32.SuspendLayout()
        CType(Me.S32view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBsetup.SuspendLayout()
        Me.GBr2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.nazaGBsensors.SuspendLayout()
        Me.GBi2ctester.SuspendLayout()
        CType(Me.i2cNumBytes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.i2cRegAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.i2cAddSelRightShifted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.i2cAddSelRaw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S32webArrow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MuteMusic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mute, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S32web, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R2web, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R2logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBusb
        '
        Me.GBusb.Controls.Add(Me.musicfox)
        Me.GBusb.Controls.Add(Me.USBstat)
        Me.GBusb.Controls.Add(Me.GBfirmware)
        Me.GBusb.Controls.Add(Me.GBusbConfig)
        Me.GBusb.Location = New System.Drawing.Point(6, 68)
        Me.GBusb.Name = "GBusb"
        Me.GBusb.Size = New System.Drawing.Size(130, 271)
        Me.GBusb.TabIndex = 0
        Me.GBusb.TabStop = False
        Me.GBusb.Text = "USB"
        '
        'musicfox
        '
        Me.musicfox.Image = Global.S32Terminal.My.Resources.Resources.musicfox1
        Me.musicfox.Location = New System.Drawing.Point(7, 126)
        Me.musicfox.Name = "musicfox"
        Me.musicfox.Size = New System.Drawing.Size(116, 29)
        Me.musicfox.TabIndex = 451
        Me.musicfox.TabStop = False
        '
        'USBstat
        '
        Me.USBstat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USBstat.ForeColor = System.Drawing.Color.Black
        Me.USBstat.Location = New System.Drawing.Point(6, 16)
        Me.USBstat.Name = "USBstat"
        Me.USBstat.Size = New System.Drawing.Size(117, 27)
        Me.USBstat.TabIndex = 22
        Me.USBstat.Text = "Connect"
        Me.USBstat.UseVisualStyleBackColor = True
        '
        'GBfirmware
        '
        Me.GBfirmware.BackColor = System.Drawing.SystemColors.Control
        Me.GBfirmware.Controls.Add(Me.ProgressBar1)
        Me.GBfirmware.Controls.Add(Me.availableFW)
        Me.GBfirmware.Controls.Add(Me.Label3)
        Me.GBfirmware.Controls.Add(Me.flashedFW)
        Me.GBfirmware.Controls.Add(Me.Label2)
        Me.GBfirmware.Controls.Add(Me.Flash)
        Me.GBfirmware.Controls.Add(Me.Label4)
        Me.GBfirmware.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBfirmware.Location = New System.Drawing.Point(6, 140)
        Me.GBfirmware.Name = "GBfirmware"
        Me.GBfirmware.Size = New System.Drawing.Size(117, 121)
        Me.GBfirmware.TabIndex = 19
        Me.GBfirmware.TabStop = False
        Me.GBfirmware.Text = "Firmware"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 46)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(105, 16)
        Me.ProgressBar1.TabIndex = 418
        '
        'availableFW
        '
        Me.availableFW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.availableFW.Location = New System.Drawing.Point(42, 93)
        Me.availableFW.Name = "availableFW"
        Me.availableFW.Size = New System.Drawing.Size(69, 21)
        Me.availableFW.TabIndex = 23
        Me.availableFW.Text = "---.---"
        Me.availableFW.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 12)
        Me.Label3.TabIndex = 416
        Me.Label3.Text = "server"
        '
        'flashedFW
        '
        Me.flashedFW.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.flashedFW.Location = New System.Drawing.Point(42, 68)
        Me.flashedFW.Name = "flashedFW"
        Me.flashedFW.Size = New System.Drawing.Size(69, 21)
        Me.flashedFW.TabIndex = 25
        Me.flashedFW.Text = "---.---"
        Me.flashedFW.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 12)
        Me.Label2.TabIndex = 415
        Me.Label2.Text = "S32"
        '
        'Flash
        '
        Me.Flash.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Flash.Location = New System.Drawing.Point(6, 16)
        Me.Flash.Name = "Flash"
        Me.Flash.Size = New System.Drawing.Size(105, 27)
        Me.Flash.TabIndex = 23
        Me.Flash.Text = "Update"
        Me.Flash.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 12)
        Me.Label4.TabIndex = 417
        Me.Label4.Text = "CFGfile"
        '
        'GBusbConfig
        '
        Me.GBusbConfig.Controls.Add(Me.SaveButton)
        Me.GBusbConfig.Controls.Add(Me.ReadButton)
        Me.GBusbConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBusbConfig.Location = New System.Drawing.Point(6, 49)
        Me.GBusbConfig.Name = "GBusbConfig"
        Me.GBusbConfig.Size = New System.Drawing.Size(117, 86)
        Me.GBusbConfig.TabIndex = 9
        Me.GBusbConfig.TabStop = False
        Me.GBusbConfig.Text = "Config"
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.Color.ForestGreen
        Me.SaveButton.Location = New System.Drawing.Point(6, 16)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(105, 27)
        Me.SaveButton.TabIndex = 25
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ReadButton
        '
        Me.ReadButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReadButton.ForeColor = System.Drawing.Color.ForestGreen
        Me.ReadButton.Location = New System.Drawing.Point(6, 49)
        Me.ReadButton.Name = "ReadButton"
        Me.ReadButton.Size = New System.Drawing.Size(105, 27)
        Me.ReadButton.TabIndex = 24
        Me.ReadButton.Text = "Reload"
        Me.ReadButton.UseVisualStyleBackColor = True
        '
        'rfile
        '
        Me.rfile.FileName = "*.3bin"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'GBalarms
        '
        Me.GBalarms.Controls.Add(Me.GBv2alarm)
        Me.GBalarms.Controls.Add(Me.GBv1alarm)
        Me.GBalarms.Controls.Add(Me.mAhPreWarnButton)
        Me.GBalarms.Controls.Add(Me.GBubecdipalarm)
        Me.GBalarms.Controls.Add(Me.GBimotalarm)
        Me.GBalarms.Controls.Add(Me.GBhvbecalarm)
        Me.GBalarms.Controls.Add(Me.GBt1alarm)
        Me.GBalarms.Controls.Add(Me.GBt2t3alarms)
        Me.GBalarms.Controls.Add(Me.GBspeedalarms)
        Me.GBalarms.Controls.Add(Me.GBcvsalarm)
        Me.GBalarms.Controls.Add(Me.ClearAlarms)
        Me.GBalarms.Controls.Add(Me.tempPAlabel)
        Me.GBalarms.Controls.Add(Me.CapLimitLabel)
        Me.GBalarms.Controls.Add(Me.VolLimitLabel)
        Me.GBalarms.Controls.Add(Me.tempPAlimit)
        Me.GBalarms.Controls.Add(Me.VolLimit1)
        Me.GBalarms.Controls.Add(Me.VolLimit0)
        Me.GBalarms.Controls.Add(Me.CapaLimit)
        Me.GBalarms.Controls.Add(Me.VolLimitLabel2)
        Me.GBalarms.Controls.Add(Me.CapLimitUnit)
        Me.GBalarms.Controls.Add(Me.tempPAlabel2)
        Me.GBalarms.Location = New System.Drawing.Point(461, 306)
        Me.GBalarms.Name = "GBalarms"
        Me.GBalarms.Size = New System.Drawing.Size(370, 202)
        Me.GBalarms.TabIndex = 25
        Me.GBalarms.TabStop = False
        Me.GBalarms.Text = "ALARM THRESHOLDS"
        '
        'GBv2alarm
        '
        Me.GBv2alarm.Controls.Add(Me.V02select)
        Me.GBv2alarm.Controls.Add(Me.V2lt)
        Me.GBv2alarm.Controls.Add(Me.V2gt)
        Me.GBv2alarm.Controls.Add(Me.Label48)
        Me.GBv2alarm.Controls.Add(Me.V2select)
        Me.GBv2alarm.Controls.Add(Me.Label32)
        Me.GBv2alarm.Location = New System.Drawing.Point(248, 66)
        Me.GBv2alarm.Name = "GBv2alarm"
        Me.GBv2alarm.Size = New System.Drawing.Size(113, 51)
        Me.GBv2alarm.TabIndex = 457
        Me.GBv2alarm.TabStop = False
        '
        'V02select
        '
        Me.V02select.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.V02select.ForeColor = System.Drawing.Color.Black
        Me.V02select.Location = New System.Drawing.Point(51, 20)
        Me.V02select.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.V02select.Name = "V02select"
        Me.V02select.ReadOnly = True
        Me.V02select.Size = New System.Drawing.Size(28, 20)
        Me.V02select.TabIndex = 466
        '
        'V2lt
        '
        Me.V2lt.AutoSize = True
        Me.V2lt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V2lt.Location = New System.Drawing.Point(80, 34)
        Me.V2lt.Name = "V2lt"
        Me.V2lt.Size = New System.Drawing.Size(30, 14)
        Me.V2lt.TabIndex = 455
        Me.V2lt.Tag = "z"
        Me.V2lt.Text = "<"
        Me.V2lt.UseVisualStyleBackColor = True
        '
        'V2gt
        '
        Me.V2gt.AutoSize = True
        Me.V2gt.Checked = True
        Me.V2gt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.V2gt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V2gt.Location = New System.Drawing.Point(80, 20)
        Me.V2gt.Name = "V2gt"
        Me.V2gt.Size = New System.Drawing.Size(30, 14)
        Me.V2gt.TabIndex = 454
        Me.V2gt.Tag = "z"
        Me.V2gt.Text = ">"
        Me.V2gt.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(4, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(32, 12)
        Me.Label48.TabIndex = 453
        Me.Label48.Tag = "z"
        Me.Label48.Text = "V2 (V)"
        '
        'V2select
        '
        Me.V2select.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.V2select.Location = New System.Drawing.Point(5, 20)
        Me.V2select.Maximum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.V2select.Name = "V2select"
        Me.V2select.ReadOnly = True
        Me.V2select.Size = New System.Drawing.Size(40, 20)
        Me.V2select.TabIndex = 452
        Me.V2select.Tag = "z"
        Me.V2select.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(39, 14)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(20, 29)
        Me.Label32.TabIndex = 467
        Me.Label32.Text = "."
        '
        'GBv1alarm
        '
        Me.GBv1alarm.Controls.Add(Me.V01select)
        Me.GBv1alarm.Controls.Add(Me.V1select)
        Me.GBv1alarm.Controls.Add(Me.V1lt)
        Me.GBv1alarm.Controls.Add(Me.V1gt)
        Me.GBv1alarm.Controls.Add(Me.Label42)
        Me.GBv1alarm.Controls.Add(Me.Label12)
        Me.GBv1alarm.Location = New System.Drawing.Point(138, 66)
        Me.GBv1alarm.Name = "GBv1alarm"
        Me.GBv1alarm.Size = New System.Drawing.Size(111, 51)
        Me.GBv1alarm.TabIndex = 456
        Me.GBv1alarm.TabStop = False
        '
        'V01select
        '
        Me.V01select.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.V01select.ForeColor = System.Drawing.Color.Black
        Me.V01select.Location = New System.Drawing.Point(51, 20)
        Me.V01select.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.V01select.Name = "V01select"
        Me.V01select.ReadOnly = True
        Me.V01select.Size = New System.Drawing.Size(28, 20)
        Me.V01select.TabIndex = 464
        '
        'V1select
        '
        Me.V1select.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.V1select.Location = New System.Drawing.Point(5, 20)
        Me.V1select.Maximum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.V1select.Name = "V1select"
        Me.V1select.ReadOnly = True
        Me.V1select.Size = New System.Drawing.Size(40, 20)
        Me.V1select.TabIndex = 452
        Me.V1select.Tag = "z"
        Me.V1select.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.V1select.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'V1lt
        '
        Me.V1lt.AutoSize = True
        Me.V1lt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V1lt.Location = New System.Drawing.Point(80, 34)
        Me.V1lt.Name = "V1lt"
        Me.V1lt.Size = New System.Drawing.Size(30, 14)
        Me.V1lt.TabIndex = 455
        Me.V1lt.Tag = "z"
        Me.V1lt.Text = "<"
        Me.V1lt.UseVisualStyleBackColor = True
        '
        'V1gt
        '
        Me.V1gt.AutoSize = True
        Me.V1gt.Checked = True
        Me.V1gt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.V1gt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.V1gt.Location = New System.Drawing.Point(80, 20)
        Me.V1gt.Name = "V1gt"
        Me.V1gt.Size = New System.Drawing.Size(30, 14)
        Me.V1gt.TabIndex = 454
        Me.V1gt.Tag = "z"
        Me.V1gt.Text = ">"
        Me.V1gt.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(4, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(32, 12)
        Me.Label42.TabIndex = 453
        Me.Label42.Tag = "z"
        Me.Label42.Text = "V1 (V)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(39, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 29)
        Me.Label12.TabIndex = 465
        Me.Label12.Text = "."
        '
        'mAhPreWarnButton
        '
        Me.mAhPreWarnButton.BackColor = System.Drawing.Color.Teal
        Me.mAhPreWarnButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mAhPreWarnButton.ForeColor = System.Drawing.Color.White
        Me.mAhPreWarnButton.Location = New System.Drawing.Point(7, 58)
        Me.mAhPreWarnButton.Name = "mAhPreWarnButton"
        Me.mAhPreWarnButton.Size = New System.Drawing.Size(51, 17)
        Me.mAhPreWarnButton.TabIndex = 401
        Me.mAhPreWarnButton.Text = "PreWarn"
        Me.mAhPreWarnButton.UseVisualStyleBackColor = False
        '
        'GBubecdipalarm
        '
        Me.GBubecdipalarm.Controls.Add(Me.UBECdipCB)
        Me.GBubecdipalarm.Controls.Add(Me.Label71)
        Me.GBubecdipalarm.Controls.Add(Me.Label85)
        Me.GBubecdipalarm.Location = New System.Drawing.Point(9, 74)
        Me.GBubecdipalarm.Name = "GBubecdipalarm"
        Me.GBubecdipalarm.Size = New System.Drawing.Size(46, 43)
        Me.GBubecdipalarm.TabIndex = 430
        Me.GBubecdipalarm.TabStop = False
        '
        'UBECdipCB
        '
        Me.UBECdipCB.AutoSize = True
        Me.UBECdipCB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UBECdipCB.ForeColor = System.Drawing.Color.Red
        Me.UBECdipCB.Location = New System.Drawing.Point(15, 19)
        Me.UBECdipCB.Name = "UBECdipCB"
        Me.UBECdipCB.Size = New System.Drawing.Size(15, 14)
        Me.UBECdipCB.TabIndex = 406
        Me.UBECdipCB.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(1, 7)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(41, 12)
        Me.Label71.TabIndex = 407
        Me.Label71.Text = "UbecDip"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(1, 29)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(45, 12)
        Me.Label85.TabIndex = 408
        Me.Label85.Text = "Detection"
        '
        'GBimotalarm
        '
        Me.GBimotalarm.Controls.Add(Me.ImotMaxVal)
        Me.GBimotalarm.Controls.Add(Me.Label72)
        Me.GBimotalarm.Controls.Add(Me.Label84)
        Me.GBimotalarm.Location = New System.Drawing.Point(67, 69)
        Me.GBimotalarm.Name = "GBimotalarm"
        Me.GBimotalarm.Size = New System.Drawing.Size(55, 48)
        Me.GBimotalarm.TabIndex = 430
        Me.GBimotalarm.TabStop = False
        '
        'ImotMaxVal
        '
        Me.ImotMaxVal.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ImotMaxVal.Location = New System.Drawing.Point(6, 19)
        Me.ImotMaxVal.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.ImotMaxVal.Name = "ImotMaxVal"
        Me.ImotMaxVal.ReadOnly = True
        Me.ImotMaxVal.Size = New System.Drawing.Size(40, 20)
        Me.ImotMaxVal.TabIndex = 463
        Me.ImotMaxVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(4, 7)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(43, 12)
        Me.Label72.TabIndex = 464
        Me.Label72.Text = "ImotMax"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(42, 36)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(12, 12)
        Me.Label84.TabIndex = 465
        Me.Label84.Text = "A"
        '
        'GBhvbecalarm
        '
        Me.GBhvbecalarm.Controls.Add(Me.Label74)
        Me.GBhvbecalarm.Controls.Add(Me.HVBECtemp)
        Me.GBhvbecalarm.Location = New System.Drawing.Point(305, 10)
        Me.GBhvbecalarm.Name = "GBhvbecalarm"
        Me.GBhvbecalarm.Size = New System.Drawing.Size(56, 44)
        Me.GBhvbecalarm.TabIndex = 430
        Me.GBhvbecalarm.TabStop = False
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(1, 8)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(51, 12)
        Me.Label74.TabIndex = 438
        Me.Label74.Tag = "z"
        Me.Label74.Text = "°C HVBEC"
        '
        'HVBECtemp
        '
        Me.HVBECtemp.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.HVBECtemp.Location = New System.Drawing.Point(7, 20)
        Me.HVBECtemp.Maximum = New Decimal(New Integer() {150, 0, 0, 0})
        Me.HVBECtemp.Name = "HVBECtemp"
        Me.HVBECtemp.ReadOnly = True
        Me.HVBECtemp.Size = New System.Drawing.Size(40, 20)
        Me.HVBECtemp.TabIndex = 437
        Me.HVBECtemp.Tag = "z"
        Me.HVBECtemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBt1alarm
        '
        Me.GBt1alarm.Controls.Add(Me.T1lt)
        Me.GBt1alarm.Controls.Add(Me.T1gt)
        Me.GBt1alarm.Controls.Add(Me.Label83)
        Me.GBt1alarm.Controls.Add(Me.T1select)
        Me.GBt1alarm.Controls.Add(Me.Lhightemp)
        Me.GBt1alarm.Location = New System.Drawing.Point(9, 118)
        Me.GBt1alarm.Name = "GBt1alarm"
        Me.GBt1alarm.Size = New System.Drawing.Size(78, 51)
        Me.GBt1alarm.TabIndex = 430
        Me.GBt1alarm.TabStop = False
        '
        'T1lt
        '
        Me.T1lt.AutoSize = True
        Me.T1lt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T1lt.Location = New System.Drawing.Point(47, 34)
        Me.T1lt.Name = "T1lt"
        Me.T1lt.Size = New System.Drawing.Size(30, 14)
        Me.T1lt.TabIndex = 455
        Me.T1lt.Tag = "z"
        Me.T1lt.Text = "<"
        Me.T1lt.UseVisualStyleBackColor = True
        '
        'T1gt
        '
        Me.T1gt.AutoSize = True
        Me.T1gt.Checked = True
        Me.T1gt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.T1gt.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T1gt.Location = New System.Drawing.Point(47, 20)
        Me.T1gt.Name = "T1gt"
        Me.T1gt.Size = New System.Drawing.Size(30, 14)
        Me.T1gt.TabIndex = 454
        Me.T1gt.Tag = "z"
        Me.T1gt.Text = ">"
        Me.T1gt.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(4, 8)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(28, 12)
        Me.Label83.TabIndex = 453
        Me.Label83.Tag = "z"
        Me.Label83.Text = "T1 °C"
        '
        'T1select
        '
        Me.T1select.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.T1select.Location = New System.Drawing.Point(5, 20)
        Me.T1select.Maximum = New Decimal(New Integer() {126, 0, 0, 0})
        Me.T1select.Minimum = New Decimal(New Integer() {39, 0, 0, -2147483648})
        Me.T1select.Name = "T1select"
        Me.T1select.ReadOnly = True
        Me.T1select.Size = New System.Drawing.Size(40, 20)
        Me.T1select.TabIndex = 452
        Me.T1select.Tag = "z"
        Me.T1select.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lhightemp
        '
        Me.Lhightemp.AutoSize = True
        Me.Lhightemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lhightemp.ForeColor = System.Drawing.Color.Red
        Me.Lhightemp.Location = New System.Drawing.Point(35, 10)
        Me.Lhightemp.Name = "Lhightemp"
        Me.Lhightemp.Size = New System.Drawing.Size(39, 9)
        Me.Lhightemp.TabIndex = 456
        Me.Lhightemp.Tag = "z"
        Me.Lhightemp.Text = "highTemp"
        '
        'GBt2t3alarms
        '
        Me.GBt2t3alarms.Controls.Add(Me.T3lt)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
