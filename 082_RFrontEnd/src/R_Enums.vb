''' <summary>
''' Which binding R_ServiceClientWrapper gives a client. The callers name the two kinds in
''' many ways; every name paired with a streaming client has the streaming value.
''' </summary>
Public Enum e_ServiceClientType
''' <summary>
''' All names from here to x86ClientService are 0 and all below are 1, so a client is regular or
''' streaming by value alone; with aliases, Enum.ToString may give any name of that value.
''' </summary>
RegularService = 0
Base = 0
Business = 0
BusinessEntity = 0
ClientService = 0
ClientType = 0
Connection = 0
[Default] = 0
Default_Type = 0
DesktopServiceClient = 0
DuplexServiceClient = 0
e_Base = 0
e_IRegularService = 0
e_ServiceClient = 0
e_ServiceClient_Deafult = 0
eService = 0
eserviceClient1 = 0
FortuneNormal = 0
FrontBack = 0
[Function] = 0
Handling = 0
HTTP = 0
Master = 0
Normal = 0
NormalClient = 0
NormalService = 0
ProxyClient = 0
R_Conventional = 0
R_Service = 0
R_ServiceDefault = 0
Regular = 0
RegularClient = 0
RegularServiceClient = 0
Self = 0
ServiceClient = 0
ServiceClientProduct = 0
ServiceClientTcp = 0
Standard = 0
StandardServiceClient = 0
SyncService = 0
WCF = 0
WcfClient = 0
WCFServiceClient = 0
x86ClientService = 0
AsyncService = 1
ClientServiceStream = 1
DirectConnect = 1
e_ServiceClient_Streaming = 1
e_Stream = 1
e_StreamingClient = 1
eserviceClient1StreamingFile = 1
eStreaming = 1
FortuneStream = 1
ProxyStreamingClient = 1
R_Streaming = 1
R_Streaming10002 = 1
R_StreamingService = 1
Stream = 1
StreamServiceModel = 1
StreamType = 1
Streaming = 1
StreamingClient = 1
StreamingClientProduct = 1
StreamingClientType = 1
StreamingService = 1
StreamingService_Type = 1
StreamingServiceClient = 1
WCFClientProvider = 1
WCFStreamingClient = 1
WCFStreamingClientProvider = 1
End Enum

''' <summary>
''' Lock and its aliases are 0, and Unlock and its aliases are 1; R_FormBase sends Unlock for each
''' conductor still in Edit when its form closes.
''' </summary>
Public Enum R_eLockUnlock
    Lock = 0
    LockRecord = 0
    R_Lock = 0
    eLock = 0
    Unlock = 1
    UnlockRecord = 1
    R_Unlock = 1
    eUnlock = 1
End Enum

''' <summary>Mode of a grid row: NoData when the grid is empty.</summary>
Public Enum R_eGridMode
    ''' <summary>
    ''' -1 keeps an empty grid apart from Normal and Display, which share 0; Add and Insert share 1.
    ''' </summary>
    NoData = -1
    Normal = 0
    Display = 0
    Add = 1
    Insert = 1
    Edit = 2
End Enum

''' <summary>
''' Normal grids add, edit and delete rows inline through their events; Navigator grids only
''' list and select; ReadOnly grids only list.
''' </summary>
Public Enum R_eGridType
    ''' <summary>
    ''' There are three kinds by value: 0 for everything from Normal to None, 1 from Navigator to
    ''' SimpleView, and 2 for ReadOnly and eReadOnly, which is bracketed because it is a keyword.
    ''' </summary>
    Normal = 0
    Grid = 0
    GridView = 0
    INLINE_GRID = 0
    Original = 0
    R_Grid = 0
    R_Normal = 0
    R_Conventional = 0
    Regular = 0
    Standard = 0
    Transaction = 0
    FixGrid = 0
    CheckBox = 0
    Other = 0
    R_OtherGrid = 0
    None = 0
    Navigator = 1
    Master = 1
    R_Browse = 1
    PresentationGrid = 1
    Popup = 1
    SimpleView = 1
    [ReadOnly] = 2
    eReadOnly = 2
End Enum

Public Enum R_eGridFilter
    None = 0
    ColumnList = 1
End Enum

Public Enum R_eBorderStyle
    [Default] = 0
    Flat = 0
    BorderFixed = 1
    Etched = 2
    PanelBeveled = 3
End Enum

''' <summary>
''' It is nested in a class, so callers write R_eText.R_TextCrystalButton.Print_Option_Button; with
''' no value given it is 0.
''' </summary>
Public Class R_eText
    Public Enum R_TextCrystalButton
        Print_Option_Button
    End Enum
End Class

Public Enum R_eCrystalOutputOption
    CrystalViewer = 0
    CrystalReportViewer = 0
End Enum

Public Enum R_eReportMode
    ReportDocument
End Enum

''' <summary>Font of a control: regular, bold or header.</summary>
Public Class R_FontTypeEnumeration
    ''' <summary>
    ''' The value is 0 for Regular through eFT_Style1, 1 for Bold through eFTBold and 2 for Header
    ''' through h3; R_GetFont reads only the value.
    ''' </summary>
    Public Enum eFontType
        Regular = 0
        ApplicationFont = 0
        Calibri = 0
        CommonFont = 0
        Content = 0
        Controls = 0
        Custom = 0
        [Default] = 0
        DefaultFont = 0
        Description = 0
        FontNormal = 0
        General = 0
        Label = 0
        LabelControl = 0
        Medium = 0
        NonMENU = 0
        None = 0
        Normal = 0
        NormalText = 0
        Normal_Text = 0
        R_Label = 0
        R_Normal = 0
        Reguler = 0
        Standard = 0
        eFont = 0
        eReguler = 0
        eFT_Style1 = 0
        Bold = 1
        LabelBold = 1
        Strong = 1
        eFTBold = 1
        Header = 2
        eHeader = 2
        Title = 2
        H5 = 2
        h3 = 2
    End Enum

    ''' <summary>
    ''' Returns a new Font each call. Bold keeps the family and size, Header takes the family at
    ''' size plus 2 in bold (a 9 pt font gives 11 pt bold), and any other value gives the same font
    ''' as regular. Because of the aliases, Strong falls in the Bold case and Title in the Header
    ''' case.
    ''' </summary>
    Friend Shared Function R_GetFont(peType As eFontType, poFont As Font) As Font
        Select Case peType
            Case eFontType.Bold : Return New Font(poFont, FontStyle.Bold)
            Case eFontType.Header : Return New Font(poFont.FontFamily, poFont.Size + 2, FontStyle.Bold)
            ' Else also takes a number outside 0 to 2 that is cast into the enum.
            Case Else : Return New Font(poFont, FontStyle.Regular)
        End Select
    End Function
End Class
