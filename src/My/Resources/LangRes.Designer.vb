Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class LangRes

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("VX2X02PC.LangRes", GetType(LangRes).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property About() As String
            Get
                Return ResourceManager.GetString("About", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AboutSoftware() As String
            Get
                Return ResourceManager.GetString("AboutSoftware", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccessCode() As String
            Get
                Return ResourceManager.GetString("AccessCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AdminCode() As String
            Get
                Return ResourceManager.GetString("AdminCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Alarms() As String
            Get
                Return ResourceManager.GetString("Alarms", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property American() As String
            Get
                Return ResourceManager.GetString("American", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ApartmentNo() As String
            Get
                Return ResourceManager.GetString("ApartmentNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Apartments() As String
            Get
                Return ResourceManager.GetString("Apartments", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AptNo() As String
            Get
                Return ResourceManager.GetString("AptNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoAptNoError() As String
            Get
                Return ResourceManager.GetString("AutoAptNoError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoAptNoError1() As String
            Get
                Return ResourceManager.GetString("AutoAptNoError1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoBlockError() As String
            Get
                Return ResourceManager.GetString("AutoBlockError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoFill() As String
            Get
                Return ResourceManager.GetString("AutoFill", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoFillCheck() As String
            Get
                Return ResourceManager.GetString("AutoFillCheck", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoFloorError() As String
            Get
                Return ResourceManager.GetString("AutoFloorError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoNameError() As String
            Get
                Return ResourceManager.GetString("AutoNameError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoPhoneIDError() As String
            Get
                Return ResourceManager.GetString("AutoPhoneIDError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AutoPhoneIDError1() As String
            Get
                Return ResourceManager.GetString("AutoPhoneIDError1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux1Mode() As String
            Get
                Return ResourceManager.GetString("Aux1Mode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux1Text() As String
            Get
                Return ResourceManager.GetString("Aux1Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux2Mode() As String
            Get
                Return ResourceManager.GetString("Aux2Mode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux2Text() As String
            Get
                Return ResourceManager.GetString("Aux2Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux3Mode() As String
            Get
                Return ResourceManager.GetString("Aux3Mode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux3Text() As String
            Get
                Return ResourceManager.GetString("Aux3Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux4Mode() As String
            Get
                Return ResourceManager.GetString("Aux4Mode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux4Text() As String
            Get
                Return ResourceManager.GetString("Aux4Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux5Mode() As String
            Get
                Return ResourceManager.GetString("Aux5Mode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aux5Text() As String
            Get
                Return ResourceManager.GetString("Aux5Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuxOMode() As String
            Get
                Return ResourceManager.GetString("AuxOMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuxOTime() As String
            Get
                Return ResourceManager.GetString("AuxOTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BAL() As String
            Get
                Return ResourceManager.GetString("BAL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Baud() As String
            Get
                Return ResourceManager.GetString("Baud", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BellUser() As String
            Get
                Return ResourceManager.GetString("BellUser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BlockID() As String
            Get
                Return ResourceManager.GetString("BlockID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Button() As String
            Get
                Return ResourceManager.GetString("Button", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByAddress() As String
            Get
                Return ResourceManager.GetString("ByAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByApt() As String
            Get
                Return ResourceManager.GetString("ByApt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByAptNo() As String
            Get
                Return ResourceManager.GetString("ByAptNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByName() As String
            Get
                Return ResourceManager.GetString("ByName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ByNameorAptNo() As String
            Get
                Return ResourceManager.GetString("ByNameorAptNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BypassDeviceSearch() As String
            Get
                Return ResourceManager.GetString("BypassDeviceSearch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Byte2() As String
            Get
                Return ResourceManager.GetString("Byte2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Byte3() As String
            Get
                Return ResourceManager.GetString("Byte3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Byte4() As String
            Get
                Return ResourceManager.GetString("Byte4", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CallingMode() As String
            Get
                Return ResourceManager.GetString("CallingMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CallingTime() As String
            Get
                Return ResourceManager.GetString("CallingTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cancel() As String
            Get
                Return ResourceManager.GetString("Cancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CardNo() As String
            Get
                Return ResourceManager.GetString("CardNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckConnection() As String
            Get
                Return ResourceManager.GetString("CheckConnection", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Checking() As String
            Get
                Return ResourceManager.GetString("Checking", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Checkingforconnecteddevices() As String
            Get
                Return ResourceManager.GetString("Checkingforconnecteddevices", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Checkingforupdates() As String
            Get
                Return ResourceManager.GetString("Checkingforupdates", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckMaster() As String
            Get
                Return ResourceManager.GetString("CheckMaster", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CheckTimeDate() As String
            Get
                Return ResourceManager.GetString("CheckTimeDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Clear() As String
            Get
                Return ResourceManager.GetString("Clear", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Code() As String
            Get
                Return ResourceManager.GetString("Code", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CodedAccess() As String
            Get
                Return ResourceManager.GetString("CodedAccess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CODES() As String
            Get
                Return ResourceManager.GetString("CODES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Combined() As String
            Get
                Return ResourceManager.GetString("Combined", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ComLost() As String
            Get
                Return ResourceManager.GetString("ComLost", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CommPort() As String
            Get
                Return ResourceManager.GetString("CommPort", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CommPortError() As String
            Get
                Return ResourceManager.GetString("CommPortError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Communication() As String
            Get
                Return ResourceManager.GetString("Communication", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CompMode() As String
            Get
                Return ResourceManager.GetString("CompMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Concierge() As String
            Get
                Return ResourceManager.GetString("Concierge", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConnectedTo() As String
            Get
                Return ResourceManager.GetString("ConnectedTo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Connecting() As String
            Get
                Return ResourceManager.GetString("Connecting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CreatedOK() As String
            Get
                Return ResourceManager.GetString("CreatedOK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Croatian() As String
            Get
                Return ResourceManager.GetString("Croatian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Czech() As String
            Get
                Return ResourceManager.GetString("Czech", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Danish() As String
            Get
                Return ResourceManager.GetString("Danish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DateFormat() As String
            Get
                Return ResourceManager.GetString("DateFormat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Delete() As String
            Get
                Return ResourceManager.GetString("Delete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteAllTen() As String
            Get
                Return ResourceManager.GetString("DeleteAllTen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Detected() As String
            Get
                Return ResourceManager.GetString("Detected", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeviceID() As String
            Get
                Return ResourceManager.GetString("DeviceID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeviceSetTimeDate() As String
            Get
                Return ResourceManager.GetString("DeviceSetTimeDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeviceSetTradeEnd() As String
            Get
                Return ResourceManager.GetString("DeviceSetTradeEnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeviceSetTradeStart() As String
            Get
                Return ResourceManager.GetString("DeviceSetTradeStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeviceTimeDate() As String
            Get
                Return ResourceManager.GetString("DeviceTimeDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeviceTradeEnd() As String
            Get
                Return ResourceManager.GetString("DeviceTradeEnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeviceTradeStart() As String
            Get
                Return ResourceManager.GetString("DeviceTradeStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DIPS() As String
            Get
                Return ResourceManager.GetString("DIPS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DirectCall() As String
            Get
                Return ResourceManager.GetString("DirectCall", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Disabled() As String
            Get
                Return ResourceManager.GetString("Disabled", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisableDoorCall() As String
            Get
                Return ResourceManager.GetString("DisableDoorCall", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisableDoorCall1() As String
            Get
                Return ResourceManager.GetString("DisableDoorCall1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DisplayText() As String
            Get
                Return ResourceManager.GetString("DisplayText", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DoorCommand() As String
            Get
                Return ResourceManager.GetString("DoorCommand", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DoorMode() As String
            Get
                Return ResourceManager.GetString("DoorMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DoorNo() As String
            Get
                Return ResourceManager.GetString("DoorNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Down() As String
            Get
                Return ResourceManager.GetString("Down", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Download() As String
            Get
                Return ResourceManager.GetString("Download", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadAll() As String
            Get
                Return ResourceManager.GetString("DownloadAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadApartments() As String
            Get
                Return ResourceManager.GetString("DownloadApartments", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadCodes() As String
            Get
                Return ResourceManager.GetString("DownloadCodes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadError() As String
            Get
                Return ResourceManager.GetString("DownloadError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadError1() As String
            Get
                Return ResourceManager.GetString("DownloadError1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadErrorQ() As String
            Get
                Return ResourceManager.GetString("DownloadErrorQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Downloading() As String
            Get
                Return ResourceManager.GetString("Downloading", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadingCodes() As String
            Get
                Return ResourceManager.GetString("DownloadingCodes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadingLift() As String
            Get
                Return ResourceManager.GetString("DownloadingLift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadingProx() As String
            Get
                Return ResourceManager.GetString("DownloadingProx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadIntProx() As String
            Get
                Return ResourceManager.GetString("DownloadIntProx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadLogo() As String
            Get
                Return ResourceManager.GetString("DownloadLogo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DownloadProx() As String
            Get
                Return ResourceManager.GetString("DownloadProx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Draw() As String
            Get
                Return ResourceManager.GetString("Draw", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DrawBox() As String
            Get
                Return ResourceManager.GetString("DrawBox", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DST() As String
            Get
                Return ResourceManager.GetString("DST", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Dutch() As String
            Get
                Return ResourceManager.GetString("Dutch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditCardNo() As String
            Get
                Return ResourceManager.GetString("EditCardNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditMode() As String
            Get
                Return ResourceManager.GetString("EditMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditSiteuser() As String
            Get
                Return ResourceManager.GetString("EditSiteuser", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EN() As String
            Get
                Return ResourceManager.GetString("EN", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Enable() As String
            Get
                Return ResourceManager.GetString("Enable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Enabled() As String
            Get
                Return ResourceManager.GetString("Enabled", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnableTrade() As String
            Get
                Return ResourceManager.GetString("EnableTrade", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property English() As String
            Get
                Return ResourceManager.GetString("English", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnterFlat() As String
            Get
                Return ResourceManager.GetString("EnterFlat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnterMaster() As String
            Get
                Return ResourceManager.GetString("EnterMaster", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Erase1() As String
            Get
                Return ResourceManager.GetString("Erase1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EraseBox() As String
            Get
                Return ResourceManager.GetString("EraseBox", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error1() As String
            Get
                Return ResourceManager.GetString("Error1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorDeviceTimeDate() As String
            Get
                Return ResourceManager.GetString("ErrorDeviceTimeDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorDeviceTrade() As String
            Get
                Return ResourceManager.GetString("ErrorDeviceTrade", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorSendRequest() As String
            Get
                Return ResourceManager.GetString("ErrorSendRequest", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property European() As String
            Get
                Return ResourceManager.GetString("European", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Exit1() As String
            Get
                Return ResourceManager.GetString("Exit1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property External() As String
            Get
                Return ResourceManager.GetString("External", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Female() As String
            Get
                Return ResourceManager.GetString("Female", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property File() As String
            Get
                Return ResourceManager.GetString("File", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FileError() As String
            Get
                Return ResourceManager.GetString("FileError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FileNotSaved() As String
            Get
                Return ResourceManager.GetString("FileNotSaved", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirmwareVersion() As String
            Get
                Return ResourceManager.GetString("FirmwareVersion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FirstPhoneID() As String
            Get
                Return ResourceManager.GetString("FirstPhoneID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlatNoSortError() As String
            Get
                Return ResourceManager.GetString("FlatNoSortError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FlatNoSortError1() As String
            Get
                Return ResourceManager.GetString("FlatNoSortError1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Floor() As String
            Get
                Return ResourceManager.GetString("Floor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FobAndCode() As String
            Get
                Return ResourceManager.GetString("FobAndCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FobFormat() As String
            Get
                Return ResourceManager.GetString("FobFormat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FobOrCode() As String
            Get
                Return ResourceManager.GetString("FobOrCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Format() As String
            Get
                Return ResourceManager.GetString("Format", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property French() As String
            Get
                Return ResourceManager.GetString("French", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FromAptNo() As String
            Get
                Return ResourceManager.GetString("FromAptNo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FromMem() As String
            Get
                Return ResourceManager.GetString("FromMem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GBRFID() As String
            Get
                Return ResourceManager.GetString("GBRFID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property German() As String
            Get
                Return ResourceManager.GetString("German", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GetTradeEnd() As String
            Get
                Return ResourceManager.GetString("GetTradeEnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GetTradeStart() As String
            Get
                Return ResourceManager.GetString("GetTradeStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GoOnline() As String
            Get
                Return ResourceManager.GetString("GoOnline", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Hebrew() As String
            Get
                Return ResourceManager.GetString("Hebrew", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Home2Present() As String
            Get
                Return ResourceManager.GetString("Home2Present", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ImageError() As String
            Get
                Return ResourceManager.GetString("ImageError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ImportLogo() As String
            Get
                Return ResourceManager.GetString("ImportLogo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ImportOld() As String
            Get
                Return ResourceManager.GetString("ImportOld", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Individual() As String
            Get
                Return ResourceManager.GetString("Individual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info4284a() As String
            Get
                Return ResourceManager.GetString("Info4284a", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info4284b() As String
            Get
                Return ResourceManager.GetString("Info4284b", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info4284c() As String
            Get
                Return ResourceManager.GetString("Info4284c", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info4284d() As String
            Get
                Return ResourceManager.GetString("Info4284d", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info4384a() As String
            Get
                Return ResourceManager.GetString("Info4384a", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info4384b() As String
            Get
                Return ResourceManager.GetString("Info4384b", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info4384c() As String
            Get
                Return ResourceManager.GetString("Info4384c", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Info4384d() As String
            Get
                Return ResourceManager.GetString("Info4384d", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Information() As String
            Get
                Return ResourceManager.GetString("Information", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Internal() As String
            Get
                Return ResourceManager.GetString("Internal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Isolation() As String
            Get
                Return ResourceManager.GetString("Isolation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Italian() As String
            Get
                Return ResourceManager.GetString("Italian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Language() As String
            Get
                Return ResourceManager.GetString("Language", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Laof() As String
            Get
                Return ResourceManager.GetString("Laof", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LeadingZero() As String
            Get
                Return ResourceManager.GetString("LeadingZero", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Left() As String
            Get
                Return ResourceManager.GetString("Left", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Line1Text() As String
            Get
                Return ResourceManager.GetString("Line1Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Line2Text() As String
            Get
                Return ResourceManager.GetString("Line2Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Line3Text() As String
            Get
                Return ResourceManager.GetString("Line3Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Local() As String
            Get
                Return ResourceManager.GetString("Local", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LockCommand() As String
            Get
                Return ResourceManager.GetString("LockCommand", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LockTime() As String
            Get
                Return ResourceManager.GetString("LockTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LOGO() As String
            Get
                Return ResourceManager.GetString("LOGO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Logo1() As String
            Get
                Return ResourceManager.GetString("Logo1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Logo2() As String
            Get
                Return ResourceManager.GetString("Logo2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Main() As String
            Get
                Return ResourceManager.GetString("Main", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Male() As String
            Get
                Return ResourceManager.GetString("Male", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ManuallyConnect() As String
            Get
                Return ResourceManager.GetString("ManuallyConnect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Master() As String
            Get
                Return ResourceManager.GetString("Master", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MasterCode() As String
            Get
                Return ResourceManager.GetString("MasterCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MasterCodeIncorrect() As String
            Get
                Return ResourceManager.GetString("MasterCodeIncorrect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MasterCodeLA() As String
            Get
                Return ResourceManager.GetString("MasterCodeLA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MasterSlave() As String
            Get
                Return ResourceManager.GetString("MasterSlave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Mem() As String
            Get
                Return ResourceManager.GetString("Mem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MIC() As String
            Get
                Return ResourceManager.GetString("MIC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property mnuClose() As String
            Get
                Return ResourceManager.GetString("mnuClose", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Mode() As String
            Get
                Return ResourceManager.GetString("Mode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Name() As String
            Get
                Return ResourceManager.GetString("Name", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property New1() As String
            Get
                Return ResourceManager.GetString("New1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewVersion() As String
            Get
                Return ResourceManager.GetString("NewVersion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoComm() As String
            Get
                Return ResourceManager.GetString("NoComm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoCreate() As String
            Get
                Return ResourceManager.GetString("NoCreate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoCreate1() As String
            Get
                Return ResourceManager.GetString("NoCreate1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property None() As String
            Get
                Return ResourceManager.GetString("None", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoOpen() As String
            Get
                Return ResourceManager.GetString("NoOpen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoResponse() As String
            Get
                Return ResourceManager.GetString("NoResponse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NormalMode() As String
            Get
                Return ResourceManager.GetString("NormalMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Norwegian() As String
            Get
                Return ResourceManager.GetString("Norwegian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoSave() As String
            Get
                Return ResourceManager.GetString("NoSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NotDetected() As String
            Get
                Return ResourceManager.GetString("NotDetected", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OddsEvensOnly() As String
            Get
                Return ResourceManager.GetString("OddsEvensOnly", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Open() As String
            Get
                Return ResourceManager.GetString("Open", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenOK() As String
            Get
                Return ResourceManager.GetString("OpenOK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OpenRecent() As String
            Get
                Return ResourceManager.GetString("OpenRecent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Page() As String
            Get
                Return ResourceManager.GetString("Page", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Panel() As String
            Get
                Return ResourceManager.GetString("Panel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PanelDidNotRespond() As String
            Get
                Return ResourceManager.GetString("PanelDidNotRespond", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PanelIDsLift() As String
            Get
                Return ResourceManager.GetString("PanelIDsLift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PhoneID() As String
            Get
                Return ResourceManager.GetString("PhoneID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PhoneSeries() As String
            Get
                Return ResourceManager.GetString("PhoneSeries", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PleaseSave() As String
            Get
                Return ResourceManager.GetString("PleaseSave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PleaseWait() As String
            Get
                Return ResourceManager.GetString("PleaseWait", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Polish() As String
            Get
                Return ResourceManager.GetString("Polish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Port() As String
            Get
                Return ResourceManager.GetString("Port", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PortsUpdate() As String
            Get
                Return ResourceManager.GetString("PortsUpdate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Portugeuse() As String
            Get
                Return ResourceManager.GetString("Portugeuse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PresentCard() As String
            Get
                Return ResourceManager.GetString("PresentCard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Primarycamera() As String
            Get
                Return ResourceManager.GetString("Primarycamera", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Print() As String
            Get
                Return ResourceManager.GetString("Print", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Prox() As String
            Get
                Return ResourceManager.GetString("Prox", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProxAccess() As String
            Get
                Return ResourceManager.GetString("ProxAccess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProxCode() As String
            Get
                Return ResourceManager.GetString("ProxCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProxCodeAccess() As String
            Get
                Return ResourceManager.GetString("ProxCodeAccess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProxOverwrite() As String
            Get
                Return ResourceManager.GetString("ProxOverwrite", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProxUploadAll() As String
            Get
                Return ResourceManager.GetString("ProxUploadAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReaderOnly() As String
            Get
                Return ResourceManager.GetString("ReaderOnly", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReadFob() As String
            Get
                Return ResourceManager.GetString("ReadFob", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReadyToDownloadProx() As String
            Get
                Return ResourceManager.GetString("ReadyToDownloadProx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReadyToUploadProx() As String
            Get
                Return ResourceManager.GetString("ReadyToUploadProx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RefreshList() As String
            Get
                Return ResourceManager.GetString("RefreshList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Relay1Time() As String
            Get
                Return ResourceManager.GetString("Relay1Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Relay2Time() As String
            Get
                Return ResourceManager.GetString("Relay2Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Relay3Time() As String
            Get
                Return ResourceManager.GetString("Relay3Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Relay4Time() As String
            Get
                Return ResourceManager.GetString("Relay4Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Relay5Time() As String
            Get
                Return ResourceManager.GetString("Relay5Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Relay6Time() As String
            Get
                Return ResourceManager.GetString("Relay6Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Relay7Time() As String
            Get
                Return ResourceManager.GetString("Relay7Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Relay8Time() As String
            Get
                Return ResourceManager.GetString("Relay8Time", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RelayTimes() As String
            Get
                Return ResourceManager.GetString("RelayTimes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RemoveLetters() As String
            Get
                Return ResourceManager.GetString("RemoveLetters", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Reverse() As String
            Get
                Return ResourceManager.GetString("Reverse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RFIDEnabled() As String
            Get
                Return ResourceManager.GetString("RFIDEnabled", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Right() As String
            Get
                Return ResourceManager.GetString("Right", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RingTime() As String
            Get
                Return ResourceManager.GetString("RingTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Save() As String
            Get
                Return ResourceManager.GetString("Save", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveAs() As String
            Get
                Return ResourceManager.GetString("SaveAs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveBlockAs() As String
            Get
                Return ResourceManager.GetString("SaveBlockAs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveOK() As String
            Get
                Return ResourceManager.GetString("SaveOK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ScreenContrast() As String
            Get
                Return ResourceManager.GetString("ScreenContrast", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ScreenSwitch() As String
            Get
                Return ResourceManager.GetString("ScreenSwitch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ScreenSwitchTime() As String
            Get
                Return ResourceManager.GetString("ScreenSwitchTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SecurityLevel() As String
            Get
                Return ResourceManager.GetString("SecurityLevel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Series3000() As String
            Get
                Return ResourceManager.GetString("Series3000", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Series316X() As String
            Get
                Return ResourceManager.GetString("Series316X", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Series900() As String
            Get
                Return ResourceManager.GetString("Series900", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetDateTime() As String
            Get
                Return ResourceManager.GetString("SetDateTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetLanguage() As String
            Get
                Return ResourceManager.GetString("SetLanguage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetTimeDate() As String
            Get
                Return ResourceManager.GetString("SetTimeDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Settings() As String
            Get
                Return ResourceManager.GetString("Settings", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetTradeEnd() As String
            Get
                Return ResourceManager.GetString("SetTradeEnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SetTradeStart() As String
            Get
                Return ResourceManager.GetString("SetTradeStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SETUP() As String
            Get
                Return ResourceManager.GetString("SETUP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SiteCode() As String
            Get
                Return ResourceManager.GetString("SiteCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Slave() As String
            Get
                Return ResourceManager.GetString("Slave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Slovenian() As String
            Get
                Return ResourceManager.GetString("Slovenian", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Sort() As String
            Get
                Return ResourceManager.GetString("Sort", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SortWarning() As String
            Get
                Return ResourceManager.GetString("SortWarning", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Spanish() As String
            Get
                Return ResourceManager.GetString("Spanish", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Special() As String
            Get
                Return ResourceManager.GetString("Special", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SpeechPlayback() As String
            Get
                Return ResourceManager.GetString("SpeechPlayback", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SpeechTime() As String
            Get
                Return ResourceManager.GetString("SpeechTime", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Speed() As String
            Get
                Return ResourceManager.GetString("Speed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SPK() As String
            Get
                Return ResourceManager.GetString("SPK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SplashTitle() As String
            Get
                Return ResourceManager.GetString("SplashTitle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Standalone() As String
            Get
                Return ResourceManager.GetString("Standalone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Standard() As String
            Get
                Return ResourceManager.GetString("Standard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Start() As String
            Get
                Return ResourceManager.GetString("Start", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property StripAwayAptLetters() As String
            Get
                Return ResourceManager.GetString("StripAwayAptLetters", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SysDetect() As String
            Get
                Return ResourceManager.GetString("SysDetect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SysNotFound() As String
            Get
                Return ResourceManager.GetString("SysNotFound", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property System() As String
            Get
                Return ResourceManager.GetString("System", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Text() As String
            Get
                Return ResourceManager.GetString("Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TimeFormat() As String
            Get
                Return ResourceManager.GetString("TimeFormat", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Timeout() As String
            Get
                Return ResourceManager.GetString("Timeout", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Times() As String
            Get
                Return ResourceManager.GetString("Times", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TimeTrade() As String
            Get
                Return ResourceManager.GetString("TimeTrade", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ToMem() As String
            Get
                Return ResourceManager.GetString("ToMem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Trade() As String
            Get
                Return ResourceManager.GetString("Trade", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TradeCode() As String
            Get
                Return ResourceManager.GetString("TradeCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TradeEnd() As String
            Get
                Return ResourceManager.GetString("TradeEnd", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TradeStart() As String
            Get
                Return ResourceManager.GetString("TradeStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Transfer() As String
            Get
                Return ResourceManager.GetString("Transfer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Transfer1() As String
            Get
                Return ResourceManager.GetString("Transfer1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TryWake() As String
            Get
                Return ResourceManager.GetString("TryWake", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UnableToOpenPort() As String
            Get
                Return ResourceManager.GetString("UnableToOpenPort", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Up() As String
            Get
                Return ResourceManager.GetString("Up", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Upload() As String
            Get
                Return ResourceManager.GetString("Upload", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadAll() As String
            Get
                Return ResourceManager.GetString("UploadAll", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadApartments() As String
            Get
                Return ResourceManager.GetString("UploadApartments", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadBlock() As String
            Get
                Return ResourceManager.GetString("UploadBlock", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadCode() As String
            Get
                Return ResourceManager.GetString("UploadCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadError() As String
            Get
                Return ResourceManager.GetString("UploadError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadErrorQ() As String
            Get
                Return ResourceManager.GetString("UploadErrorQ", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Uploading() As String
            Get
                Return ResourceManager.GetString("Uploading", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadingApt() As String
            Get
                Return ResourceManager.GetString("UploadingApt", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadingCodes() As String
            Get
                Return ResourceManager.GetString("UploadingCodes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadingLift() As String
            Get
                Return ResourceManager.GetString("UploadingLift", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadingLiftFailed() As String
            Get
                Return ResourceManager.GetString("UploadingLiftFailed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadingLogo() As String
            Get
                Return ResourceManager.GetString("UploadingLogo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadingProx() As String
            Get
                Return ResourceManager.GetString("UploadingProx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadLogo() As String
            Get
                Return ResourceManager.GetString("UploadLogo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UploadProx() As String
            Get
                Return ResourceManager.GetString("UploadProx", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserCode() As String
            Get
                Return ResourceManager.GetString("UserCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserMem() As String
            Get
                Return ResourceManager.GetString("UserMem", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VA() As String
            Get
                Return ResourceManager.GetString("VA", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ver49Down() As String
            Get
                Return ResourceManager.GetString("Ver49Down", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ver57Up() As String
            Get
                Return ResourceManager.GetString("Ver57Up", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ver5To56() As String
            Get
                Return ResourceManager.GetString("Ver5To56", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ver69Down() As String
            Get
                Return ResourceManager.GetString("Ver69Down", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ver7Up() As String
            Get
                Return ResourceManager.GetString("Ver7Up", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Version() As String
            Get
                Return ResourceManager.GetString("Version", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FenmenexVX2x02() As String
            Get
                Return ResourceManager.GetString("FenmenexVX2x02", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VOLUMES() As String
            Get
                Return ResourceManager.GetString("VOLUMES", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VX2200Alpha() As String
            Get
                Return ResourceManager.GetString("VX2200Alpha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VX2200Graphical() As String
            Get
                Return ResourceManager.GetString("VX2200Graphical", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VX2x00Found() As String
            Get
                Return ResourceManager.GetString("VX2x00Found", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VX2x02PC() As String
            Get
                Return ResourceManager.GetString("VX2x02PC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Wiegand26() As String
            Get
                Return ResourceManager.GetString("Wiegand26", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Wiegand34() As String
            Get
                Return ResourceManager.GetString("Wiegand34", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property WiegandFormat() As String
            Get
                Return ResourceManager.GetString("WiegandFormat", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
