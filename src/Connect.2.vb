#Region " Imports "

Imports System.Xml
Imports System.Environment
Imports MAPforMindManager.MapFunctions
Imports MAPforMindManager.MapNativeHelpers
Imports MAPforMindManager.JalreDor
Imports MAPforMindManager.Forms

#End Region

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

#Region " Variables "

    ' Standard Default Variables
    Public Shared str_CompanyName As String = My.Application.Info.CompanyName
    Public Shared str_ApplicationName As String = My.Application.Info.ProductName

    ''' <summary>
    ''' Ends with a slash, so a file name can be appended directly.
    ''' </summary>
    Public Shared uri_MediaPlayer As String = "http://www.samplesoft.example/MediaPlayer/"

    'Youtube highlight sync
    Public Shared url_YouTubeVideoTopicBrowser2DefaultUrl As String = "https://www.samplesoft.example/addin_support/Map_YouTube_Browser_Page.html"

    ' Indicates that Excel values will be used to insert into MindManager Maps.
    Public Shared bool_UpdateMapFromExcel As Boolean = True
    ''' <summary>
    ''' Starts True, so map updates are on until some code turns them off.
    ''' </summary>
    Public Shared bool_UpdateMap As Boolean = True

    ''' <summary>
    ''' Every painter flag starts False and stays False until its painter data is loaded.
    ''' </summary>
    Public Shared bool_DefaultPainterLoaded As Boolean = False
    Public Shared bool_PropertyPainterLoaded As Boolean = False
    Public Shared bool_FormulaPainterLoaded As Boolean = False
    Public Shared bool_TablePainterLoaded As Boolean = False
    Public Shared bool_ExcelPainterLoaded As Boolean = False

    'The Plugin templates
    Public Shared str_TableXml As String = ""
    ''' <summary>
    ''' Empty until a template is loaded. Code that parses it must handle the empty string.
    ''' </summary>
    Public Shared str_PropertyXml As String = ""
    ''' <summary>
    ''' These shared lists are never reset in this class, so entries build up across maps and
    ''' commands until a caller clears them. ArrayList stores items as Object, so readers must cast.
    ''' </summary>
    Public Shared ary_Formulas As ArrayList = New ArrayList
    Public Shared ary_Properties As ArrayList = New ArrayList
    Public Shared ary_Attributes As ArrayList = New ArrayList

    ''' <summary>
    ''' Untyped list kept beside the typed ExcelPropertyCollection below. The two are separate
    ''' objects and are not kept in step by this class.
    ''' </summary>
    Public Shared ary_ExcelPropertiesMindManager As ArrayList = New ArrayList
    Public Shared ary_ExcelProperties As MapClass.ExcelProperty.ExcelPropertyCollection = New MapClass.ExcelProperty.ExcelPropertyCollection

    ' Excel Linking Variables
    Public Shared uri_ExcelRangeAttrUri As String = "http://www.mindjet.com/Mm6ExcelLinker/2005/"
    Public Shared str_ExcelRangeXmlTag As String = "" ' Unique ID name for the ExcelRange stored in the XML
    Public Shared bool_ExcelRangePresentOnTopic As Boolean = False
    Public Shared str_ExcelRangeName As String = "" ' ExcelRange Attribute Value e.g. Sheet1!2:Sheet1!4
    Public Shared str_ExcelDocumentFilePath As String = ""
    Public Shared str_ExcelCount As String = ""
    ''' <summary>
    ''' Nothing until Excel swap code assigns a node, so readers must check for Nothing before use.
    ''' </summary>
    Public Shared XmlNode_ExcelToSwap As XmlNode = Nothing

    ' Multiple Window Variables
    Public Shared WindowMapManager As FrmMapManager = New FrmMapManager()
    ''' <summary>
    ''' Both forms are built during shared initialization of Connect, on first use of any shared
    ''' member, and that one instance of each is reused for the add-in's lifetime. A closed
    ''' non-modal Form is disposed, so reuse depends on hiding rather than closing.
    ''' </summary>
    Public Shared WindowMapPreview As FrmMapPreview = New FrmMapPreview()

    ' Task Todo Variables 
    Public Shared ReadOnly ImLevel(7) As Integer

    ' Multi-Topic Copy Variables
    Public Shared int_TopicCnt As Integer = 0
    ''' <summary>
    ''' Defaults for the multi-topic copy: a central topic is used, source topics are removed and a
    ''' reciprocal link is made.
    ''' </summary>
    Public Shared bool_CentralTopic As Boolean = True
    Public Shared bool_RemoveSourceTopics As Boolean = True
    Public Shared bool_ReciprocalLink As Boolean = True
    ''' <summary>
    ''' Starts False on load. It is shared, so once set to True it stays True for later copies until
    ''' something resets it.
    ''' </summary>
    Public Shared bool_Stop As Boolean = False

    'Browser Variables
    Public Shared str_MapAppPath As String = GetFolderPath(SpecialFolder.ProgramFiles) & "\SampleSoft\MAP for MindManager\"
    Public Shared str_MapVersion As String = "1.0"

    ''' <summary>
    ''' Created during shared initialization together with the map forms, and shared by all callers
    ''' in the same way.
    ''' </summary>
    Public Shared brw_MapBrowser As frmBrowser = New frmBrowser()
    Public Shared bool_MapStatusTrial As Boolean = True

    Public Shared bool_MapUpdateAvailable As Boolean = False
    Public Shared bool_MapWindowUsed As Boolean = False

    ''' <summary>
    ''' The marker lists start empty and are shared across maps.
    ''' </summary>
    Public Shared ary_MapStockMarkerList As ArrayList = New ArrayList
    Public Shared ary_MapCustomMarkerList As ArrayList = New ArrayList
    Public Shared ary_MapPriorityMarkerList As ArrayList = New ArrayList
    Public Shared ary_MapProgressMarkerList As ArrayList = New ArrayList
    Public Shared str_MapTaskResources As String = ""

    'Image Extract
    Public Shared int_ImageExportType As Integer = 0 '0 = All Topics, 1 = Selected Topics
    ''' <summary>
    ''' Nothing in this class creates this folder, so code that writes here must make sure it exists
    ''' first.
    ''' </summary>
    Public Shared str_ImageExportPath As String = GetFolderPath(SpecialFolder.MyDocuments) & "\SampleSoft\MAP\TempFolderImageExport"
    Public Shared int_FileCount As Integer = 100
    Public Shared ary_Index As Integer = 0
    Public Shared str_MsPowerPointTemplate As String = ""
    Public Shared str_MsWordTemplate As String = ""

    'Extract Resources
    Public Shared str_GeneralTempFolder As String = GetFolderPath(SpecialFolder.MyDocuments) & "\SampleSoft\MAP\GeneralTempFolder"
    ''' <summary>
    ''' Like the image export path, these folders carry no trailing backslash because GetFolderPath
    ''' returns none, so callers must add a separator before a file name. str_MapAppPath, by
    ''' contrast, already ends with one.
    ''' </summary>
    Public Shared str_QuickPDFTempFolder As String = GetFolderPath(SpecialFolder.MyDocuments) & "\SampleSoft\MAP\QuickPDFTempFolder"
    Public Shared str_AudioTempFolder As String = GetFolderPath(SpecialFolder.MyDocuments) & "\SampleSoft\MAP\AudioTempFolder"


    'Outlook email sender
    Public Shared bool_OutlookIsRunning As Boolean = False
    Public Shared iMapShaderMaxTopicLevel As Integer = 0

