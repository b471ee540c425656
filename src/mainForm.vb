' Holds the controls and working state of the main window: labels, text boxes, combo boxes and
' menu items for panel settings, arrays that group per-row controls into indexable sets, and
' fields for the serial link, data files, a pixel logo editor and a HID USB device. Because the
' class is Partial, every field here is shared with any other declaration of mainForm, so all of
' its methods read and write this same state. Every field starts at its type's default: Nothing
' for arrays, objects and strings, False for Booleans and 0 for numbers.
Imports HIDLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers attach through Handles clauses, and assigning a new control
    ''' to one of these fields moves those handlers from the old control to the new one.
    ''' </summary>
    Friend WithEvents LaTradeCode As System.Windows.Forms.Label
    Friend WithEvents TBSpeech As System.Windows.Forms.TextBox
    Friend WithEvents LaSpeech As System.Windows.Forms.Label
    Friend WithEvents TBLogo2 As System.Windows.Forms.TextBox
    Friend WithEvents LaLogo2 As System.Windows.Forms.Label
    Friend WithEvents TBLogo1 As System.Windows.Forms.TextBox
    Friend WithEvents LaLogo1 As System.Windows.Forms.Label
    Friend WithEvents TBLock As System.Windows.Forms.TextBox
    Friend WithEvents LaLock As System.Windows.Forms.Label
    Friend WithEvents CBSpeechPlayback As System.Windows.Forms.ComboBox
    Friend WithEvents LaSpeechPlayback As System.Windows.Forms.Label
    Friend WithEvents CBDoorNo As System.Windows.Forms.ComboBox
    Friend WithEvents LaDoorNo As System.Windows.Forms.Label
    Friend WithEvents CBMasterSlave As System.Windows.Forms.ComboBox
    Friend WithEvents LaMasterSlave As System.Windows.Forms.Label
    Friend WithEvents CBDoorMode As System.Windows.Forms.ComboBox
    Friend WithEvents LaDoorMode As System.Windows.Forms.Label
    Friend WithEvents CBSeries As System.Windows.Forms.ComboBox
    Friend WithEvents LaSeries As System.Windows.Forms.Label
    Friend WithEvents CBLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents LaLanguage As System.Windows.Forms.Label
    Friend WithEvents CBRingTime As System.Windows.Forms.ComboBox
    Friend WithEvents LaRingTime As System.Windows.Forms.Label
    Friend WithEvents ByNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ByApartmentNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenRecentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The five numbered items mnuOR1 to mnuOR5 are separate fields rather than an array, so code
    ''' that touches all five has to name each one.
    ''' </summary>
    Friend WithEvents mnuOR1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOR2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOR3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOR4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOR5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2400 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RemoveLettersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAutoFillName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApartmentNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromMemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripComboBox and ToolStripTextBox fields such as FromMemApt, ToMemApt, FromAptNo and
    ''' the ID and block pairs below are inputs hosted inside a tool strip rather than placed on the
    ''' form surface.
    ''' </summary>
    Friend WithEvents FromMemApt As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToMemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToMemApt As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FromAptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhoneIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlockIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromAptNo As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents OddsOrEvensOnlyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromMemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromMemID As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToMemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToMemID As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FirstID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstPhoneID As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents StartIDFillToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromMemToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FromMemBlock As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToMemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToMemBlock As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents BlockIDToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoBlockID As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents StartBlockFillToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' RFID_Rec, like every String field here, is Nothing until it is assigned.
    ''' </summary>
    Private RFID_Rec As String
    Public CST2210_998 As Boolean

    Public Debug_EN As Boolean
    Public fVXSerial As VXSerial                                'Serial class for communications
    ''' <summary>
    ''' fVXDatFiles and fVXSettings share the type VXdatFiles but are separate fields, so each can
    ''' hold its own instance.
    ''' </summary>
    Private fVXDatFiles As VXdatFiles
    Private fVXSettings As VXdatFiles
    Public bypassSearch As Boolean                                      'To force an equate to occur
    Private softwareUpdateEnd As Boolean
    '
    'Array for all visible/invisible controls on the main form.
    '
    Private IDTB() As TextBox
    ''' <summary>
    ''' These TextBox arrays are declared without bounds, so their length is fixed when they are
    ''' allocated, and indexing one while it is still Nothing raises NullReferenceException.
    ''' </summary>
    Private AptNoTB() As TextBox
    Private PhoneIDTB() As TextBox
    Private BlockIDTB() As TextBox
    Private AccessCodeTB() As TextBox
    Private NameTB() As TextBox
    Private FloorTB() As TextBox

    Private AptEnabled() As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' There are sixteen separate arrays, LiftDoor1 to LiftDoor16, instead of one two-dimensional
    ''' array, so a loop over all sixteen has to reference each field by name.
    ''' </summary>
    Private LiftDoor1() As System.Windows.Forms.CheckBox
    Private LiftDoor2() As System.Windows.Forms.CheckBox
    Private LiftDoor3() As System.Windows.Forms.CheckBox
    Private LiftDoor4() As System.Windows.Forms.CheckBox
    Private LiftDoor5() As System.Windows.Forms.CheckBox
    Private LiftDoor6() As System.Windows.Forms.CheckBox
    Private LiftDoor7() As System.Windows.Forms.CheckBox
    Private LiftDoor8() As System.Windows.Forms.CheckBox
    Private LiftDoor9() As System.Windows.Forms.CheckBox
    Private LiftDoor10() As System.Windows.Forms.CheckBox
    Private LiftDoor11() As System.Windows.Forms.CheckBox
    Private LiftDoor12() As System.Windows.Forms.CheckBox
    Private LiftDoor13() As System.Windows.Forms.CheckBox
    Private LiftDoor14() As System.Windows.Forms.CheckBox
    Private LiftDoor15() As System.Windows.Forms.CheckBox
    Private LiftDoor16() As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The Code and Prox arrays group several control types under a shared prefix, and elements at
    ''' the same index across one prefix only line up if every array of that prefix is allocated to
    ''' the same length.
    ''' </summary>
    Private CodeID() As TextBox
    Private CodeUser() As ComboBox
    Private CodeCode() As TextBox
    Private CodeEnable() As CheckBox
    Private CodeApt() As Label
    Private CodeClear() As Button
    Private ProxID() As TextBox
    Private ProxUser() As ComboBox
    Private ProxCodeU() As TextBox
    Private ProxCodeL() As TextBox
    Private ProxEnable() As CheckBox

    Private ProxW26() As Label
    Private ProxCardNo() As TextBox
    Private ProxFobRead() As Button
    Private ProxApt() As Label
    Private ProxAccessCode() As TextBox

    Private ProxClear() As Button
    Private ProxUserText() As TextBox

    Private MasterCode As String
    ''' <summary>
    ''' Until a value is stored, this is 0, so any comparison against a version number made earlier
    ''' sees 0.
    ''' </summary>
    Private firmwareVersion As Integer                                  'Allows us to check what sort of features are available on the connected panel

    ''' <summary>
    ''' PanelType is a private Integer, while SystemType is Public, so code outside the form can
    ''' read and change it.
    ''' </summary>
    Private PanelType As Integer
    Public SystemType As String

    ' =============================================
    ' ===== Variables for logo editor mode ========
    ' =============================================

    Private DisabledForms As Boolean
    ''' <summary>
    ''' Logo editing state comes in three matching sets, the plain one plus the _H and _V sets, each
    ''' with a Boolean pixel array, a backup array, a mouse-down flag, the last pixel value and
    ''' start and last mouse coordinates.
    ''' </summary>
    Private Logo1Pixels() As Boolean
    ''' <summary>
    ''' A backup only preserves pixels if it is a separate array, because assigning one array field
    ''' to another makes both point at the same Boolean array.
    ''' </summary>
    Private Logo1PixelsBackup() As Boolean
    ''' <summary>
    ''' A Bitmap holds GDI+ resources, so replacing it without calling Dispose leaves the old one to
    ''' be released by the finalizer.
    ''' </summary>
    Private Logo1Image As Bitmap
    Private LogoFilePath As String
    Private MouseDownNow As Boolean
    Private LastPixelWas As Integer
    Private PBMouseStartX, PBMouseStartY As Integer
    Private PBMouseLastX, PBMouseLastY As Integer

    Private Logo1HorizontalPixels() As Boolean
    Private Logo1PixelsBackup_H() As Boolean
    Private MouseDownNow_H As Boolean
    Private LastPixelWas_H As Integer
    Private PBMouseStartX_H, PBMouseStartY_H As Integer
    Private PBMouseLastX_H, PBMouseLastY_H As Integer

    Private Logo1VerticalPixels() As Boolean
    Private Logo1PixelsBackup_V() As Boolean
    Private MouseDownNow_V As Boolean
    Private LastPixelWas_V As Integer
    Private PBMouseStartX_V, PBMouseStartY_V As Integer
    Private PBMouseLastX_V, PBMouseLastY_V As Integer

    ' ==============================
    ' Global Variables for USB Send
    ' ==============================

    Private HidDeviceList() As HidDevice
    ''' <summary>
    ''' HidPIC18 is a single HidDevice kept apart from the HidDeviceList array, with PIC18Detected
    ''' starting False.
    ''' </summary>
    Private HidPIC18 As HidDevice
    Private PIC18Detected As Boolean
    ''' <summary>
    ''' InData and OutData have no fixed length until allocated, and writing past their length
    ''' raises IndexOutOfRangeException.
    ''' </summary>
    Private InData() As Byte
    Private OutData() As Byte
    ''' <summary>
    ''' With integer overflow checks on, a sum such as 250 + 10 = 260 stored into this Byte raises
    ''' OverflowException, so a running total stays in 0 to 255 only if each step is reduced into
    ''' that range.
    ''' </summary>
    Private WriteChecksum As Byte                           'Main Write Checksum used for entire message

    ''' <summary>
    ''' cardType, UIDlen, SAK and the NUID fields are single Bytes, each limited to 0 to 255.
    ''' </summary>
    Private cardType As Byte
    Private UIDlen As Byte
    Private SAK As Byte
    Private NUID_Lo As Byte
    Private NUID_Hi As Byte
    Private NUID_Hr As Byte
    Private NUID_Hs As Byte
    Private UID() As Byte
    Private CL1() As Byte                                   'Cascade level 1 ID
    ''' <summary>
    ''' CL2 and CL3 are unbounded Byte arrays declared the same way as CL1.
    ''' </summary>
    Private CL2() As Byte
    Private CL3() As Byte

    Private NumericVID As Integer
    Private NumericPID As Integer

    ''' <summary>
    ''' This is held as a String, not a Control reference, so any matching against controls has to
    ''' be done by text.
    ''' </summary>
    Private TBPreviousFocus As String                       'Remember which control last had focus on main form
    Private UploadWordDelay As Integer

    Private ApartmentNameChange As Boolean

    ' ============================
    ' For label scrolling (4312)
    ' ============================
    Private ScrollingProcess As Boolean

    Private NoCommMessage As Boolean

End Class
