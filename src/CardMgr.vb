Imports System.IO.Ports
Imports System.Threading
Imports System.Text.RegularExpressions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CardMgr
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents PollDebugButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LastDate_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ClearAllBtn As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents CardGroupBx As System.Windows.Forms.GroupBox
    Friend WithEvents LED1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PhoneMTB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents YouthChBx As System.Windows.Forms.CheckBox
    Friend WithEvents FindCust As System.Windows.Forms.Button
    Friend WithEvents MoneyTB As System.Windows.Forms.TextBox
    Friend WithEvents MoneyEnCHBX As System.Windows.Forms.CheckBox
    Friend WithEvents DollarLabel As System.Windows.Forms.Label
    Friend WithEvents PinBtn As System.Windows.Forms.Button
    Friend WithEvents ShowTargetLable As System.Windows.Forms.Label
    Friend WithEvents TitleBroken As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ShowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FreeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FreeLable As System.Windows.Forms.Label
    Friend WithEvents CalcPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents OnTabGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents CalcExtraLabel As System.Windows.Forms.Label

    'Variables used in serial port communications.
    Private TXArray(64) As Char
    ''' <summary>
    ''' Like TXArray above, these buffers hold 65 elements each, indices 0 to 64.
    ''' </summary>
    Private RXArray(64) As Char
    Private NumArray(64) As Byte

    ''' <summary>
    ''' VB array bounds are upper indices, so SectorRa holds 49 bytes (0 to &amp;H30) and blockdata
    ''' holds 17 bytes (0 to &amp;H10).
    ''' </summary>
    Private SectorRa(&H30) As Byte
    Private blockdata(&H10) As Byte

    ''' <summary>
    ''' As a Byte, msglen tops out at 255, and adding past that throws OverflowException.
    ''' </summary>
    Private msglen As Byte = &H0
    Private cmd_group As Byte
    Private cmd_index As Byte
    Private rx_flag As Boolean = False

    Private PN532_errflag As Boolean = False

    Private suppresserr As Boolean = False

    Private maifare_in As Boolean = False
    Private nosound As Boolean = False
    ''' <summary>
    ''' The path is built once from the executable's folder at construction. The field is Public, so
    ''' other code can point the recent-activity file elsewhere before it is read or written.
    ''' </summary>
    Public RecentfileWithPath As String = Application.StartupPath & "\RecentActive.txt"
    Private ActiveStr As String = ""   '20121218
    Private LogStr As String = ""
    Private UID As String
    Private PIN As String

    Private BlockAdd As Byte

    Private Sector As Byte
    ''' <summary>
    ''' Field initializers run once, in declaration order, when the form is built. Sector is still 0
    ''' at that point, so StartAdd starts as 0 and EndAdd as 2, and neither follows a later change
    ''' to Sector. With Sector = 1 the same formulas would give 4 and 6.
    ''' </summary>
    Private StartAdd As Byte = Sector * 4
    ''' <summary>
    ''' The result must fit a Byte. A Sector of 64 or more gives 258 or more, and the conversion
    ''' then throws OverflowException.
    ''' </summary>
    Private EndAdd As Byte = (Sector * 4) + 2
    Private ReleaseMode As Byte
    Private lastgameindex As Byte

    Private number_of_ports As Integer = 0
    Private rx_character As Integer = 0


    Private Balance As Integer
    Private NewBalance As Integer
    Private PaidShots As Integer
    Private UsedShots As Integer

    Private clearallf As Boolean = False            '20121218
    Private SellClearF As Boolean = True            '20121218

    Private PollFlag As Boolean = False
    Private WriteFlag As Boolean = False
    Private EraseFlag As Boolean = False
    Private noread_flag As Boolean = False

    Private EnDis As Boolean = False
    Private NameFlag As Boolean = False

    Private rsps_toflag As Boolean = False
    Private portgone As Boolean = False

    Private logflag As Boolean = False

    Public readonly_flag As Boolean = False
    Public voicecard As Boolean = False

    Private discountflag As Boolean = False

    Private freeflag As Boolean = True

    Public PWOK As Boolean = False       '0000? for disabling Calc after entering  20140315
    Public MaxSell As Integer            '1=voice    3= tm    7= manager    15=admin      30 beta
                                        ' 32,768 (2^15) --can take people to 65,534 (2^16)
    Public InitSector As Byte   '1= CUs     2=TM
    Public GameMode As Byte = 0 '0= trap     1= skeet   box
    Public TargetPrice As Double

    Public uniflag As Boolean = False
    '==========================================================================================================

    Const no As Boolean = False
    Const yes As Boolean = True

    Const T1_SHORT_INTERVAL As Double = 200
    Const T1_LONG_INTERVAL As Double = 400

    ''' NFC Constants ''' These descriptions are from documentation accompanying the JD-532 RFID board.

    'Set what general commands the function is called to. 

    Const CMD_INIAT As Byte = &H69            'InitList + List ISO 14443-3 card. Start encryption 
    Const INPASSIVE As Byte = &H0             'InPassive
    Const TGRELEASE As Byte = &H1             'TG Release Command group
    Const CMD_MIFAR As Byte = &H6D            'Mifare Family.
    Const BLK_AUTH As Byte = &H0
    Const BLK_READ As Byte = &H1
    Const BLK_WRIT As Byte = &H2
    Const BLK_VALU As Byte = &H3
    Const CMD_OTHER As Byte = &H6F            'Other - Only used to list card.

    'Powerup or init 
    Const PN532_PWRUP As Byte = &H0            'Powerup or init
    Const PN532_INIAT As Byte = &H1            'Possibly also good for PN532_PWRUP - Not sure???
    Const PN532_PWRDN As Byte = &H2            'Only used for power-down after listing/releasing the card.

    'MIFAR Key Specifier 
    Const KEY_A As Byte = &H0

    ' Error check definitions 
    Const OK_MSG As Byte = &H4B
    Const ERR_HDR As Byte = &H23

    Const CUST_SECTOR As Byte = &H1

    ''' <summary>
    ''' This port is created with SerialPort defaults when the form is constructed, so PortName and
    ''' the line settings must be set before Open. Its DataReceived and ErrorReceived events are
    ''' raised on a thread-pool thread, so handlers must marshal through Invoke before touching any
    ''' control.
    ''' </summary>
    Private WithEvents COMPort As New SerialPort()
    
    Const WRITEREGISTER As Integer = &H8                  'Write to the NFC
    Const SAMCONFIGURATION As Integer = &H14              'SAM Configuration. Useful. See datasheet. Principally handles easy 'roll-ups'. 
    Const RFCONFIGURATION As Integer = &H32               'RF Configuration.

    Const INLISTPASSIVETARGET As Integer = &H4A           'This finds all (L1-L4) targets.
    Const INDATAEXCHANGE As Integer = &H40                'This allows you to do specific, lower-level communications on a specific L1-L4 target (tag).

    ''' <summary>
    ''' AUTHENTICATION has the same value as SAMCONFIGURATION (&amp;H14), and NOACK has the same
    ''' value as INDATAEXCHANGE (&amp;H40). A received byte can only be matched to one of these
    ''' names by where it falls in the exchange.
    ''' </summary>
    Const AUTHENTICATION As Integer = &H14                'Perform layer-3 Authentication
    Const NOACK As Integer = &H40                         'No Acknowlegement
    Const TIMEOUT As Integer = &H80                       'NFC Read Timeout
    Const LCS As Integer = &H30                           'COMM ACK
    Const DCS As Integer = &H31                           'COMM NAK
    Const STNTHAX As Integer = &H3F                       'Error message from NFC
    '==========================================================================================================

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no components, which is why it is
        ' checked first.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Form release its resources even if disposing the designer
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