#End Region

    ''' <summary>
    ''' Both flags are declared elsewhere in Connect. Every new Connect starts with them False,
    ''' whatever an earlier instance left behind.
    ''' </summary>
    Public Sub New()
        bool_DualRibbonActive = False
        bool_conFlg = False
    End Sub

#Region " Properties "



    ''' <summary>
    ''' Because this field is WithEvents, assigning a new Control moves every Handles-clause handler
    ''' to it. Assigning Nothing detaches those handlers.
    ''' </summary>
    Public WithEvents ctrl_LinkManager As Mindjet.MindManager.Interop.Control

    ''' <summary>
    ''' ReadOnly auto-property: only Connect can assign it, so other code can read the handle but
    ''' never replace it. It is instance-level, so each Connect object holds its own copy.
    ''' </summary>
    Public ReadOnly Property cmd_LinkManager As Mindjet.MindManager.Interop.Command

    Public ReadOnly Property cmd_LinkRollUp As Mindjet.MindManager.Interop.Command

    Public ReadOnly Property cmd_LinkSplitter As Mindjet.MindManager.Interop.Command

    ''' <summary>
    ''' Shared handle: one value common to every Connect instance, unlike the instance-level link
    ''' commands above it.
    ''' </summary>
    Public Shared ReadOnly Property cmd_TopicAudioNote As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_PropertyManager As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_TopicPrefix As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_SelectTopicByLevel As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MultiTopicCopy As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_CondFormatCopy As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_OutMap As Mindjet.MindManager.Interop.Command

    Public WithEvents ctrl_MediaPlayer As Mindjet.MindManager.Interop.Control

    Public Shared ReadOnly Property cmd_MediaPlayerTopic As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MediaPlayerAutoViewEnabled As Mindjet.MindManager.Interop.Command

    Public ReadOnly Property cmd_MediaPlayerInsertReaderTopic As Mindjet.MindManager.Interop.Command

    Public ReadOnly Property cmd_ExtractMapPackResources As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MultiDependency As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_ImageExtractor As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_TopicCount As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_LinkedMapRollUp As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_GoogleSearchPlus As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_PdfLinkToPage As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_FilterProperty As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_SortProperty As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_QuickPDF As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_TopicTrackerLEMain As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_TopicTrackerLEUpdateMap As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapSnap As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapSnapEdit As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapSnapEnabled As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapSnapOpenSnapFolder As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_TopicSplit As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_TaskDateShift As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MultiFileLinker As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapExcelProperty As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapSyncExcelProperties As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapSyncMapProperties As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapInsertExcelProperty As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapEditExcelProperty As Mindjet.MindManager.Interop.Command

    Public WithEvents cs_ExcelTopic As Mindjet.MindManager.Interop.ControlStripType

    Public ReadOnly Property cmd_MapSyncExcelTopic As Mindjet.MindManager.Interop.Command

    Public ReadOnly Property cmd_MapSyncTopicExcel As Mindjet.MindManager.Interop.Command

    ''' <summary>
    ''' Private WithEvents: this control and the commands grouped under it are reachable only inside
    ''' Connect.
    ''' </summary>
    Private WithEvents ctrl_ExtendedProperties As Mindjet.MindManager.Interop.Control

    Public Shared ReadOnly Property cmd_MapExtendedProperties As Mindjet.MindManager.Interop.Command

    Private WithEvents ctrl_TaskPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private ReadOnly Property cmd_MapTaskPriority As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskProgress As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskStartDate As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskDueDate As Mindjet.MindManager.Interop.Command

    Private WithEvents ctrl_DurationPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private ReadOnly Property cmd_MapTaskDuration As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskDurationHours As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskDurationDays As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskDurationWeeks As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskDurationMonths As Mindjet.MindManager.Interop.Command

    Private WithEvents ctrl_EffortPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private ReadOnly Property cmd_MapTaskEffort As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskEffortHours As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskEffortDays As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskEffortWeeks As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskEffortMonths As Mindjet.MindManager.Interop.Command

    Private WithEvents ctrl_TimingPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private ReadOnly Property cmd_MapDaysToTaskStart As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapDaysToTaskDue As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapDaysToTaskDueInclusive As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTaskDaysElapsed As Mindjet.MindManager.Interop.Command

    Private WithEvents ctrl_StatusPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private ReadOnly Property cmd_TaskOnTrack As Mindjet.MindManager.Interop.Command

    Private WithEvents ctrl_TopicsPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private ReadOnly Property cmd_MapNumberOfSubTopics As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapNumberOfDescendants As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapTopiclevel As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapRevisionNumber As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapFileSize As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapModifedTime As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapCreatedBy As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapCreatedTime As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapAuthorName As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapCompanyName As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapCreatedEmail As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_TopicChangeDateAndTime As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MindManagerUserName As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MindManagerUserEmail As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapAutoRemoveExtendedProperties As Mindjet.MindManager.Interop.Command

    Private ReadOnly Property cmd_MapExtendedPropertiesReadOnly As Mindjet.MindManager.Interop.Command

    Private WithEvents ctrl_PropertyPainter As Mindjet.MindManager.Interop.Control

    Public Shared ReadOnly Property cmd_MapPropertyPainterDefault As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapPropertyPainterCustom As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapPropertyPainterFormula As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapPropertyPainterExcel As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapPropertyPainterAll As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapPropertyPainterTable As Mindjet.MindManager.Interop.Command


    Public Shared ReadOnly Property cmd_MapClearProperties As Mindjet.MindManager.Interop.Command


    Public Shared ReadOnly Property cmd_CharacterMap As Mindjet.MindManager.Interop.Command


    Private WithEvents ctrl_ImageExport As Mindjet.MindManager.Interop.Control

    Public Shared ReadOnly Property cmd_MapImageExport As Mindjet.MindManager.Interop.Command


    Private ReadOnly Property cmd_MapImageExportWord As Mindjet.MindManager.Interop.Command


    Private ReadOnly Property cmd_MapImageExportPowerPoint As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapCollectionAccess As Mindjet.MindManager.Interop.Command


    Public Shared ReadOnly Property cmd_MapNotesFontChangerMain As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapQuickSortMain As Mindjet.MindManager.Interop.Command

    Public Shared ReadOnly Property cmd_MapQuickSortStartDate As Mindjet.MindManager.Interop.Command

#End Region

End Class
