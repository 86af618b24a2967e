' Holds the add-in's shared state for MindManager: Connect implements IDTExtensibility2, and this
' part of the class declares the Command and Control objects behind its ribbon buttons, the ribbon
' tab and group references, and values that the command handlers and dialogs pass to each other.
' Nearly every command is a Shared WithEvents field, so there is one copy per process, and
' assigning a new Command to a field moves its Handles-bound handlers onto that object. Private
' fields declared with Dim belong to each instance instead. GetWindowRect wraps the user32 call
' and supplies a managed fallback when the native library or entry point cannot be loaded.
Imports System.Deployment.Application
Imports System.Diagnostics
Imports Microsoft.Win32
Imports System.Media
Imports System.Resources
Imports System.Text.RegularExpressions
Imports MAPforMindManager.Connect
Imports System.Runtime.InteropServices
Imports MAPforMindManager.MapPropertiesToTab
Imports MAPforMindManager.ShowHideTopicProperties
Imports MAPforMindManager.MapShader
Imports System.ServiceModel.Channels
Imports System.Data.OleDb


Imports System.Xml
Imports System.ServiceModel.Security.Tokens
Imports MindManager
Imports System.Drawing
Imports Mindjet.MindManager.Interop
Imports MindManager.Windows.Imaging
Imports System.Data.SQLite
Imports System.Xml.XPath
Imports Extensibility


<Guid("0E1D9128-5A7A-469B-A71C-B20CF1F8563A"), ProgId("MAPforMindManager.Connect")>
Partial Public Class Connect
    Implements IDTExtensibility2

#Region " General Declarations "

#Region " UPDATE CHECKING DECLERATIONS "

    ' UPDATE CHECKING DECLERATIONS
    Public Shared int_MMVersion As Integer
#End Region ' UPDATE CHECKING DECLERATIONS

