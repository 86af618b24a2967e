Option Strict On
Option Explicit On
Imports System.Configuration

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property AutoRelationship() As Boolean
            Get
                Return CType(Me("AutoRelationship"), Boolean)
            End Get
            Set
                Me("AutoRelationship") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property AutoTask() As Boolean
            Get
                Return CType(Me("AutoTask"), Boolean)
            End Get
            Set
                Me("AutoTask") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property AutoViewRelationshipsEnabled() As Boolean
            Get
                Return CType(Me("AutoViewRelationshipsEnabled"), Boolean)
            End Get
            Set
                Me("AutoViewRelationshipsEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property AutoViewTaskInfoEnabled() As Boolean
            Get
                Return CType(Me("AutoViewTaskInfoEnabled"), Boolean)
            End Get
            Set
                Me("AutoViewTaskInfoEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property CollectionAccessEnabled() As Boolean
            Get
                Return CType(Me("CollectionAccessEnabled"), Boolean)
            End Get
            Set
                Me("CollectionAccessEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property CollectionAccessQL() As Boolean
            Get
                Return CType(Me("CollectionAccessQL"), Boolean)
            End Get
            Set
                Me("CollectionAccessQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property CollectionViewDetails() As Boolean
            Get
                Return CType(Me("CollectionViewDetails"), Boolean)
            End Get
            Set
                Me("CollectionViewDetails") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property CombineSubTopicsEnabled() As Boolean
            Get
                Return CType(Me("CombineSubTopicsEnabled"), Boolean)
            End Get
            Set
                Me("CombineSubTopicsEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property EditNotesFontEnabled() As Boolean
            Get
                Return CType(Me("EditNotesFontEnabled"), Boolean)
            End Get
            Set
                Me("EditNotesFontEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property EditPropertyValueEnabled() As Boolean
            Get
                Return CType(Me("EditPropertyValueEnabled"), Boolean)
            End Get
            Set
                Me("EditPropertyValueEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property FixedWidthTopicEnabled() As Boolean
            Get
                Return CType(Me("FixedWidthTopicEnabled"), Boolean)
            End Get
            Set
                Me("FixedWidthTopicEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property FP_Enabled() As Boolean
            Get
                Return CType(Me("FP_Enabled"), Boolean)
            End Get
            Set
                Me("FP_Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property FP_Quick_Menu() As Boolean
            Get
                Return CType(Me("FP_Quick_Menu"), Boolean)
            End Get
            Set
                Me("FP_Quick_Menu") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property HomeTopicEnabled() As Boolean
            Get
                Return CType(Me("HomeTopicEnabled"), Boolean)
            End Get
            Set
                Me("HomeTopicEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property LeftAlignedMapEnabled() As Boolean
            Get
                Return CType(Me("LeftAlignedMapEnabled"), Boolean)
            End Get
            Set
                Me("LeftAlignedMapEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property Link2AttachmentEnabled() As Boolean
            Get
                Return CType(Me("Link2AttachmentEnabled"), Boolean)
            End Get
            Set
                Me("Link2AttachmentEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MAPFavouritesEnabled() As Boolean
            Get
                Return CType(Me("MAPFavouritesEnabled"), Boolean)
            End Get
            Set
                Me("MAPFavouritesEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MapSweepEnabled() As Boolean
            Get
                Return CType(Me("MapSweepEnabled"), Boolean)
            End Get
            Set
                Me("MapSweepEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MapTrackerEnabled() As Boolean
            Get
                Return CType(Me("MapTrackerEnabled"), Boolean)
            End Get
            Set
                Me("MapTrackerEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property mnuBiggerplateEnabled() As Boolean
            Get
                Return CType(Me("mnuBiggerplateEnabled"), Boolean)
            End Get
            Set
                Me("mnuBiggerplateEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property mnuMapsForThatEnabled() As Boolean
            Get
                Return CType(Me("mnuMapsForThatEnabled"), Boolean)
            End Get
            Set
                Me("mnuMapsForThatEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MS_AutoSnapEnabled() As Boolean
            Get
                Return CType(Me("MS_AutoSnapEnabled"), Boolean)
            End Get
            Set
                Me("MS_AutoSnapEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MS_Enabled() As Boolean
            Get
                Return CType(Me("MS_Enabled"), Boolean)
            End Get
            Set
                Me("MS_Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MS_Map_Quick_Menu() As Boolean
            Get
                Return CType(Me("MS_Map_Quick_Menu"), Boolean)
            End Get
            Set
                Me("MS_Map_Quick_Menu") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MS_UserDefaultDirectory() As String
            Get
                Return CType(Me("MS_UserDefaultDirectory"), String)
            End Get
            Set
                Me("MS_UserDefaultDirectory") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsAttachments() As Boolean
            Get
                Return CType(Me("MsAttachments"), Boolean)
            End Get
            Set
                Me("MsAttachments") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsBoundary() As Boolean
            Get
                Return CType(Me("MsBoundary"), Boolean)
            End Get
            Set
                Me("MsBoundary") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsBullets() As Boolean
            Get
                Return CType(Me("MsBullets"), Boolean)
            End Get
            Set
                Me("MsBullets") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsCallOuts() As Boolean
            Get
                Return CType(Me("MsCallOuts"), Boolean)
            End Get
            Set
                Me("MsCallOuts") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsFormulas() As Boolean
            Get
                Return CType(Me("MsFormulas"), Boolean)
            End Get
            Set
                Me("MsFormulas") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsHyperlinks() As Boolean
            Get
                Return CType(Me("MsHyperlinks"), Boolean)
            End Get
            Set
                Me("MsHyperlinks") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsIcons() As Boolean
            Get
                Return CType(Me("MsIcons"), Boolean)
            End Get
            Set
                Me("MsIcons") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsImages() As Boolean
            Get
                Return CType(Me("MsImages"), Boolean)
            End Get
            Set
                Me("MsImages") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsNotes() As Boolean
            Get
                Return CType(Me("MsNotes"), Boolean)
            End Get
            Set
                Me("MsNotes") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsProperties() As Boolean
            Get
                Return CType(Me("MsProperties"), Boolean)
            End Get
            Set
                Me("MsProperties") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsRelationships() As Boolean
            Get
                Return CType(Me("MsRelationships"), Boolean)
            End Get
            Set
                Me("MsRelationships") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsResources() As Boolean
            Get
                Return CType(Me("MsResources"), Boolean)
            End Get
            Set
                Me("MsResources") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsReviews() As Boolean
            Get
                Return CType(Me("MsReviews"), Boolean)
            End Get
            Set
                Me("MsReviews") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MsTasks() As Boolean
            Get
                Return CType(Me("MsTasks"), Boolean)
            End Get
            Set
                Me("MsTasks") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property mtDatabaseConnectionString() As String
            Get
                Return CType(Me("mtDatabaseConnectionString"), String)
            End Get
            Set
                Me("mtDatabaseConnectionString") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("Uncategorized")>
        Public Property mtDefaultCategory() As String
            Get
                Return CType(Me("mtDefaultCategory"), String)
            End Get
            Set
                Me("mtDefaultCategory") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property mtDefaultDatabasePath() As String
            Get
                Return CType(Me("mtDefaultDatabasePath"), String)
            End Get
            Set
                Me("mtDefaultDatabasePath") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property mtDefaultDatabasePathStatic() As String
            Get
                Return CType(Me("mtDefaultDatabasePathStatic"), String)
            End Get
            Set
                Me("mtDefaultDatabasePathStatic") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property mtDefaultImageDirectory() As String
            Get
                Return CType(Me("mtDefaultImageDirectory"), String)
            End Get
            Set
                Me("mtDefaultImageDirectory") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property mtDefaultImageDirectoryStatic() As String
            Get
                Return CType(Me("mtDefaultImageDirectoryStatic"), String)
            End Get
            Set
                Me("mtDefaultImageDirectoryStatic") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("Preview")>
        Public Property mtDefaultMouseClick() As String
            Get
                Return CType(Me("mtDefaultMouseClick"), String)
            End Get
            Set
                Me("mtDefaultMouseClick") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property mtInstallDate() As String
            Get
                Return CType(Me("mtInstallDate"), String)
            End Get
            Set
                Me("mtInstallDate") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property mtMapConfirmations() As Boolean
            Get
                Return CType(Me("mtMapConfirmations"), Boolean)
            End Get
            Set
                Me("mtMapConfirmations") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property mtMapManagerEnabled() As Boolean
            Get
                Return CType(Me("mtMapManagerEnabled"), Boolean)
            End Get
            Set
                Me("mtMapManagerEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("My Link 1")>
        Public Property MyLink1Caption() As String
            Get
                Return CType(Me("MyLink1Caption"), String)
            End Get
            Set
                Me("MyLink1Caption") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink1Default() As Boolean
            Get
                Return CType(Me("MyLink1Default"), Boolean)
            End Get
            Set
                Me("MyLink1Default") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MyLink1Enabled() As Boolean
            Get
                Return CType(Me("MyLink1Enabled"), Boolean)
            End Get
            Set
                Me("MyLink1Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink1External() As Boolean
            Get
                Return CType(Me("MyLink1External"), Boolean)
            End Get
            Set
                Me("MyLink1External") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink1Icon() As String
            Get
                Return CType(Me("MyLink1Icon"), String)
            End Get
            Set
                Me("MyLink1Icon") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink1Target() As String
            Get
                Return CType(Me("MyLink1Target"), String)
            End Get
            Set
                Me("MyLink1Target") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("url")>
        Public Property MyLink1Type() As String
            Get
                Return CType(Me("MyLink1Type"), String)
            End Get
            Set
                Me("MyLink1Type") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("My Link 2")>
        Public Property MyLink2Caption() As String
            Get
                Return CType(Me("MyLink2Caption"), String)
            End Get
            Set
                Me("MyLink2Caption") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink2Default() As Boolean
            Get
                Return CType(Me("MyLink2Default"), Boolean)
            End Get
            Set
                Me("MyLink2Default") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MyLink2Enabled() As Boolean
            Get
                Return CType(Me("MyLink2Enabled"), Boolean)
            End Get
            Set
                Me("MyLink2Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink2External() As Boolean
            Get
                Return CType(Me("MyLink2External"), Boolean)
            End Get
            Set
                Me("MyLink2External") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink2Icon() As String
            Get
                Return CType(Me("MyLink2Icon"), String)
            End Get
            Set
                Me("MyLink2Icon") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink2Target() As String
            Get
                Return CType(Me("MyLink2Target"), String)
            End Get
            Set
                Me("MyLink2Target") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("url")>
        Public Property MyLink2Type() As String
            Get
                Return CType(Me("MyLink2Type"), String)
            End Get
            Set
                Me("MyLink2Type") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("My Link 3")>
        Public Property MyLink3Caption() As String
            Get
                Return CType(Me("MyLink3Caption"), String)
            End Get
            Set
                Me("MyLink3Caption") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink3Default() As Boolean
            Get
                Return CType(Me("MyLink3Default"), Boolean)
            End Get
            Set
                Me("MyLink3Default") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MyLink3Enabled() As Boolean
            Get
                Return CType(Me("MyLink3Enabled"), Boolean)
            End Get
            Set
                Me("MyLink3Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink3External() As Boolean
            Get
                Return CType(Me("MyLink3External"), Boolean)
            End Get
            Set
                Me("MyLink3External") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink3Icon() As String
            Get
                Return CType(Me("MyLink3Icon"), String)
            End Get
            Set
                Me("MyLink3Icon") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink3Target() As String
            Get
                Return CType(Me("MyLink3Target"), String)
            End Get
            Set
                Me("MyLink3Target") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("url")>
        Public Property MyLink3Type() As String
            Get
                Return CType(Me("MyLink3Type"), String)
            End Get
            Set
                Me("MyLink3Type") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("My Link 4")>
        Public Property MyLink4Caption() As String
            Get
                Return CType(Me("MyLink4Caption"), String)
            End Get
            Set
                Me("MyLink4Caption") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink4Default() As Boolean
            Get
                Return CType(Me("MyLink4Default"), Boolean)
            End Get
            Set
                Me("MyLink4Default") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MyLink4Enabled() As Boolean
            Get
                Return CType(Me("MyLink4Enabled"), Boolean)
            End Get
            Set
                Me("MyLink4Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink4External() As Boolean
            Get
                Return CType(Me("MyLink4External"), Boolean)
            End Get
            Set
                Me("MyLink4External") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink4Icon() As String
            Get
                Return CType(Me("MyLink4Icon"), String)
            End Get
            Set
                Me("MyLink4Icon") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink4Target() As String
            Get
                Return CType(Me("MyLink4Target"), String)
            End Get
            Set
                Me("MyLink4Target") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("url")>
        Public Property MyLink4Type() As String
            Get
                Return CType(Me("MyLink4Type"), String)
            End Get
            Set
                Me("MyLink4Type") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("My Link 5")>
        Public Property MyLink5Caption() As String
            Get
                Return CType(Me("MyLink5Caption"), String)
            End Get
            Set
                Me("MyLink5Caption") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink5Default() As Boolean
            Get
                Return CType(Me("MyLink5Default"), Boolean)
            End Get
            Set
                Me("MyLink5Default") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property MyLink5Enabled() As Boolean
            Get
                Return CType(Me("MyLink5Enabled"), Boolean)
            End Get
            Set
                Me("MyLink5Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property MyLink5External() As Boolean
            Get
                Return CType(Me("MyLink5External"), Boolean)
            End Get
            Set
                Me("MyLink5External") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink5Icon() As String
            Get
                Return CType(Me("MyLink5Icon"), String)
            End Get
            Set
                Me("MyLink5Icon") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property MyLink5Target() As String
            Get
                Return CType(Me("MyLink5Target"), String)
            End Get
            Set
                Me("MyLink5Target") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("url")>
        Public Property MyLink5Type() As String
            Get
                Return CType(Me("MyLink5Type"), String)
            End Get
            Set
                Me("MyLink5Type") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property PropertyManagerEnabled() As Boolean
            Get
                Return CType(Me("PropertyManagerEnabled"), Boolean)
            End Get
            Set
                Me("PropertyManagerEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property PropertyManagerFav() As Boolean
            Get
                Return CType(Me("PropertyManagerFav"), Boolean)
            End Get
            Set
                Me("PropertyManagerFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property QsDueDate() As Boolean
            Get
                Return CType(Me("QsDueDate"), Boolean)
            End Get
            Set
                Me("QsDueDate") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property QsDuration() As Boolean
            Get
                Return CType(Me("QsDuration"), Boolean)
            End Get
            Set
                Me("QsDuration") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property QsEffort() As Boolean
            Get
                Return CType(Me("QsEffort"), Boolean)
            End Get
            Set
                Me("QsEffort") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property QsPriority() As Boolean
            Get
                Return CType(Me("QsPriority"), Boolean)
            End Get
            Set
                Me("QsPriority") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property QsProgress() As Boolean
            Get
                Return CType(Me("QsProgress"), Boolean)
            End Get
            Set
                Me("QsProgress") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property QsStartDate() As Boolean
            Get
                Return CType(Me("QsStartDate"), Boolean)
            End Get
            Set
                Me("QsStartDate") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property QsTopicText() As Boolean
            Get
                Return CType(Me("QsTopicText"), Boolean)
            End Get
            Set
                Me("QsTopicText") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property QuickSortEnabled() As Boolean
            Get
                Return CType(Me("QuickSortEnabled"), Boolean)
            End Get
            Set
                Me("QuickSortEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property QuickTask() As Boolean
            Get
                Return CType(Me("QuickTask"), Boolean)
            End Get
            Set
                Me("QuickTask") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property QuickTaskHomeEnabled() As Boolean
            Get
                Return CType(Me("QuickTaskHomeEnabled"), Boolean)
            End Get
            Set
                Me("QuickTaskHomeEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property ResizeImage() As Boolean
            Get
                Return CType(Me("ResizeImage"), Boolean)
            End Get
            Set
                Me("ResizeImage") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("100")>
        Public Property ResizeImageHeight() As Single
            Get
                Return CType(Me("ResizeImageHeight"), Single)
            End Get
            Set
                Me("ResizeImageHeight") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("100")>
        Public Property ResizeImageWidth() As Single
            Get
                Return CType(Me("ResizeImageWidth"), Single)
            End Get
            Set
                Me("ResizeImageWidth") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property Send2LinkedMapsEnabled() As Boolean
            Get
                Return CType(Me("Send2LinkedMapsEnabled"), Boolean)
            End Get
            Set
                Me("Send2LinkedMapsEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settAutoRelationshipFav() As Boolean
            Get
                Return CType(Me("settAutoRelationshipFav"), Boolean)
            End Get
            Set
                Me("settAutoRelationshipFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettAutoRemoveExtendedProperties() As Boolean
            Get
                Return CType(Me("SettAutoRemoveExtendedProperties"), Boolean)
            End Get
            Set
                Me("SettAutoRemoveExtendedProperties") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settAutoTaskFav() As Boolean
            Get
                Return CType(Me("settAutoTaskFav"), Boolean)
            End Get
            Set
                Me("settAutoTaskFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettcbMoveStartDateFav() As Boolean
            Get
                Return CType(Me("SettcbMoveStartDateFav"), Boolean)
            End Get
            Set
                Me("SettcbMoveStartDateFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settCheckForUpdates() As Boolean
            Get
                Return CType(Me("settCheckForUpdates"), Boolean)
            End Get
            Set
                Me("settCheckForUpdates") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settCombineSubTopicsFav() As Boolean
            Get
                Return CType(Me("settCombineSubTopicsFav"), Boolean)
            End Get
            Set
                Me("settCombineSubTopicsFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettCopyPropertiesEnabled() As Boolean
            Get
                Return CType(Me("SettCopyPropertiesEnabled"), Boolean)
            End Get
            Set
                Me("SettCopyPropertiesEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettCopyPropertiesQL() As Boolean
            Get
                Return CType(Me("SettCopyPropertiesQL"), Boolean)
            End Get
            Set
                Me("SettCopyPropertiesQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettCopyPropertyValues() As Boolean
            Get
                Return CType(Me("SettCopyPropertyValues"), Boolean)
            End Get
            Set
                Me("SettCopyPropertyValues") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settCustomSearchEngineId() As String
            Get
                Return CType(Me("settCustomSearchEngineId"), String)
            End Get
            Set
                Me("settCustomSearchEngineId") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("https://www.googleapis.com/customsearch/v1?")>
        Public Property settCustomSearchUrl() As String
            Get
                Return CType(Me("settCustomSearchUrl"), String)
            End Get
            Set
                Me("settCustomSearchUrl") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("http://www.addin-updates.example")>
        Public Property settUpdateSiteUrl() As String
            Get
                Return CType(Me("settUpdateSiteUrl"), String)
            End Get
            Set
                Me("settUpdateSiteUrl") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settDisplayFormsCenterScreen() As Boolean
            Get
                Return CType(Me("settDisplayFormsCenterScreen"), Boolean)
            End Get
            Set
                Me("settDisplayFormsCenterScreen") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settDualRibbonEnabled() As Boolean
            Get
                Return CType(Me("settDualRibbonEnabled"), Boolean)
            End Get
            Set
                Me("settDualRibbonEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettEditNotesFontQL() As Boolean
            Get
                Return CType(Me("SettEditNotesFontQL"), Boolean)
            End Get
            Set
                Me("SettEditNotesFontQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettEditPropertyValueQL() As Boolean
            Get
                Return CType(Me("SettEditPropertyValueQL"), Boolean)
            End Get
            Set
                Me("SettEditPropertyValueQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettExcelPropertiesEnabled() As Boolean
            Get
                Return CType(Me("SettExcelPropertiesEnabled"), Boolean)
            End Get
            Set
                Me("SettExcelPropertiesEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettExcelPropertiesQL() As Boolean
            Get
                Return CType(Me("SettExcelPropertiesQL"), Boolean)
            End Get
            Set
                Me("SettExcelPropertiesQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettExtendedPropertiesCommandEnabled() As Boolean
            Get
                Return CType(Me("SettExtendedPropertiesCommandEnabled"), Boolean)
            End Get
            Set
                Me("SettExtendedPropertiesCommandEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettExtendedPropertiesCommandQL() As Boolean
            Get
                Return CType(Me("SettExtendedPropertiesCommandQL"), Boolean)
            End Get
            Set
                Me("SettExtendedPropertiesCommandQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettExtendedPropertiesEnabled() As Boolean
            Get
                Return CType(Me("SettExtendedPropertiesEnabled"), Boolean)
            End Get
            Set
                Me("SettExtendedPropertiesEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettExtendedPropertiesReadOnly() As Boolean
            Get
                Return CType(Me("SettExtendedPropertiesReadOnly"), Boolean)
            End Get
            Set
                Me("SettExtendedPropertiesReadOnly") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("0")>
        Public Property settFixedTopicWidthBottomMargin() As Single
            Get
                Return CType(Me("settFixedTopicWidthBottomMargin"), Single)
            End Get
            Set
                Me("settFixedTopicWidthBottomMargin") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("200")>
        Public Property settFixedTopicWidthDefaultWidth() As Single
            Get
                Return CType(Me("settFixedTopicWidthDefaultWidth"), Single)
            End Get
            Set
                Me("settFixedTopicWidthDefaultWidth") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settFixedTopicWidthFav() As Boolean
            Get
                Return CType(Me("settFixedTopicWidthFav"), Boolean)
            End Get
            Set
                Me("settFixedTopicWidthFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("Above Text")>
        Public Property settFixedTopicWidthImagePosition() As String
            Get
                Return CType(Me("settFixedTopicWidthImagePosition"), String)
            End Get
            Set
                Me("settFixedTopicWidthImagePosition") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("0")>
        Public Property settFixedTopicWidthTopMargin() As Single
            Get
                Return CType(Me("settFixedTopicWidthTopMargin"), Single)
            End Get
            Set
                Me("settFixedTopicWidthTopMargin") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settFixedWidthMarginAdjust() As Boolean
            Get
                Return CType(Me("settFixedWidthMarginAdjust"), Boolean)
            End Get
            Set
                Me("settFixedWidthMarginAdjust") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settGoogleApiKey() As String
            Get
                Return CType(Me("settGoogleApiKey"), String)
            End Get
            Set
                Me("settGoogleApiKey") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settGoogleSearchPlusEnabled() As Boolean
            Get
                Return CType(Me("settGoogleSearchPlusEnabled"), Boolean)
            End Get
            Set
                Me("settGoogleSearchPlusEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settGoogleSearchPlusFav() As Boolean
            Get
                Return CType(Me("settGoogleSearchPlusFav"), Boolean)
            End Get
            Set
                Me("settGoogleSearchPlusFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settHomeTopicFav() As Boolean
            Get
                Return CType(Me("settHomeTopicFav"), Boolean)
            End Get
            Set
                Me("settHomeTopicFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettImageExportEnabled() As Boolean
            Get
                Return CType(Me("SettImageExportEnabled"), Boolean)
            End Get
            Set
                Me("SettImageExportEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettImageExportFavEnabled() As Boolean
            Get
                Return CType(Me("SettImageExportFavEnabled"), Boolean)
            End Get
            Set
                Me("SettImageExportFavEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettImageExtractorQuickMenuEnabled() As Boolean
            Get
                Return CType(Me("SettImageExtractorQuickMenuEnabled"), Boolean)
            End Get
            Set
                Me("SettImageExtractorQuickMenuEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettImageExtrcatorEnabled() As Boolean
            Get
                Return CType(Me("SettImageExtrcatorEnabled"), Boolean)
            End Get
            Set
                Me("SettImageExtrcatorEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settImageResizeFav() As Boolean
            Get
                Return CType(Me("settImageResizeFav"), Boolean)
            End Get
            Set
                Me("settImageResizeFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settImageResizeHeightLocked() As Boolean
            Get
                Return CType(Me("settImageResizeHeightLocked"), Boolean)
            End Get
            Set
                Me("settImageResizeHeightLocked") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settImageResizeWidthLocked() As Boolean
            Get
                Return CType(Me("settImageResizeWidthLocked"), Boolean)
            End Get
            Set
                Me("settImageResizeWidthLocked") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettImgExtractorClearDirectory() As Boolean
            Get
                Return CType(Me("SettImgExtractorClearDirectory"), Boolean)
            End Get
            Set
                Me("SettImgExtractorClearDirectory") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettImgExtractorIncludeBoth() As Boolean
            Get
                Return CType(Me("SettImgExtractorIncludeBoth"), Boolean)
            End Get
            Set
                Me("SettImgExtractorIncludeBoth") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettImgExtractorIncludeIcons() As Boolean
            Get
                Return CType(Me("SettImgExtractorIncludeIcons"), Boolean)
            End Get
            Set
                Me("SettImgExtractorIncludeIcons") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettImgExtractorIncludeImages() As Boolean
            Get
                Return CType(Me("SettImgExtractorIncludeImages"), Boolean)
            End Get
            Set
                Me("SettImgExtractorIncludeImages") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettImgExtractorOpenFolderOnExtraction() As Boolean
            Get
                Return CType(Me("SettImgExtractorOpenFolderOnExtraction"), Boolean)
            End Get
            Set
                Me("SettImgExtractorOpenFolderOnExtraction") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property SettImgExtractorPath() As String
            Get
                Return CType(Me("SettImgExtractorPath"), String)
            End Get
            Set
                Me("SettImgExtractorPath") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("2000-01-01")>
        Public Property settLastUpdateDate() As Date
            Get
                Return CType(Me("settLastUpdateDate"), Date)
            End Get
            Set
                Me("settLastUpdateDate") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settLink2AttachmentFav() As Boolean
            Get
                Return CType(Me("settLink2AttachmentFav"), Boolean)
            End Get
            Set
                Me("settLink2AttachmentFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settLogTopicChnageToReview() As Boolean
            Get
                Return CType(Me("settLogTopicChnageToReview"), Boolean)
            End Get
            Set
                Me("settLogTopicChnageToReview") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettMAPFavouritesQL() As Boolean
            Get
                Return CType(Me("SettMAPFavouritesQL"), Boolean)
            End Get
            Set
                Me("SettMAPFavouritesQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settMapSweepFav() As Boolean
            Get
                Return CType(Me("settMapSweepFav"), Boolean)
            End Get
            Set
                Me("settMapSweepFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettMapTrackerQL() As Boolean
            Get
                Return CType(Me("SettMapTrackerQL"), Boolean)
            End Get
            Set
                Me("SettMapTrackerQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settMarkersLoaded() As Boolean
            Get
                Return CType(Me("settMarkersLoaded"), Boolean)
            End Get
            Set
                Me("settMarkersLoaded") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settMediaPlayerEnabled() As Boolean
            Get
                Return CType(Me("settMediaPlayerEnabled"), Boolean)
            End Get
            Set
                Me("settMediaPlayerEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settMediaPlayerIsEnabledInRibbon() As Boolean
            Get
                Return CType(Me("settMediaPlayerIsEnabledInRibbon"), Boolean)
            End Get
            Set
                Me("settMediaPlayerIsEnabledInRibbon") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settMediaPlayerIsFavorite() As Boolean
            Get
                Return CType(Me("settMediaPlayerIsFavorite"), Boolean)
            End Get
            Set
                Me("settMediaPlayerIsFavorite") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettMoveStartDateEnabled() As Boolean
            Get
                Return CType(Me("SettMoveStartDateEnabled"), Boolean)
            End Get
            Set
                Me("SettMoveStartDateEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettMultiDependencyEnabled() As Boolean
            Get
                Return CType(Me("SettMultiDependencyEnabled"), Boolean)
            End Get
            Set
                Me("SettMultiDependencyEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettMultiDependencyQuickMenu() As Boolean
            Get
                Return CType(Me("SettMultiDependencyQuickMenu"), Boolean)
            End Get
            Set
                Me("SettMultiDependencyQuickMenu") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettMultiFileLinkerEnabled() As Boolean
            Get
                Return CType(Me("SettMultiFileLinkerEnabled"), Boolean)
            End Get
            Set
                Me("SettMultiFileLinkerEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettMultiFileLinkerFav() As Boolean
            Get
                Return CType(Me("SettMultiFileLinkerFav"), Boolean)
            End Get
            Set
                Me("SettMultiFileLinkerFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettMultiMapHTML5Enabled() As Boolean
            Get
                Return CType(Me("SettMultiMapHTML5Enabled"), Boolean)
            End Get
            Set
                Me("SettMultiMapHTML5Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettMultiMapHTML5QL() As Boolean
            Get
                Return CType(Me("SettMultiMapHTML5QL"), Boolean)
            End Get
            Set
                Me("SettMultiMapHTML5QL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property SettMyMapsFavorites() As String
            Get
                Return CType(Me("SettMyMapsFavorites"), String)
            End Get
            Set
                Me("SettMyMapsFavorites") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settMyMapsPlusBoxPath() As String
            Get
                Return CType(Me("settMyMapsPlusBoxPath"), String)
            End Get
            Set
                Me("settMyMapsPlusBoxPath") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settMyMapsPlusDropBoxPath() As String
            Get
                Return CType(Me("settMyMapsPlusDropBoxPath"), String)
            End Get
            Set
                Me("settMyMapsPlusDropBoxPath") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settMyMapsPlusEnhancedMode() As Boolean
            Get
                Return CType(Me("settMyMapsPlusEnhancedMode"), Boolean)
            End Get
            Set
                Me("settMyMapsPlusEnhancedMode") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settMyMapsPlusGoogleDrivePath() As String
            Get
                Return CType(Me("settMyMapsPlusGoogleDrivePath"), String)
            End Get
            Set
                Me("settMyMapsPlusGoogleDrivePath") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settMyMapsPlusNotifications1() As Boolean
            Get
                Return CType(Me("settMyMapsPlusNotifications1"), Boolean)
            End Get
            Set
                Me("settMyMapsPlusNotifications1") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settMyMapsPlusOneDrivePath() As String
            Get
                Return CType(Me("settMyMapsPlusOneDrivePath"), String)
            End Get
            Set
                Me("settMyMapsPlusOneDrivePath") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settMyMapsPlusShowMindManagerFilesOnly() As Boolean
            Get
                Return CType(Me("settMyMapsPlusShowMindManagerFilesOnly"), Boolean)
            End Get
            Set
                Me("settMyMapsPlusShowMindManagerFilesOnly") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settOutMapFav() As Boolean
            Get
                Return CType(Me("settOutMapFav"), Boolean)
            End Get
            Set
                Me("settOutMapFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settOutMapIsEnabledInRibbon() As Boolean
            Get
                Return CType(Me("settOutMapIsEnabledInRibbon"), Boolean)
            End Get
            Set
                Me("settOutMapIsEnabledInRibbon") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settOutMapMsgBody() As Boolean
            Get
                Return CType(Me("settOutMapMsgBody"), Boolean)
            End Get
            Set
                Me("settOutMapMsgBody") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettOutMapProperties() As Boolean
            Get
                Return CType(Me("SettOutMapProperties"), Boolean)
            End Get
            Set
                Me("SettOutMapProperties") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settOutMapRecursive() As Boolean
            Get
                Return CType(Me("settOutMapRecursive"), Boolean)
            End Get
            Set
                Me("settOutMapRecursive") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settOutMapReturnAddress() As Boolean
            Get
                Return CType(Me("settOutMapReturnAddress"), Boolean)
            End Get
            Set
                Me("settOutMapReturnAddress") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settOutMapSaveAttachments() As Boolean
            Get
                Return CType(Me("settOutMapSaveAttachments"), Boolean)
            End Get
            Set
                Me("settOutMapSaveAttachments") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettOutMapSaveMsg() As Boolean
            Get
                Return CType(Me("SettOutMapSaveMsg"), Boolean)
            End Get
            Set
                Me("SettOutMapSaveMsg") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settPdfLinkToPageEnabled() As Boolean
            Get
                Return CType(Me("settPdfLinkToPageEnabled"), Boolean)
            End Get
            Set
                Me("settPdfLinkToPageEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settPdfLinkToPageFav() As Boolean
            Get
                Return CType(Me("settPdfLinkToPageFav"), Boolean)
            End Get
            Set
                Me("settPdfLinkToPageFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettPropertyRenamerEnabled() As Boolean
            Get
                Return CType(Me("SettPropertyRenamerEnabled"), Boolean)
            End Get
            Set
                Me("SettPropertyRenamerEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettPropertyRenamerFav() As Boolean
            Get
                Return CType(Me("SettPropertyRenamerFav"), Boolean)
            End Get
            Set
                Me("SettPropertyRenamerFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("0")>
        Public Property settQtDuration() As Integer
            Get
                Return CType(Me("settQtDuration"), Integer)
            End Get
            Set
                Me("settQtDuration") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settQtDurrationUnit() As String
            Get
                Return CType(Me("settQtDurrationUnit"), String)
            End Get
            Set
                Me("settQtDurrationUnit") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("0")>
        Public Property settQtEffortDuration() As Integer
            Get
                Return CType(Me("settQtEffortDuration"), Integer)
            End Get
            Set
                Me("settQtEffortDuration") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settQtEffortDurrationUnit() As String
            Get
                Return CType(Me("settQtEffortDurrationUnit"), String)
            End Get
            Set
                Me("settQtEffortDurrationUnit") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settQtMenu() As Boolean
            Get
                Return CType(Me("settQtMenu"), Boolean)
            End Get
            Set
                Me("settQtMenu") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settQtMilestone() As Boolean
            Get
                Return CType(Me("settQtMilestone"), Boolean)
            End Get
            Set
                Me("settQtMilestone") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("0")>
        Public Property settQtPriority() As Integer
            Get
                Return CType(Me("settQtPriority"), Integer)
            End Get
            Set
                Me("settQtPriority") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("0")>
        Public Property settQtProgress() As Integer
            Get
                Return CType(Me("settQtProgress"), Integer)
            End Get
            Set
                Me("settQtProgress") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settQtResources() As String
            Get
                Return CType(Me("settQtResources"), String)
            End Get
            Set
                Me("settQtResources") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("Day")>
        Public Property settQtStartDateDuration() As String
            Get
                Return CType(Me("settQtStartDateDuration"), String)
            End Get
            Set
                Me("settQtStartDateDuration") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("0")>
        Public Property settQtStartDateInteger() As Integer
            Get
                Return CType(Me("settQtStartDateInteger"), Integer)
            End Get
            Set
                Me("settQtStartDateInteger") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettQuickPdfEnabled() As Boolean
            Get
                Return CType(Me("SettQuickPdfEnabled"), Boolean)
            End Get
            Set
                Me("SettQuickPdfEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettQuickPdfQL() As Boolean
            Get
                Return CType(Me("SettQuickPdfQL"), Boolean)
            End Get
            Set
                Me("SettQuickPdfQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettQuickSortQL() As Boolean
            Get
                Return CType(Me("SettQuickSortQL"), Boolean)
            End Get
            Set
                Me("SettQuickSortQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settQuickTaskFav() As Boolean
            Get
                Return CType(Me("settQuickTaskFav"), Boolean)
            End Get
            Set
                Me("settQuickTaskFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("0")>
        Public Property settQuota() As Integer
            Get
                Return CType(Me("settQuota"), Integer)
            End Get
            Set
                Me("settQuota") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("2000-01-01")>
        Public Property settResourcesUnpackedDate() As Date
            Get
                Return CType(Me("settResourcesUnpackedDate"), Date)
            End Get
            Set
                Me("settResourcesUnpackedDate") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settShowDualRibbonDialogAtStartup() As Boolean
            Get
                Return CType(Me("settShowDualRibbonDialogAtStartup"), Boolean)
            End Get
            Set
                Me("settShowDualRibbonDialogAtStartup") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settShowHidePropertiesFav() As Boolean
            Get
                Return CType(Me("settShowHidePropertiesFav"), Boolean)
            End Get
            Set
                Me("settShowHidePropertiesFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settSplitTopicEnabled() As Boolean
            Get
                Return CType(Me("settSplitTopicEnabled"), Boolean)
            End Get
            Set
                Me("settSplitTopicEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settSplitTopicFav() As Boolean
            Get
                Return CType(Me("settSplitTopicFav"), Boolean)
            End Get
            Set
                Me("settSplitTopicFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settSumTopicsFav() As Boolean
            Get
                Return CType(Me("settSumTopicsFav"), Boolean)
            End Get
            Set
                Me("settSumTopicsFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettSymbolsEnabled() As Boolean
            Get
                Return CType(Me("SettSymbolsEnabled"), Boolean)
            End Get
            Set
                Me("SettSymbolsEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettSymbolsQL() As Boolean
            Get
                Return CType(Me("SettSymbolsQL"), Boolean)
            End Get
            Set
                Me("SettSymbolsQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTaskPainterFav() As Boolean
            Get
                Return CType(Me("settTaskPainterFav"), Boolean)
            End Get
            Set
                Me("settTaskPainterFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTaskPaneFav() As Boolean
            Get
                Return CType(Me("settTaskPaneFav"), Boolean)
            End Get
            Set
                Me("settTaskPaneFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settTodaysDate() As String
            Get
                Return CType(Me("settTodaysDate"), String)
            End Get
            Set
                Me("settTodaysDate") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settToggleCustomProperties() As Boolean
            Get
                Return CType(Me("settToggleCustomProperties"), Boolean)
            End Get
            Set
                Me("settToggleCustomProperties") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property settToggleCustomPropertiesEnabled() As Boolean
            Get
                Return CType(Me("settToggleCustomPropertiesEnabled"), Boolean)
            End Get
            Set
                Me("settToggleCustomPropertiesEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopic2DateFav() As Boolean
            Get
                Return CType(Me("settTopic2DateFav"), Boolean)
            End Get
            Set
                Me("settTopic2DateFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopic2MarkerFav() As Boolean
            Get
                Return CType(Me("settTopic2MarkerFav"), Boolean)
            End Get
            Set
                Me("settTopic2MarkerFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopic2NotesFav() As Boolean
            Get
                Return CType(Me("settTopic2NotesFav"), Boolean)
            End Get
            Set
                Me("settTopic2NotesFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopic2TopicFav() As Boolean
            Get
                Return CType(Me("settTopic2TopicFav"), Boolean)
            End Get
            Set
                Me("settTopic2TopicFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopicAudioNoteFav() As Boolean
            Get
                Return CType(Me("settTopicAudioNoteFav"), Boolean)
            End Get
            Set
                Me("settTopicAudioNoteFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopicCalculatorFav() As Boolean
            Get
                Return CType(Me("settTopicCalculatorFav"), Boolean)
            End Get
            Set
                Me("settTopicCalculatorFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopicCallOutFav() As Boolean
            Get
                Return CType(Me("settTopicCallOutFav"), Boolean)
            End Get
            Set
                Me("settTopicCallOutFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettTopicCountDefaultOn() As Boolean
            Get
                Return CType(Me("SettTopicCountDefaultOn"), Boolean)
            End Get
            Set
                Me("SettTopicCountDefaultOn") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("Descendant Topics")>
        Public Property SettTopicCountDescendantTopicLabel() As String
            Get
                Return CType(Me("SettTopicCountDescendantTopicLabel"), String)
            End Get
            Set
                Me("SettTopicCountDescendantTopicLabel") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettTopicCountDescIncChild() As Boolean
            Get
                Return CType(Me("SettTopicCountDescIncChild"), Boolean)
            End Get
            Set
                Me("SettTopicCountDescIncChild") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettTopicCountDisplayCallOut() As Boolean
            Get
                Return CType(Me("SettTopicCountDisplayCallOut"), Boolean)
            End Get
            Set
                Me("SettTopicCountDisplayCallOut") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettTopicCountDisplayMessage() As Boolean
            Get
                Return CType(Me("SettTopicCountDisplayMessage"), Boolean)
            End Get
            Set
                Me("SettTopicCountDisplayMessage") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettTopicCountDisplayProperties() As Boolean
            Get
                Return CType(Me("SettTopicCountDisplayProperties"), Boolean)
            End Get
            Set
                Me("SettTopicCountDisplayProperties") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SettTopicCountEnabled() As Boolean
            Get
                Return CType(Me("SettTopicCountEnabled"), Boolean)
            End Get
            Set
                Me("SettTopicCountEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettTopicCountQL() As Boolean
            Get
                Return CType(Me("SettTopicCountQL"), Boolean)
            End Get
            Set
                Me("SettTopicCountQL") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("Sub Topics")>
        Public Property SettTopicCountSubTopicLabel() As String
            Get
                Return CType(Me("SettTopicCountSubTopicLabel"), String)
            End Get
            Set
                Me("SettTopicCountSubTopicLabel") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopicDuplicatorFav() As Boolean
            Get
                Return CType(Me("settTopicDuplicatorFav"), Boolean)
            End Get
            Set
                Me("settTopicDuplicatorFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settTopicHomeMapName() As String
            Get
                Return CType(Me("settTopicHomeMapName"), String)
            End Get
            Set
                Me("settTopicHomeMapName") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settTopicHomeMapPath() As String
            Get
                Return CType(Me("settTopicHomeMapPath"), String)
            End Get
            Set
                Me("settTopicHomeMapPath") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopicHomeSet() As Boolean
            Get
                Return CType(Me("settTopicHomeSet"), Boolean)
            End Get
            Set
                Me("settTopicHomeSet") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settTopicHomeTopicGUID() As String
            Get
                Return CType(Me("settTopicHomeTopicGUID"), String)
            End Get
            Set
                Me("settTopicHomeTopicGUID") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property settTopicHomeTopicText() As String
            Get
                Return CType(Me("settTopicHomeTopicText"), String)
            End Get
            Set
                Me("settTopicHomeTopicText") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopics2LeftFav() As Boolean
            Get
                Return CType(Me("settTopics2LeftFav"), Boolean)
            End Get
            Set
                Me("settTopics2LeftFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopics2LinkedMapsFav() As Boolean
            Get
                Return CType(Me("settTopics2LinkedMapsFav"), Boolean)
            End Get
            Set
                Me("settTopics2LinkedMapsFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopicShaderFav() As Boolean
            Get
                Return CType(Me("settTopicShaderFav"), Boolean)
            End Get
            Set
                Me("settTopicShaderFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settTopicTextLockFav() As Boolean
            Get
                Return CType(Me("settTopicTextLockFav"), Boolean)
            End Get
            Set
                Me("settTopicTextLockFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettTopicToNotesNumbering() As Boolean
            Get
                Return CType(Me("SettTopicToNotesNumbering"), Boolean)
            End Get
            Set
                Me("SettTopicToNotesNumbering") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("")>
        Public Property SettTopicTrackerLEFolder() As String
            Get
                Return CType(Me("SettTopicTrackerLEFolder"), String)
            End Get
            Set
                Me("SettTopicTrackerLEFolder") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settUpdateAvailable() As Boolean
            Get
                Return CType(Me("settUpdateAvailable"), Boolean)
            End Get
            Set
                Me("settUpdateAvailable") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settUseSmartForms() As Boolean
            Get
                Return CType(Me("settUseSmartForms"), Boolean)
            End Get
            Set
                Me("settUseSmartForms") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SettUseTransparentBackground() As Boolean
            Get
                Return CType(Me("SettUseTransparentBackground"), Boolean)
            End Get
            Set
                Me("SettUseTransparentBackground") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property settVerticalTextFav() As Boolean
            Get
                Return CType(Me("settVerticalTextFav"), Boolean)
            End Get
            Set
                Me("settVerticalTextFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property SP_Enabled() As Boolean
            Get
                Return CType(Me("SP_Enabled"), Boolean)
            End Get
            Set
                Me("SP_Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property SP_Quick_Menu() As Boolean
            Get
                Return CType(Me("SP_Quick_Menu"), Boolean)
            End Get
            Set
                Me("SP_Quick_Menu") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TaskPainterEnabled() As Boolean
            Get
                Return CType(Me("TaskPainterEnabled"), Boolean)
            End Get
            Set
                Me("TaskPainterEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TaskPaneChooserEnabled() As Boolean
            Get
                Return CType(Me("TaskPaneChooserEnabled"), Boolean)
            End Get
            Set
                Me("TaskPaneChooserEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property Topic2CallOutEnabled() As Boolean
            Get
                Return CType(Me("Topic2CallOutEnabled"), Boolean)
            End Get
            Set
                Me("Topic2CallOutEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property Topic2DateEnabled() As Boolean
            Get
                Return CType(Me("Topic2DateEnabled"), Boolean)
            End Get
            Set
                Me("Topic2DateEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property Topic2MarkerEnabled() As Boolean
            Get
                Return CType(Me("Topic2MarkerEnabled"), Boolean)
            End Get
            Set
                Me("Topic2MarkerEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property Topic2NotesEnabled() As Boolean
            Get
                Return CType(Me("Topic2NotesEnabled"), Boolean)
            End Get
            Set
                Me("Topic2NotesEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property Topic2TopicEnabled() As Boolean
            Get
                Return CType(Me("Topic2TopicEnabled"), Boolean)
            End Get
            Set
                Me("Topic2TopicEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property Topic2VerticalEnabled() As Boolean
            Get
                Return CType(Me("Topic2VerticalEnabled"), Boolean)
            End Get
            Set
                Me("Topic2VerticalEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TopicAudioNoteEnabled() As Boolean
            Get
                Return CType(Me("TopicAudioNoteEnabled"), Boolean)
            End Get
            Set
                Me("TopicAudioNoteEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TopicCalculatorEnabled() As Boolean
            Get
                Return CType(Me("TopicCalculatorEnabled"), Boolean)
            End Get
            Set
                Me("TopicCalculatorEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TopicDuplicatorEnabled() As Boolean
            Get
                Return CType(Me("TopicDuplicatorEnabled"), Boolean)
            End Get
            Set
                Me("TopicDuplicatorEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TopicLockEnabled() As Boolean
            Get
                Return CType(Me("TopicLockEnabled"), Boolean)
            End Get
            Set
                Me("TopicLockEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TopicPrefixEnabled() As Boolean
            Get
                Return CType(Me("TopicPrefixEnabled"), Boolean)
            End Get
            Set
                Me("TopicPrefixEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property TopicPrefixFav() As Boolean
            Get
                Return CType(Me("TopicPrefixFav"), Boolean)
            End Get
            Set
                Me("TopicPrefixFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TopicSelectByLevelEnabled() As Boolean
            Get
                Return CType(Me("TopicSelectByLevelEnabled"), Boolean)
            End Get
            Set
                Me("TopicSelectByLevelEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property TopicSelectByLevelFav() As Boolean
            Get
                Return CType(Me("TopicSelectByLevelFav"), Boolean)
            End Get
            Set
                Me("TopicSelectByLevelFav") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TopicShaderEnabled() As Boolean
            Get
                Return CType(Me("TopicShaderEnabled"), Boolean)
            End Get
            Set
                Me("TopicShaderEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TopicSumEnabled() As Boolean
            Get
                Return CType(Me("TopicSumEnabled"), Boolean)
            End Get
            Set
                Me("TopicSumEnabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("True")>
        Public Property TTLE_Enabled() As Boolean
            Get
                Return CType(Me("TTLE_Enabled"), Boolean)
            End Get
            Set
                Me("TTLE_Enabled") = value
            End Set
        End Property

        <UserScopedSetting(), Global.System.Diagnostics.DebuggerNonUserCode(), DefaultSettingValue("False")>
        Public Property TTLE_Map_Quick_Menu() As Boolean
            Get
                Return CType(Me("TTLE_Map_Quick_Menu"), Boolean)
            End Get
            Set
                Me("TTLE_Map_Quick_Menu") = value
            End Set
        End Property
    End Class
End Namespace
