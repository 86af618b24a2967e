' Holds the add-in's shared state as Shared fields of Connect, which implements the
' IDTExtensibility2 add-in lifecycle interface, and declares the MindManager control and
' control-strip references whose events the class handles. Every Shared field belongs to the type,
' not to an instance, so all code in the add-in reads and writes one copy. Field initializers run
' once, when the type is first touched, before any constructor. That first touch also builds the
' forms and browser window and resolves the folder paths. The constructor then clears two flags
' for each new instance.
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

    Public Shared uri_MediaPlayer As String = "http://www.samplesoft.example/MediaPlayer/"

    'Youtube highlight sync
    Public Shared url_YouTubeVideoTopicBrowser2DefaultUrl As String = "https://www.samplesoft.example/addin_support/Map_YouTube_Browser_Page.html"

    ' Indicates that Excel values will be used to insert into MindManager Maps.
    Public Shared bool_UpdateMapFromExcel As Boolean = True
    ''' <summary>
    ''' Both update flags start True, so map updates are on unless code turns them off.
    ''' </summary>
    Public Shared bool_UpdateMap As Boolean = True

    ''' <summary>
    ''' Each painter flag starts False and is meant to be set once its painter is loaded.
    ''' </summary>
    Public Shared bool_DefaultPainterLoaded As Boolean = False
    Public Shared bool_PropertyPainterLoaded As Boolean = False
    Public Shared bool_FormulaPainterLoaded As Boolean = False
    Public Shared bool_TablePainterLoaded As Boolean = False
    Public Shared bool_ExcelPainterLoaded As Boolean = False

    'The Plugin templates
    Public Shared str_TableXml As String = ""
    ''' <summary>
    ''' The template strings start empty. The ArrayLists are untyped, so their items come back as
    ''' Object and must be cast by the code that reads them.
    ''' </summary>
    Public Shared str_PropertyXml As String = ""
    Public Shared ary_Formulas As ArrayList = New ArrayList
    Public Shared ary_Properties As ArrayList = New ArrayList
    Public Shared ary_Attributes As ArrayList = New ArrayList

    Public Shared ary_ExcelPropertiesMindManager As ArrayList = New ArrayList
    ''' <summary>
    ''' A typed collection, unlike the ArrayLists around it, built once and shared for the add-in's
    ''' lifetime.
    ''' </summary>
    Public Shared ary_ExcelProperties As MapClass.ExcelProperty.ExcelPropertyCollection = New MapClass.ExcelProperty.ExcelPropertyCollection

    ' Excel Linking Variables
    Public Shared uri_ExcelRangeAttrUri As String = "http://www.mindjet.com/Mm6ExcelLinker/2005/"
    ''' <summary>
    ''' These Excel range fields hold the state for one topic at a time, starting empty, False and
    ''' Nothing until a topic's range is read.
    ''' </summary>
    Public Shared str_ExcelRangeXmlTag As String = "" ' Unique ID name for the ExcelRange stored in the XML
    Public Shared bool_ExcelRangePresentOnTopic As Boolean = False
    Public Shared str_ExcelRangeName As String = "" ' ExcelRange Attribute Value e.g. Sheet1!2:Sheet1!4
    Public Shared str_ExcelDocumentFilePath As String = ""
    Public Shared str_ExcelCount As String = ""
    Public Shared XmlNode_ExcelToSwap As XmlNode = Nothing

    ' Multiple Window Variables
    Public Shared WindowMapManager As FrmMapManager = New FrmMapManager()
    ''' <summary>
    ''' Each form is created once, at type initialization, so every caller shares the same window
    ''' object rather than a new one per use.
    ''' </summary>
    Public Shared WindowMapPreview As FrmMapPreview = New FrmMapPreview()

    ' Task Todo Variables 
    Public Shared ReadOnly ImLevel(7) As Integer

    ' Multi-Topic Copy Variables
    Public Shared int_TopicCnt As Integer = 0
    ''' <summary>
    ''' Copy options default to True, and the stop flag starts False.
    ''' </summary>
    Public Shared bool_CentralTopic As Boolean = True
    Public Shared bool_RemoveSourceTopics As Boolean = True
    Public Shared bool_ReciprocalLink As Boolean = True
    Public Shared bool_Stop As Boolean = False

    'Browser Variables
    Public Shared str_MapAppPath As String = GetFolderPath(SpecialFolder.ProgramFiles) & "\SampleSoft\MAP for MindManager\"
    Public Shared str_MapVersion As String = "1.0"

    ''' <summary>
    ''' One browser form is created up front and shared, like the map windows above.
    ''' </summary>
    Public Shared brw_MapBrowser As frmBrowser = New frmBrowser()
    Public Shared bool_MapStatusTrial As Boolean = True

    Public Shared bool_MapUpdateAvailable As Boolean = False
    Public Shared bool_MapWindowUsed As Boolean = False

    Public Shared ary_MapStockMarkerList As ArrayList = New ArrayList
    Public Shared ary_MapCustomMarkerList As ArrayList = New ArrayList
    Public Shared ary_MapPriorityMarkerList As ArrayList = New ArrayList
    Public Shared ary_MapProgressMarkerList As ArrayList = New ArrayList
    Public Shared str_MapTaskResources As String = ""

    'Image Extract
    Public Shared int_ImageExportType As Integer = 0 '0 = All Topics, 1 = Selected Topics
    ''' <summary>
    ''' These paths are built from the current user's Documents folder once and have no trailing
    ''' backslash, unlike the program path, so a separator is needed before a file name.
    ''' </summary>
    Public Shared str_ImageExportPath As String = GetFolderPath(SpecialFolder.MyDocuments) & "\Contoso\MAP\TempFolderImageExport"
    ''' <summary>
    ''' The file count starts at 100 and ary_Index at 0, an Integer counter despite its prefix.
    ''' </summary>
    Public Shared int_FileCount As Integer = 100
    Public Shared ary_Index As Integer = 0
    Public Shared str_MsPowerPointTemplate As String = ""
    Public Shared str_MsWordTemplate As String = ""

    'Extract Resources
    Public Shared str_GeneralTempFolder As String = GetFolderPath(SpecialFolder.MyDocuments) & "\Contoso\MAP\GeneralTempFolder"
    Public Shared str_QuickPDFTempFolder As String = GetFolderPath(SpecialFolder.MyDocuments) & "\Contoso\MAP\QuickPDFTempFolder"
    Public Shared str_AudioTempFolder As String = GetFolderPath(SpecialFolder.MyDocuments) & "\Contoso\MAP\AudioTempFolder"


    'Outlook email sender
    Public Shared bool_OutlookIsRunning As Boolean = False
    ''' <summary>
    ''' Starts at 0 until a shading run sets the deepest topic level.
    ''' </summary>
    Public Shared iMapShaderMaxTopicLevel As Integer = 0