#Region " MindManager version capture declarations "
    'MindManager version capture declarations
    Public Shared PtrMindManagerApplication As IntPtr

    ''' <summary>
    ''' One shared RECT buffer that can be passed ByRef to GetWindowRect; it keeps whatever edges
    ''' the most recent call wrote into it.
    ''' </summary>
    Public Shared _rect As RECT
    ''' <summary>
    ''' Sequential layout keeps the fields in declaration order so the struct matches the native
    ''' four-Int32 rectangle that user32 fills in place; reordering the fields would swap the edges
    ''' that callers read.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Structure RECT
        Public Left As Integer        ' x position of upper-left corner
        Public Top As Integer         ' y position of upper-left corner
        Public Right As Integer       ' x position of lower-right corner
        Public Bottom As Integer      ' y position of lower-right corner
    End Structure

    ''' <summary>
    ''' Private, so callers go through the Shared wrapper below; ByRef lets the native function
    ''' write the four edges straight into the caller's struct.
    ''' </summary>
    Private Declare Function GetWindowRectApi Lib "user32" Alias "GetWindowRect" (ByVal hWnd As IntPtr,
    ByRef lpRect As RECT) As Boolean
    ''' <summary>Where user32 is missing (Mono), the edges come from the host window's bounds, or the primary screen's working area.</summary>
    Public Shared Function GetWindowRect(ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Boolean
        ' When the native call succeeds or fails normally, its Boolean is returned unchanged. The
        ' When filter catches only a missing DLL or a missing entry point; any other exception
        ' still propagates, and only those two cases reach the managed fallback.
        Try : Return GetWindowRectApi(hWnd, lpRect) : Catch ex As Exception When TypeOf ex Is DllNotFoundException OrElse TypeOf ex Is EntryPointNotFoundException : End Try
        ' Control.FromHandle returns Nothing for a handle that is not a WinForms control in this
        ' process, so ?. yields an empty Rectangle? and If falls back to the working area.
        ' Example: an unknown handle on a 1920x1080 primary screen with a 40-pixel taskbar at the
        ' bottom gives Left 0, Top 0, Right 1920, Bottom 1040.
        Dim b = If(System.Windows.Forms.Control.FromHandle(hWnd)?.Bounds, System.Windows.Forms.Screen.PrimaryScreen.WorkingArea)
        ' Rectangle.Right and Bottom are Left+Width and Top+Height, so a 300x200 control at
        ' (10,20) maps to Right 310 and Bottom 220, which is the same exclusive edge convention
        ' the native rectangle uses.
        lpRect = New RECT With {.Left = b.Left, .Top = b.Top, .Right = b.Right, .Bottom = b.Bottom}
        ' The fallback always reports success, so a caller cannot tell a measured window rectangle
        ' from a substituted one.
        Return True
    End Function
#End Region 'MindManager version capture declarations

#End Region ' General Declarations

#Region " Ribbon commands "

    ' menu bar command
    ''' <summary>
    ''' These WithEvents fields are per instance, unlike the Shared ones below. Handlers bound to
    ''' them only fire for commands created by the same Connect instance.
    ''' </summary>
    Friend Shared WithEvents cmd_LinkManager As Command
    ''' <summary>
    ''' Both link commands are Shared like cmd_LinkManager, so there is one Command object per field
    ''' for the whole class, whichever instance assigned it.
    ''' </summary>
    Friend Shared WithEvents cmd_LinkRollUp As Command
    Friend Shared WithEvents cmd_LinkSplitter As Command

    Public Shared int_SelectedTopicChanged As Integer

    ''' <summary>
    ''' These four Shared fields hold values for the selected topic. Until they are assigned, the
    ''' priority is enum value 0, the progress is 0 and both dates are Date.MinValue.
    ''' </summary>
    Public Shared SelectedTopicPriority As MmTaskPriority
    Public Shared SelectedTopicProgress As Integer
    Public Shared SelectedTopicStartDate As Date
    Public Shared SelectedTopicDueDate As Date
    Friend Shared WithEvents cmd_TopicAudioNote As Command

    Friend Shared WithEvents cmd_PropertyManager As Command
    Friend Shared WithEvents ctrl_PropertyManager As Control
    Friend Shared WithEvents cmd_TopicPrefix As Command
    Friend Shared WithEvents cmd_SelectTopicByLevel As Command
    Friend Shared WithEvents cmd_MultiTopicCopy As Command
    Friend Shared WithEvents cmd_CondFormatCopy As Command

    ''' <summary>
    ''' False until set, and shared by all code that reads it; conditionlNode is Nothing until
    ''' assigned, so readers need the flag or a null check first.
    ''' </summary>
    Public Shared bool_ConditionalLoaded As Boolean

    Public Shared conditionlNode As XmlNode

    Friend Shared WithEvents cmd_OutMap As Command
    Friend Shared WithEvents cmd_MediaPlayerTopic As Command
    Friend Shared WithEvents cmd_MediaPlayerAutoViewEnabled As Command
    Friend Shared WithEvents cmd_MediaPlayerInsertReaderTopic As Command

    ''' <summary>
    ''' Dim at class level declares a Private instance field, so each Connect instance has its own
    ''' flag, unlike the Shared commands around it.
    ''' </summary>
    Dim bool_DualRibbonActive As Boolean
    Public Shared WithEvents cmd_MultiDependency As Command
    Public Shared WithEvents cmd_ImageExtractor As Command

    Public Shared WithEvents cmd_TopicCount As Command
    Public Shared WithEvents cmd_LinkedMapRollUp As Command

    Public Shared WithEvents cmd_GoogleSearchPlus As Command
    ''' <summary>
    ''' A single shared marker group reference; it stays Nothing until some code assigns it.
    ''' </summary>
    Public Shared mkrgr_GoogleMapMarkerGroup As MapMarkerGroup

    Public Shared WithEvents cmd_PdfLinkToPage As Command
    Public Shared WithEvents cmd_FilterProperty As Command
    Public Shared WithEvents cmd_SortProperty As Command
    Public Shared WithEvents cmd_QuickPDF As Command

    'TopicTracker
    Public Shared WithEvents ctrl_TopicTrackerLE As Control
    Public Shared WithEvents cmd_TopicTrackerLEMain As Command
    Public Shared WithEvents cmd_TopicTrackerLEUpdateMap As Command

    'MapSnap
    Public Shared WithEvents ctrl_MapSnap As Control
    Public Shared WithEvents cmd_MapSnap As Command
    Public Shared WithEvents cmd_MapSnapEdit As Command
    Public Shared WithEvents cmd_MapSnapEnabled As Command
    Public Shared WithEvents cmd_MapSnapOpenSnapFolder As Command

    Public Shared WithEvents cmd_TopicSplit As Command

    'Bigger plate menu 

    Public Shared bool_BiggerplateActive As Boolean
    Public Shared bool_MapsForThatActive As Boolean




    ''' <summary>
    ''' Private Shared, so only Connect's own code can read or change this shade value and
    ''' light/dark flag, and both persist between calls.
    ''' </summary>
    Private Shared dbl_topicShadeValue As Double 'used for MapshaderLDI
    Private Shared bool_topicLightDark As Boolean 'used for MapshaderLDI


    ''' <summary>
    ''' Defaults to (0,0) until assigned, and a value stored by one form is visible to every later
    ''' reader.
    ''' </summary>
    Public Shared FormScreenPosition As System.Drawing.Point

    ''' <summary>
    ''' Shared task pane reference; it is Nothing until created, and code that shows or hides the
    ''' pane must check for that.
    ''' </summary>
    Public Shared tp_MapForMindManagerTaskpane As TaskPane

    Public Shared WithEvents cmd_TaskDateShift As Command

    'linking multiple files
    Public Shared WithEvents cmd_MultiFileLinker As Command

    ''' <summary>
    ''' The Excel property control and its command family are Shared WithEvents, so their event
    ''' handlers bind once per process.
    ''' </summary>
    Public Shared WithEvents ctrl_MapExcelProperty As Control

    Public Shared WithEvents cmd_MapExcelProperty As Command

    Public Shared WithEvents cmd_MapSyncExcelProperties As Command
    Public Shared WithEvents cmd_MapSyncMapProperties As Command
    Public Shared WithEvents cmd_MapInsertExcelProperty As Command
    Public Shared WithEvents cmd_MapEditExcelProperty As Command
    Friend Shared WithEvents cmd_MapSyncExcelTopic As Command
    Friend Shared WithEvents cmd_MapSyncTopicExcel As Command

    'Extended Properties
    Public Shared WithEvents cmd_MapExtendedProperties As Command
    ''' <summary>
    ''' Duration and effort each have a parent command followed by hours, days, weeks and months
    ''' variants.
    ''' </summary>
    Friend Shared WithEvents cmd_MapTaskPriority As Command
    Friend Shared WithEvents cmd_MapTaskProgress As Command
    Friend Shared WithEvents cmd_MapTaskStartDate As Command
    Friend Shared WithEvents cmd_MapTaskDueDate As Command
    Friend Shared WithEvents cmd_MapTaskDuration As Command
    Friend Shared WithEvents cmd_MapTaskDurationHours As Command
    Friend Shared WithEvents cmd_MapTaskDurationDays As Command
    Friend Shared WithEvents cmd_MapTaskDurationWeeks As Command
    Friend Shared WithEvents cmd_MapTaskDurationMonths As Command
    Friend Shared WithEvents cmd_MapTaskEffort As Command
    Friend Shared WithEvents cmd_MapTaskEffortHours As Command
    Friend Shared WithEvents cmd_MapTaskEffortDays As Command
    Friend Shared WithEvents cmd_MapTaskEffortWeeks As Command
    Friend Shared WithEvents cmd_MapTaskEffortMonths As Command
    ''' <summary>
    ''' Day-count commands: days to start, days to due (plain and inclusive) and days elapsed.
    ''' </summary>
    Friend Shared WithEvents cmd_MapDaysToTaskStart As Command
    Friend Shared WithEvents cmd_MapDaysToTaskDue As Command
    Friend Shared WithEvents cmd_MapDaysToTaskDueInclusive As Command
    Friend Shared WithEvents cmd_MapTaskDaysElapsed As Command

    Friend Shared WithEvents cmd_TaskOnTrack As Command

    Friend Shared WithEvents cmd_MapNumberOfSubTopics As Command
    Friend Shared WithEvents cmd_MapNumberOfDescendants As Command
    Friend Shared WithEvents cmd_MapTopiclevel As Command

    ''' <summary>
    ''' Map metadata commands such as revision number, file size, creator, author, company and
    ''' timestamps.
    ''' </summary>
    Friend Shared WithEvents cmd_MapRevisionNumber As Command
    Friend Shared WithEvents cmd_MapFileSize As Command
    Friend Shared WithEvents cmd_MapModifedTime As Command
    Friend Shared WithEvents cmd_MapCreatedBy As Command
    Friend Shared WithEvents cmd_MapCreatedTime As Command
    Friend Shared WithEvents cmd_MapAuthorName As Command
    Friend Shared WithEvents cmd_MapCompanyName As Command
    Friend Shared WithEvents cmd_MapCreatedEmail As Command


    Friend Shared WithEvents cmd_TopicChangeDateAndTime As Command

    Friend Shared WithEvents cmd_MindManagerUserName As Command
    Friend Shared WithEvents cmd_MindManagerUserEmail As Command

    'Property Painter
    Public Shared WithEvents cmd_MapPropertyPainterDefault As Command
    Public Shared WithEvents cmd_MapPropertyPainterCustom As Command
    Public Shared WithEvents cmd_MapPropertyPainterFormula As Command
    Public Shared WithEvents cmd_MapPropertyPainterExcel As Command
    Public Shared WithEvents cmd_MapPropertyPainterAll As Command
    Public Shared WithEvents cmd_MapPropertyPainterTable As Command
    Public Shared WithEvents cmd_MapClearProperties As Command
    'Character Map
    Public Shared WithEvents cmd_CharacterMap As Command
    'ImageExporter
    Public Shared ArrSlideExport(,) As String
    ''' <summary>
    ''' ArrSlideExport is a two-dimensional String array that stays Nothing until it is dimensioned;
    ''' the Word and PowerPoint export commands are Friend, while the main export command is Public.
    ''' </summary>
    Public Shared WithEvents cmd_MapImageExport As Command
    Friend Shared WithEvents cmd_MapImageExportWord As Command
    Friend Shared WithEvents cmd_MapImageExportPowerPoint As Command
    Public Shared WithEvents cmd_MapCollectionAccess As Command
    Public Shared WithEvents cmd_MapNotesFontChangerMain As Command

    ''' <summary>
    ''' The QuickSort control is a private instance field, but its commands are Shared, so a second
    ''' Connect instance would keep its own control while sharing the commands.
    ''' </summary>
    Dim ctrl_QuickSort As Control
    Public Shared WithEvents cmd_MapQuickSortMain As Command
    Public Shared WithEvents cmd_MapQuickSortStartDate As Command
    Public Shared WithEvents cmd_MapQuickSortDueDate As Command
    Public Shared WithEvents cmd_MapQuickSortPriority As Command
    Public Shared WithEvents cmd_MapQuickSortProgress As Command
    Public Shared WithEvents cmd_MapQuickSortDuration As Command
    Public Shared WithEvents cmd_MapQuickSortEffort As Command
    Public Shared WithEvents cmd_MapQuickSortTopicText As Command

    Public Shared WithEvents CMtOpenCloseMapManager As Command
    Public Shared WithEvents _cMtAddCurrentMapToMapManager As Command
    ''' <summary>
    ''' Unlike the other WithEvents fields in this class, this one is not Shared, so handlers bound
    ''' to it react only to the control assigned on the same instance.
    ''' </summary>
    Public WithEvents _ctrlAddCurrentMapToMapMAnager As Control
    Public Shared WithEvents _cMtAutoToggle As Command
#End Region ' Ribbon commands

#Region " Ribbonbar "


    ''' <summary>
    ''' Shared reference to the MindManager application object; it is Nothing until assigned, and
    ''' the ribbon setup and command handlers need it first.
    ''' </summary>
    Public Shared OMapMm As Mindjet.MindManager.Interop.Application
    ''' <summary>
    ''' Tabs and groups are private instance fields, so only the Connect instance that builds the
    ''' ribbon holds references to them.
    ''' </summary>
    Dim rt_MapTab As ribbonTab
    Dim rt_MapMainTab As ribbonTab
    Dim rt_MapActionsTab As ribbonTab
    Dim rg_Navigation As RibbonGroup
    Dim rg_Exports As RibbonGroup
    Dim rg_AutoView As RibbonGroup
    Dim rg_ShowHide As RibbonGroup
    Dim rg_MapActions As RibbonGroup
    Dim rg_TopicActions As RibbonGroup
    Dim rg_Linking As RibbonGroup
    Dim rg_Math As RibbonGroup
    Dim rg_About As RibbonGroup
    Dim rg_MapTools As RibbonGroup
    Dim rg_TopicProperties As RibbonGroup

    ' Map Main ribbon commands
    Public Shared WithEvents cmd_MapTopicLock As Command
    Public Shared WithEvents cmd_MapAutoTask As Command
    Public Shared WithEvents cmd_MapLeftMap As Command
    Public Shared WithEvents cmd_MapAutoRelatedTopics As Command
    Public Shared WithEvents cmd_MapVerticalTopicText As Command
    Public Shared WithEvents cmd_MapTopicToDate As Command
    Public Shared WithEvents cmd_MapTopicsToMapMarkers As Command
    Public Shared WithEvents cmd_MapSwitchTopicToCallOut As Command
    Public Shared WithEvents cmd_MapSumOfTopics As Command
    Public Shared WithEvents cmd_MapSubTopicsToNotes As Command
    Public Shared WithEvents cmd_MapTopicCalculator As Command

    Public Shared WithEvents cmd_MapHyperlinksToAttachments As Command
    Public Shared WithEvents cmd_MapSendToLinkedMaps As Command

    Public Shared WithEvents cmd_MapMapShader As Command
    Public Shared WithEvents cmd_MapShowHideTaskPanes As Command

    Public Shared WithEvents cmd_MapTopicLinker As Command

    Public Shared WithEvents cmd_MapQuickTaskMain As Command
    ''' <summary>
    ''' The QuickTask controls are instance fields, one for the main tab and one for the home tab,
    ''' each paired with Shared main and subtopic commands.
    ''' </summary>
    Dim ctrl_MapQuickTaskMain As Control
    Public Shared WithEvents cmd_MapQuickTaskSubTopicMain As Command
    Public Shared WithEvents cmd_MapQuickTaskHome As Command
    Dim ctrl_MapQuickTaskHome As Control
    Public Shared WithEvents cmd_MapQuickTaskSubTopicHome As Command

    Dim ctrl_MapMapSweep As Control
    ''' <summary>
    ''' Parent command of the sweep family; each following command covers one topic element, such as
    ''' attachments, callouts, notes, tasks or formulas.
    ''' </summary>
    Public Shared WithEvents cmd_MaspSweepMain As Command
    Public Shared WithEvents cmd_MapSweepAttachments As Command
    Public Shared WithEvents cmd_MapSweepCallOuts As Command
    Public Shared WithEvents cmd_MapSweepHyperlinks As Command
    Public Shared WithEvents cmd_MapSweepIcons As Command
    Public Shared WithEvents cmd_MapSweepImages As Command
    Public Shared WithEvents cmd_MapSweepNotes As Command
    Public Shared WithEvents cmd_MapSweepRelationships As Command
    Public Shared WithEvents cmd_MapSweepResources As Command
    Public Shared WithEvents cmd_MapSweepReviews As Command
    Public Shared WithEvents cmd_MapSweepTasks As Command
    Public Shared WithEvents cmd_MapSweepBoundary As Command
    Public Shared WithEvents cmd_MapSweepBullets As Command
    Public Shared WithEvents cmd_MapSweepProperties As Command
    Public Shared WithEvents cmd_MapSweepFormulas As Command

    Public Shared WithEvents cmd_MapResizeImages As Command

    Public Shared WithEvents cmd_MapTaskPainter As Command

    Dim ctrl_MapAbout As Control

    Dim ctrl_MapHomeTopic As Control
    Public Shared WithEvents cmd_MapHomeTopicMain As Command

    Dim ctrl_TopicLength As Control
    Public Shared WithEvents cmd_MapTopicLengthMain As Command
    ''' <summary>
    ''' Length commands are declared out of numeric order; together they cover 50 to 400 in steps of
    ''' 25.
    ''' </summary>
    Public Shared WithEvents cmd_MapTopicLength50 As Command
    Public Shared WithEvents cmd_MapTopicLength100 As Command
    Public Shared WithEvents cmd_MapTopicLength150 As Command
    Public Shared WithEvents cmd_MapTopicLength200 As Command
    Public Shared WithEvents cmd_MapTopicLength250 As Command
    Public Shared WithEvents cmd_MapTopicLength300 As Command
    Public Shared WithEvents cmd_MapTopicLength350 As Command
    Public Shared WithEvents cmd_MapTopicLength400 As Command
    Public Shared WithEvents cmd_MapTopicLength75 As Command
    Public Shared WithEvents cmd_MapTopicLength125 As Command
    Public Shared WithEvents cmd_MapTopicLength175 As Command
    Public Shared WithEvents cmd_MapTopicLength225 As Command
    Public Shared WithEvents cmd_MapTopicLength275 As Command
    Public Shared WithEvents cmd_MapTopicLength325 As Command
    Public Shared WithEvents cmd_MapTopicLength375 As Command
    Public Shared WithEvents cmd_MapDeleteFixedTopicWidthImage As Command
    Public Shared WithEvents cmd_MapShowHideTopicProperties As Command

    Dim ctrl_CombineTopics As Control
    Public Shared WithEvents cmd_MapCombineTopicsMain As Command

    Public Shared WithEvents ctrl_MapFavs As Control
    Public Shared WithEvents cmd_MapFavsMain As Command

    'Bigger plate menu 
    Dim ctrl_BiggerPlateMenu As Control
    ''' <summary>
    ''' Both link menus declare the same six commands (web, business maps, education maps, upload,
    ''' Twitter, Facebook); bool_BiggerplateActive and bool_MapsForThatActive are stored beside
    ''' them.
    ''' </summary>
    Public Shared WithEvents cmd_BiggerplateWeb As Command
    Public Shared WithEvents cmd_BiggerplateBusMaps As Command
    Public Shared WithEvents cmd_BiggerplateEduMaps As Command
    Public Shared WithEvents cmd_BiggerplateUpload As Command
    Public Shared WithEvents cmd_BiggerplateTwitter As Command
    Public Shared WithEvents cmd_BiggerplateFacebook As Command

    'Maps for that
    Dim ctrl_MapsForThatMenu As Control
    Public Shared WithEvents cmd_MapsForThatWeb As Command
    Public Shared WithEvents cmd_MapsForThatBusMaps As Command
    Public Shared WithEvents cmd_MapsForThatEduMaps As Command
    Public Shared WithEvents cmd_MapsForThatUpload As Command
    Public Shared WithEvents cmd_MapsForThatTwitter As Command
    Public Shared WithEvents cmd_MapsForThatFacebook As Command

    ''' <summary>
    ''' Five numbered link commands plus cmd_MyLinksConfig below.
    ''' </summary>
    Public Shared WithEvents cmd_MyLink1 As Command
    Public Shared WithEvents cmd_MyLink2 As Command
    Public Shared WithEvents cmd_MyLink3 As Command
    Public Shared WithEvents cmd_MyLink4 As Command
    Public Shared WithEvents cmd_MyLink5 As Command

    Public Shared WithEvents cmd_MyLinksConfig As Command

#End Region ' Ribbonbar

#Region " CONSTANT DECLARATIONS "

    ''' <summary>
    ''' Const strings are joined at compile time, so AddinProgIdAttr equals the ProgId attribute on
    ''' the class; appending AddInProgIdSuffix to it would give that ProgId followed by ".1".
    ''' </summary>
    Public Const AddinProgIdBase As String = "MAPforMindManager" 'ADM Name for update checking
    Public Const AddinProgIdAttr As String = AddinProgIdBase & ".Connect" 'ADM Name for update checking
    Public Const AddInProgIdSuffix As String = ".1"


#End Region ' CONSTANT DECLARATIONS

#Region " Topic finder "
    ''' <summary>
    ''' Shared WithEvents TopicFinder, so its events reach Handles clauses in Connect wherever the
    ''' finder is assigned; int_Level and str_Output are shared working values for it.
    ''' </summary>
    Public Shared WithEvents tf_TsTopicFinder As TopicFinder
    Public Shared int_Level As Integer
    Public Shared str_Output As String
    ' Used to store the users option for the topic's icon that links to the linked map for the 'Send to Linked Map' command

    Public Shared str_LinkedMapIconSignature As String
#End Region 'Topic finder

#Region " conditional formating "
    ' Connect.bool_conFlg Communicates if a command is being actuated (true) or not (false)
    ' Such as the property painter in the Task painter dialog
    ' Used to switch conditional format on/off
    Dim bool_conFlg As Boolean
#End Region

    ''' <summary>
    ''' Shared reference to a custom MDI window; it is Nothing until created.
    ''' </summary>
    Public Shared cmw_MapWindow As CustomMdiWindow

