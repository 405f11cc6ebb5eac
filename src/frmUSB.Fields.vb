' Declares the state of the USB form class: fixed-size byte and UInt16 buffers, many Boolean flags
' and counters, numeric codes, and file paths built from the application's startup folder. Each
' field gets its starting value from its initializer, which Visual Basic runs inside the
' constructor before InitializeComponent builds the controls. Fields declared with Dim are private
' to the class, so only its partial declarations can use them. Fields marked Public can be read
' and written from outside the class. The constructor is the only method declared here.
Imports System
Imports System.Net.Mail
Imports System.Diagnostics.Contracts
Imports Microsoft.Win32
Imports System.Security.Cryptography

Partial Public Class frmUSB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A Visual Basic array bound is the last index, not the length, so BufferIn and BufferOut each
    ''' hold 66 bytes, indexes 0 to 65.
    ''' </summary>
    Dim BufferIn(65) As Byte
    Dim BufferOut(65) As Byte
    Dim devconn As Boolean = False

    Public USBconnected As Boolean = False
    ''' <summary>
    ''' UInt16 fields such as this one range from 0 to 65535. Visual Basic checks integer overflow
    ''' by default, so decrementing one below 0 or incrementing it past 65535 throws
    ''' OverflowException instead of wrapping.
    ''' </summary>
    Dim DoAgain As UInt16 = 1

    ''' <summary>
    ''' A single ToolTip instance is created when the form is constructed and is shared for the
    ''' form's whole lifetime.
    ''' </summary>
    Dim toolTip1 As New ToolTip()
    Dim WIN8up As Boolean = False
    Dim useNAZA As Boolean = False
    Dim IPontop As Boolean = False
    Dim IPonly As Boolean = False

    Dim I2CtesterIncluded As Boolean = False
    ''' <summary>
    ''' Application.StartupPath is the folder of the running executable, so this path, and every
    ''' other path built the same way here, stays fixed even if the process's current directory
    ''' changes.
    ''' </summary>
    Dim SetupLangPath As String = (System.Windows.Forms.Application.StartupPath & "\german.txt")
    Dim JLipFilePath As String = (System.Windows.Forms.Application.StartupPath & "\jlip.ini")

    Dim getconfigEverCalled As Boolean = False
    Dim WelcomeDone As Boolean = False
    Dim TimeToChanged As UInt16 = 0
    Dim UnpluggedAfterStart As Boolean = False
    Dim TerminalStartedAfterPlugging As Boolean = True

    ''' <summary>
    ''' Each alias string is paired with a wav path: musicAlias with musicPath, and musicAlias2 with
    ''' afternoonhighwayPath. The two alias values differ.
    ''' </summary>
    Dim musicAlias As String = "myAudio"
    Dim musicPath As String = (System.Windows.Forms.Application.StartupPath & "\S32reconnect.wav")

    Dim ErrorShown As Boolean = False

    Dim WASupdateRunning As Boolean = False

    Dim JLogfwversion_major As UInt16 = 0
    Dim JLogfwversion_minor As UInt16 = 0
    Dim loadedfromSD As Boolean = False

    ''' <summary>
    ''' These eleven public flags all start False. Being Public, they can be set from outside this
    ''' class.
    ''' </summary>
    Public USBdisconotseenbyLED As Boolean = False
    Public USBdisconotseenbyCVS As Boolean = False
    Public USBdisconotseenbyCVSBID As Boolean = False
    Public USBdisconotseenbyBID As Boolean = False
    Public USBdisconotseenbyMB As Boolean = False
    Public USBdisconotseenbyESCinfoEN As Boolean = False
    Public USBdisconotseenbyESCinfoDE As Boolean = False
    Public USBdisconotseenbyBv4HELP As Boolean = False
    Public USBdisconotseenbyBIDhelpEN As Boolean = False
    Public USBdisconotseenbyBIDhelpDE As Boolean = False
    Public USBdisconotseenbyFUThelp As Boolean = False

    Dim started As Boolean = True
    Dim running As Boolean = False
    ''' <summary>
    ''' Bound 983046 gives 983047 bytes, allocated for every form instance as soon as it is
    ''' constructed.
    ''' </summary>
    Dim infile(983046) As Byte
    Dim info As String = " Then123456789" & "0"
    ''' <summary>
    ''' TxBuffer and RxBuffer hold 65 bytes each, one fewer than BufferIn and BufferOut.
    ''' </summary>
    Dim TxBuffer(64) As Byte
    Dim RxBuffer(64) As Byte
    Dim USBrec As Boolean = False
    Dim fertsch As Integer = 0
    Dim timectr As UInteger = 0
    Public ProxyUse As Boolean = False
    Dim ProxyCredUsername As String = ""
    Dim ProxyCredPassword As String = ""
    Dim BLupdateShown As Boolean = False
    Dim FlashFromSD As Boolean = False
    Dim BIDtempstopped As Boolean = False
    Dim afternoonhighwayPath As String = (System.Windows.Forms.Application.StartupPath & "\afhi.wav")
    Dim musicAlias2 As String = "myAudio2"
    Dim FlashSoundRunning As Boolean = False
    Dim reconnectafter As Boolean = False
    Dim lastaddr As UInteger = 0
    Dim savewasenabled As Boolean = False
    Dim UAW As Boolean = False
    Dim BIDenaWarn As UInt16 = 0
    Dim NoCure As Boolean = False
    Dim readconfrunning As Boolean = False

    Public WRITEbidREQUEST As Boolean = False
    Public bidwritemode As UInt16 = 0

    ''' <summary>
    ''' Holds 17 bytes, indexes 0 to 16.
    ''' </summary>
    Public BOCbidname(16) As Byte

    Public BIDok As Boolean = False
    Public BOCformatted As Boolean = False

    ''' <summary>
    ''' The four public boc values start at 39, 43, 15 and 20. Because they are Public, code outside
    ''' this class can replace them.
    ''' </summary>
    Public bocTMV As UInt16 = 39
    Public bocCMV As UInt16 = 43
    Public bocOOB As UInt16 = 15
    Public bocOOIRD As UInt16 = 20

    Dim beenfertsch As Boolean = False
    Dim Initial As Boolean = False
    Dim Initial2 As Boolean = False
    Dim Initial3 As Boolean = False
    Dim InitialTimectr As Integer = 0
    Dim CheckServerCtr As Integer = 0
    Dim CheckServerCtr2 As Integer = 0
    Dim DoReload As UInteger = 0
    Public WelcomeCtr As UInt16 = 0
    ''' <summary>
    ''' Unlike the other counters, this one does not start at 0.
    ''' </summary>
    Dim ClockCtr As UInt16 = 5950
    Dim checkaclearCtr As UInt16 = 0

    Dim CONFrunning As Boolean = False
    Dim UPDATErunning As Boolean = False
    Dim isBID As Boolean = False
    Dim CONFdelayed As UInt16 = 0
    Dim UPDATEdelayed As Boolean = False
    Dim BIDcheckCtr As UInt16 = 0
    Dim flashfwCtr As UInt16 = 0
    Dim YellowCtr As UInt16 = 2
    Dim sireneCtr As UInt16 = 0
    Dim writeconfrunning As Boolean = False
    Dim usegear As Boolean = False
    ''' <summary>
    ''' Declared without an As clause, so this class-level field is typed Object and holds a boxed
    ''' Boolean. WelcomeEnable below is declared the same way.
    ''' </summary>
    Dim justchecked = False
    Dim BRC As Integer = 0
    Dim MEZONopto As Boolean = False
    Dim HaveCURRENT As Boolean = False
    Dim HaveUBAT As Boolean = False
    Dim HaveUBEC As Boolean = False
    Dim HaveIBEC As Boolean = False
    Dim HaveTFET As Boolean = False
    Dim KTtype As UInt16 = 0
    Public language As String = "DE"

    ''' <summary>
    ''' FlashBuf holds 257 bytes.
    ''' </summary>
    Dim FlashBuf(256) As Byte
    ''' <summary>
    ''' confblock, transblock and transSblock each hold 125 UInt16 values, indexes 0 to 124.
    ''' </summary>
    Public confblock(124) As UInt16
    Dim transblock(124) As UInt16
    Public transSblock(124) As UInt16
    Dim doReloadPT As Boolean = False
    ''' <summary>
    ''' conffile holds 249 bytes, indexes 0 to 248.
    ''' </summary>
    Dim conffile(248) As Byte
    Dim conffileloaded As Boolean = False

    ''' <summary>
    ''' The codes in the tempA, tempD, rpm, pulse and pitot groups are 27 distinct values between 1
    ''' and 38, so each value matches exactly one of these fields.
    ''' </summary>
    Dim tempA1 As UInt16 = 1
    Dim tempA2 As UInt16 = 2
    Dim tempA3 As UInt16 = 19
    Dim tempA4 As UInt16 = 35
    Dim tempA5 As UInt16 = 36
    Dim tempD1 As UInt16 = 3
    Dim tempD2 As UInt16 = 4
    Dim tempD3 As UInt16 = 20
    Dim tempD4 As UInt16 = 37
    Dim tempD5 As UInt16 = 38

    Dim rpm1 As UInt16 = 17
    Dim rpm2 As UInt16 = 18
    Dim rpm3 As UInt16 = 24
    Dim rpm4 As UInt16 = 29
    Dim rpm5 As UInt16 = 30

    ''' <summary>
    ''' Pulse starts at 0. None of the pulse codes below equals 0, so its starting value matches
    ''' none of them.
    ''' </summary>
    Dim Pulse As UInt16 = 0
    Dim pulse1 As UInt16 = 25
    Dim pulse2 As UInt16 = 26
    Dim pulseboth As UInt16 = 27
    Dim pulse3 As UInt16 = 28
    Dim pulse4 As UInt16 = 31
    Dim pulse5 As UInt16 = 32
    Dim Pulse1ON As Boolean = False
    Dim Pulse2ON As Boolean = False
    ''' <summary>
    ''' Pitot starts at 0. None of the six pitot codes below equals 0, so its starting value matches
    ''' none of them.
    ''' </summary>
    Dim Pitot As UInt16 = 0
    Dim pitot1 As UInt16 = 5
    Dim pitot13 As UInt16 = 6
    Dim pitot15 As UInt16 = 7
    Dim pitot2 As UInt16 = 21
    Dim pitot23 As UInt16 = 22
    Dim pitot25 As UInt16 = 23

    Dim GPS As UInt16 = 0
    Dim C200 As Boolean = False
    Dim HW460 As Boolean = False
    Dim Lubec As Boolean = False
    Public LEDminALARM As UInt16 = 0
    Public LEDmaxALARM As UInt16 = 0
    Dim Pbridge As Boolean = False
    Public BIDena As Boolean = False
    Dim BOC As Boolean = False

    Dim myMPXaddr(16) As Byte
    ''' <summary>
    ''' SBreg_myslot and SBreg_reg each have 11 elements, the same length as SBreg_myslotS and
    ''' SBreg_regS declared further down.
    ''' </summary>
    Dim SBreg_myslot(10) As Byte
    Dim SBreg_reg(10) As UInt16
    Dim capwarnena As Boolean = False
    Dim KWA46 As Boolean = False
    Dim FromReload As Boolean = False
    Dim Bv4Read As Boolean = False
    Dim Bv4AwasTrue As Boolean = False
    Dim Bv4Final As Boolean = False
    Dim SBUSsomethingAssigned As Boolean = False
    Dim JeConf As String = "0"
    Public CVSena As Boolean = False
    Dim HVBECena As Boolean = False

    Dim tempsensor As String = "-"
    Dim JEXbus As Boolean = False
    Dim MSBv1 As Boolean = False
    Dim usePT1000 As Boolean = False
    Dim SkyT As Boolean = False

    Dim ForcedHoTT As Boolean = False
    Dim SA As Boolean = True

    Public ESCinfoENactive As Boolean = False
    Public ESCinfoDEactive As Boolean = False
    Dim MescAct As Boolean = False
    Dim MtelAct As Boolean = False
    Dim MsensorAct As Boolean = False
    Dim MalarmAct As Boolean = False
    Dim MalarmlinesAct As Boolean = False
    Dim MgeneralInfoAct As Boolean = False
    Dim ESCFCdataInfoRunning As Boolean = False
    Dim SDloaded As Boolean = False
    Dim ProxyRunning As Boolean = False

    Dim SetupProxyPath As String = (System.Windows.Forms.Application.StartupPath & "\proxy.txt")
    Dim SetupProxyEnaPath As String = (System.Windows.Forms.Application.StartupPath & "\proxyena.txt")
    Dim SetupProxyAuthPath As String = (System.Windows.Forms.Application.StartupPath & "\proxyauth.txt")
    Public ProxyEna As Boolean = False
    Public ProxyAuth As Boolean = False

    Dim ALARMatall(20) As Byte
    Dim CAPalarmSET As Boolean = False
    Public SPEEDactive As Boolean = False

    Dim HelpMe As Integer = 1
    Dim BOXtype As UInt16 = 0
    Dim LogReset As Boolean = False
    Dim Lstop As Boolean = False
    Dim ERA As Boolean = False
    Dim hESC As Boolean = False
    Dim hGAM As Boolean = False
    Dim hEAM As Boolean = False
    Dim hVARIO As Boolean = False
    Dim hGPS As Boolean = False

    ''' <summary>
    ''' The brace initializer lists 16 values, each 16, so this array has indexes 0 to 15. myMPXaddr
    ''' above has 17 elements, so the two arrays differ in length.
    ''' </summary>
    Dim MPXaddr() As UInt16 = {16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16, 16}
    Dim Osig As Boolean = False
    Dim Ocentre As Boolean = False
    Dim OsupplyNeeded As Boolean = False
    Dim OcentrePlus As Boolean = False
    Dim Csig As Boolean = False
    Dim Ccentre As Boolean = False
    Dim SBplusOUT As Boolean = False
    Dim PlusThroughCom As Boolean = False
    Dim WildMix As Boolean = False
    Dim Jsig As Boolean = False
    Dim Ssig As Boolean = False
    Dim noOPT As Boolean = False
    Dim noCOM As Boolean = False
    Dim noJIVE As Boolean = False
    Dim noSBUS As Boolean = False
    Dim moveables As UInt16 = 0
    Dim mPossiblePlus1 As UInt16 = 5
    Dim Tsensor As UInt16 = 0
    Dim Tsens As UInt16 = 0
    Dim Rsensor As UInt16 = 0
    Dim Aline1Pin As UInt16 = 0
    Dim Aline2Pin As UInt16 = 0
    Dim selectedGPS As UInt16 = 0
    Dim volt1Pin As UInt16 = 0
    Dim volt2Pin As UInt16 = 0
    Dim pulse1Pin As UInt16 = 0
    Dim pulse2Pin As UInt16 = 0
    Dim SupplyPin As UInt16 = 0
    Dim SRXLrrxP2 As Boolean = False
    Dim Bv4A As Boolean = False
    Dim Bv4Pin As UInt16 = 0
    Public RPMactive As Boolean = False
    Public CVSactive As Boolean = False
    Dim AC3CS As Boolean = False
    Dim ZEROconfig As Boolean = False
    Dim CC100Hzon As Boolean = False
    Dim Diag As Boolean = False
    Public CVSicon As Boolean = False
    Public BIDicon As Boolean = False
    Public RPMicon As Boolean = False
    Dim WelcomeRunning As Boolean = False
    Public WelcomeEnable = False
    Dim LEDrunning As Boolean = False
    Dim BIDrunning As Boolean = False
    Public CVSrunning As Boolean = False
    Dim MBrunning As Boolean = False
    Public DRAGged As Boolean = False
    Dim DST As Boolean = False

    ''' <summary>
    ''' MDdeg and MDdegrees are signed Short and can hold negative values. MDmin and the other
    ''' numeric fields near them are unsigned.
    ''' </summary>
    Dim MDdeg As Short = 0
    Dim MDmin As UInt16 = 0
    Dim MDdegrees As Short = 0
    Dim nazaLubecVal As UInt16 = 0
    Dim nazaALARM(6) As Byte
    Dim nazaHH As UInt16 = 0
    Dim nazaMM As UInt16 = 0
    Dim nazaTimerMIN As UInt16 = 0
    Dim JETIaltID As Boolean = False
    ''' <summary>
    ''' Starts at 8, while the JETIaltID flag above starts False.
    ''' </summary>
    Dim JETIaltIDval As Byte = 8


    Dim muted As Boolean = False
    ''' <summary>
    ''' The mute paths are built from the startup folder in the same way as the language, proxy and
    ''' sound paths.
    ''' </summary>
    Dim SetupMutePath As String = (System.Windows.Forms.Application.StartupPath & "\mute.txt")
    Dim NOmusic As Boolean = False
    Dim SetupMuteMusicPath As String = (System.Windows.Forms.Application.StartupPath & "\mutemusic.txt")
    Dim SRXLrrx As Boolean = False
    Dim SRXLrrxSys As UInt16 = 2

    Dim SBUSman As Boolean = False
    ''' <summary>
    ''' These arrays have the same 11-element size as SBreg_reg and SBreg_myslot, so an index valid
    ''' in one pair is valid in the other.
    ''' </summary>
    Dim SBreg_regS(10) As UInt16
    Dim SBreg_myslotS(10) As Byte

    Dim FUT10 As Boolean = False
    Dim FUT10prechanged As Boolean = False
    Public FUThelpactive As Boolean = False

    Dim R2special As Boolean = False
    Dim I2Ctest As Boolean = False
    Dim I2Cloop As Boolean = False
    Dim I2CtestEna As Boolean = False
    Dim srvipRunning As Boolean = False
    Public srvIPhasbeenset As Boolean = False
    Dim FUT10prechangedWasFUT10 As Boolean = False
    Dim FUT10changed As Boolean = False

    Dim Bv4HelpRunning As Boolean = False
    Public Bv4HelpActive As Boolean = False
    Dim FUT10didMan As Boolean = False
    Dim CalledFromFUT10 As Boolean = False

    Dim T18MZ As Boolean = False

    Dim SBUSmanSaved As Boolean = False

    Public CVSandBIDtest As Boolean = False

    Public BIDhelpENactive As Boolean = False
    Public BIDhelpDEactive As Boolean = False

    ''' <summary>
    ''' When New runs, the implicit base Form constructor runs first, then every field initializer
    ''' in this class, and then InitializeComponent. The arrays, paths and ToolTip therefore already
    ''' exist when the controls are created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
