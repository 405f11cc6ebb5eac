' Declares the state of a Windows Forms window: constants named as USB vendor and product IDs,
' 65-byte in and out buffer sizes, and many fields for version strings, device and log settings,
' proxy and server settings, window positions, SBUS and I2C tester values and the designer's
' control references. Besides these fields and constants there are two user32 imports and no
' methods, so every field holds its type's default (0, False, Nothing, Color.Empty) until
' something assigns it.
Imports System.Net
Imports System.Security.Cryptography
Imports System.ComponentModel
Imports System.Threading
Imports System.Runtime.InteropServices


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUSB
    Inherits Form


    ''' <summary>
    ''' Both IDs are Integer hex literals; a four-digit literal such as &amp;HBC01 fits in a 32-bit
    ''' Integer, so it stays positive (48129) rather than wrapping to a negative 16-bit value.
    ''' </summary>
    Private Const VendorID As Integer = &H574
    Private Const ProductID As Integer = &HBC01
    ''' <summary>
    ''' The in and out sizes are separate constants with the same value, so changing one leaves the
    ''' other at 65.
    ''' </summary>
    Private Const BufferInSize As Integer = 65
    Private Const BufferOutSize As Integer = 65


    Private TversionEN As String
    Private TversionDE As String
    Private JLip As String
    Private lastseen_pHandle As Integer
    Private FWversion As String

    Private fsize As UInteger
    Private pnum As Byte
    Private lastkrbuff As UInteger
    Private USBresponse As String
    Private mylastkrbuff As UInteger
    Private Eumajor As UInteger
    Private Euminor As UInteger
    Private BLmajor As UInteger
    Private BLminor As UInteger
    Private ProxyName As String
    Private ProxyPort As Integer
    ''' <summary>
    ''' proxyObject is a System.Net.WebProxy and stays Nothing until one is created, so any use must
    ''' first make sure it has been assigned.
    ''' </summary>
    Private proxyObject As WebProxy
    Private availableBL As String

    Public BIDcapa As UShort
    Public BIDcharged As UShort
    Public BIDmaxcharged As UShort
    Public BIDchargecurrent As UShort
    Public BIDdischarged As UShort
    Public BIDmaxdischarged As UShort
    Public BIDdischargecurrent As UShort
    Public BIDbatype As UShort
    Public BIDnumcell As UShort
    Public BIDcycles As UShort
    ''' <summary>
    ''' When one As clause follows several names, all of them take that type, so BIDyear, BIDmonth
    ''' and BIDday are all UShort and start at 0.
    ''' </summary>
    Private BIDyear, BIDmonth, BIDday As UShort

    Public BOCbidnamelen As UShort
    Public BOCbidnameStr As String
    Public BOCcapa As UShort
    Public BOCbatype As UShort
    Public BOCnumcell As UShort
    Public BOCdischarged As UShort
    Public BOCcvsA As UShort
    Public BOCcvsB As UShort
    Public BOCcvlimit As UShort
    Public BOCubatlimit As UShort
    Public BOCcapalimit As UShort
    Private BOCts1, BOCts2, BOCts3 As UShort
    Private BOCyear, BOCmonth, BOCday, BOChour, BOCmin, BOCsec As UShort
    Public BOCcycles As UShort
    Private BOCBIDchargedcopy As UShort
    Public BIDdate As String
    Public BOCtimestamp As String

    Public aliveCtr As UShort
    Private PlocCtr As UShort
    ''' <summary>
    ''' Ploc holds Integer X and Y, but Pleft and Ptop are UShort, so a negative coordinate fits in
    ''' Ploc but cannot go into them. For example, X = -1200 for a window left of the main screen
    ''' throws OverflowException under default overflow checking.
    ''' </summary>
    Public Ploc As Point
    Public Pleft As UShort
    Public Ptop As UShort

    Private npoles As UInteger
    Private tpinion As Integer
    ''' <summary>
    ''' The fields typed Object start as Nothing and hold any number boxed. Reading one back as a
    ''' number needs a conversion such as CInt, and CInt(Nothing) gives 0.
    ''' </summary>
    Private justreading_tpinion As Object
    Private tgear As Object
    Private justreading_tgear As Object
    Private hzr01val As Object
    Private justreading_hzr01val As Object
    Private hzr001val As Integer
    Private justreading_hzr001val As Object
    Private r1v As Object
    Private r01v As Object
    Private justreading_r01v As Object
    Private r001v As Object
    Private justreading_r001v As Object

    Private R2SN As UInteger
    Private S32hwVersion As UShort
    Private S32hwVersionStr As String
    Private BLversionStr As String
    Private BeepCtr As UShort

    Private Limot As UShort
    Private ESCtype As UShort
    Private TELtype As UShort

    Private Lvolt1, Lvolt2 As UShort

    Private Mpoles As UShort
    Private ratiotype As UShort
    Private ratio As UShort
    Private ratio0, ratio1 As UShort
    Private LogStop As UShort
    Private Lcap As UShort
    Private Lubat As UShort
    Private Ltfet As UShort
    Private Ltbec As UShort
    Private Lt1Max As UShort
    Private Lt1Sign As UShort
    Private Lt1Min As UShort
    Private Lt2Max As UShort
    Private Lt2Sign As UShort
    Private Lt2Min As UShort
    Private Lt3Max As UShort
    Private Lt3Sign As UShort
    Private Lt3Min As UShort
    Private LerpmMin As UShort
    Private LerpmMax As UShort
    Public LerpmMinP As UShort
    Public LerpmMaxP As UShort
    Private imotcalval As Integer
    Private Aline As UShort
    Private Atype As UShort
    Private BOX As UShort
    Private PCAL As UShort
    Private PPR As UShort
    Private PPRm As UShort
    Private TELmodifier As UShort
    Private hottsens As UShort
    Private jEXvar As UShort
    Public TMV, CMV, OOB, OOIRD As UShort
    Private AH2ena As UShort
    Private AH3ena As UShort
    Private setupname As String
    Private enabler As UShort

    Private ESCleft As Integer
    ''' <summary>
    ''' The shared As clause makes every name on this line an Integer, so these position values may
    ''' be negative, unlike the UShort Pleft and Ptop.
    ''' </summary>
    Private ESCtop, TELleft, TELtop, DISleft, DIStop, SENSORleft, SENSORtop, ALARMleft, ALARMtop, ALARMLINESleft, ALARMLINEStop As Integer
    Private ESCFCFormCopyEN As ESCdataInfoEN
    Private ESCFCFormCopyDE As ESCdataInfoDE

    Private ProxyFormCopy As Proxy

    ''' <summary>
    ''' These connection settings are Public fields, so any code that holds the form can read or
    ''' replace them directly without going through a property.
    ''' </summary>
    Public RC As Boolean
    Public ServerAddr As String
    Public PortNumber As Integer
    Public authON As Boolean
    Public UserName As String
    Public Password As String

    Private voltDiv As UShort
    Private voltDiv2 As UShort
    Private lt1MaxlastPT As UShort
    Public extMBstr As String
    Private oldtmpMPX As UShort
    Private tmpMPX As UShort
    Private MPXslot As UShort

    ''' <summary>
    ''' All six DevFW flags start as False.
    ''' </summary>
    Private DevFW As Boolean
    Private DevFW2 As Boolean
    Private DevFW3 As Boolean
    Private DevFW4 As Boolean
    Private DevFW5 As Boolean
    Private DevFW6 As Boolean
    ''' <summary>
    ''' Color is a structure, so until it is assigned, diagbackcolor equals Color.Empty and is not a
    ''' visible color.
    ''' </summary>
    Public diagbackcolor As Color

    Public BOCsetup1 As Byte

    'Drag Mode
    ''' <summary>
    ''' TZ is a signed Short, so negative values fit here and in MDdeg and MDdegrees. MDmin is a
    ''' UShort and cannot hold a negative value.
    ''' </summary>
    Private TZ As Short

    'SBUS manual positions
    ''' <summary>
    ''' s1 through s10 are Bytes with range 0 to 255. Under default overflow checking, assigning a
    ''' value outside that range throws OverflowException.
    ''' </summary>
    Private s1 As Byte
    Private s2 As Byte
    Private s3 As Byte
    Private s4 As Byte
    Private s5 As Byte
    Private s6 As Byte
    Private s7 As Byte
    Private s8 As Byte
    Private s9 As Byte
    Private s10 As Byte

    'FUT10

    'JETI I2C tester
    Private i2cslaveaddr As Byte
    Private i2cregaddr As Byte
    Private i2cnumberofbytes As Byte
    Private i2cMode As Byte

    'SRVIP
    Private srvipFormCopy As ServerIP
    ''' <summary>
    ''' All four names are String through the shared As clause, so a text value is not limited to
    ''' any numeric range.
    ''' </summary>
    Public srvIPo1, srvIPo2, srvIPo3, srvIPo4 As String

    Private Bv4HELPformCopy As Bv4HELP

    ''' <summary>
    ''' m_hWnd is a 64-bit Long, while the user32 declarations below use IntPtr, so a handle moved
    ''' between them needs an explicit conversion such as ToInt64 or New IntPtr.
    ''' </summary>
    Private m_hWnd As Long


    ''' <summary>
    ''' The Alias selects the ANSI entry MessageBoxA, and Declare marshals String arguments as ANSI
    ''' by default, so characters outside the system code page do not appear as typed. wType carries
    ''' the MB_ style flags, and the result is the ID of the pressed button, or 0 on failure.
    ''' </summary>
    Private Declare Function MessageBox Lib "user32" Alias "MessageBoxA" (ByVal hwnd As IntPtr, ByVal lpText As String, ByVal lpCaption As String, ByVal wType As Integer) As Integer
    ''' <summary>
    ''' Returns the active window attached to the calling thread's message queue, or a zero handle
    ''' if there is none; passing it as hwnd to MessageBox makes that window the box's owner.
    ''' </summary>
    Private Declare Function GetActiveWindow Lib "user32" () As IntPtr

#Region "FORM GARBAGE"

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a different control to
    ''' one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents FUTs8Button As Button
    Friend WithEvents FUTs7Button As Button
    Friend WithEvents FUTsensorHelpButton As Button
    Friend WithEvents ESCinfo As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GBi2ctester As GroupBox
    Friend WithEvents i2cAddSelRightShifted As NumericUpDown
    Friend WithEvents i2cAddSelRaw As NumericUpDown
    Friend WithEvents i2cButtonReadMultiByte2 As Button
    Friend WithEvents i2cButtonReadMultiByte As Button
    Friend WithEvents i2cButtonReadByte2 As Button
    Friend WithEvents i2cButtonReadByte As Button
    Friend WithEvents Label110 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents i2cNumBytes As NumericUpDown
    Friend WithEvents i2cGo As Button
    Friend WithEvents i2cRegAdd As NumericUpDown
    Friend WithEvents i2cEnableButton As Button
    Friend WithEvents Label112 As Label
    Friend WithEvents Label111 As Label
    Friend WithEvents R2specialButton As Button
    Friend WithEvents Label99 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents i2cLoopButton As Button
    Friend WithEvents Label115 As Label
    Friend WithEvents Label117 As Label
    Friend WithEvents Label116 As Label
    Friend WithEvents T18MZbutton As Button
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents srvIPbutton As Button
    Friend WithEvents S32webArrow As PictureBox
    Friend WithEvents P21CUT As PictureBox
    Friend WithEvents P22CUT As PictureBox
    Friend WithEvents Bv4Abutton As Button
    Friend WithEvents TestTxtBox As TextBox
    Friend WithEvents Bv4HelpButton As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents SBbutton As Button
#End Region

End Class