#Region " Task Painter global variables "
    ' Task Painter global variables
    ' Used by the Task Painter to determine if the task has a map marker
    Public Shared bool_MapTaskMilestone As Boolean
    ' Used by the Task Painter to determine if the task has a start date
    Public Shared dat_MapTaskStartDate As Date

    ''' <summary>
    ''' Due date companion to dat_MapTaskStartDate; it defaults to Date.MinValue when the Task
    ''' Painter has not set it.
    ''' </summary>
    Public Shared dat_MapTaskDueDate As Date
    ''' <summary>
    ''' The unit is stored separately from int_MapTaskDuration, so the number only has meaning
    ''' together with this enum, which defaults to its 0 member.
    ''' </summary>
    Public Shared enu_MapTaskDurationUnit As MmDurationUnit
    ' Used by the Task Painter to determine if the user is requesting to save a 'duration' topic property or not
    Public Shared int_MapTaskDuration As Integer
    ''' <summary>
    ''' Effort uses the same split as duration: a unit enum here and an Integer amount in
    ''' int_MapEffortDuration.
    ''' </summary>
    Public Shared enu_MapTaskEffortDuration As MmDurationUnit
    Public Shared int_MapEffortDuration As Integer
#End Region ' Task Painter global variables

#Region " ImageExporter global variables "
    ' ImageExporter global variables
#End Region ' ImageExporter global variables

End Class