#End Region

    ''' <summary>
    ''' Resets bool_DualRibbonActive and bool_conFlg for each new instance, after the shared
    ''' initializers have already run.
    ''' </summary>
    Public Sub New()
        bool_DualRibbonActive = False
        bool_conFlg = False
    End Sub

#Region " Properties "

    ''' <summary>
    ''' WithEvents lets methods bind to this control's events with Handles clauses. Assigning a new
    ''' control moves those handlers to it.
    ''' </summary>
    Public WithEvents ctrl_LinkManager As Mindjet.MindManager.Interop.Control

    Public WithEvents ctrl_MediaPlayer As Mindjet.MindManager.Interop.Control

    Public WithEvents cs_ExcelTopic As Mindjet.MindManager.Interop.ControlStripType

    ''' <summary>
    ''' The remaining controls are Private, so only Connect can assign them or handle their events.
    ''' </summary>
    Private WithEvents ctrl_ExtendedProperties As Mindjet.MindManager.Interop.Control

    Private WithEvents ctrl_TaskPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private WithEvents ctrl_DurationPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private WithEvents ctrl_EffortPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private WithEvents ctrl_TimingPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private WithEvents ctrl_StatusPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private WithEvents ctrl_TopicsPopMenuExtendedProperties As Mindjet.MindManager.Interop.Control

    Private WithEvents ctrl_PropertyPainter As Mindjet.MindManager.Interop.Control

    Private WithEvents ctrl_ImageExport As Mindjet.MindManager.Interop.Control

#End Region

End Class
