Imports Extensibility
Imports Mindjet.MindManager.Interop
Imports MAPforMindManager.Modules.MtMVariables
Imports MAPforMindManager.Commons
Imports Microsoft.Win32
Imports MAPforMindManager.Modules
Imports MAPforMindManager.Functions
Imports MAPforMindManager.Capabilities.Excel.Modules
Imports MAPforMindManager.Events
Imports MAPforMindManager.Capabilities
Imports MAPforMindManager.Capabilities.TopicTrackerLE
Imports MAPforMindManager.Capabilities.TopicTrackerLE.Modules
Imports MAPforMindManager.Capabilities.MapTracker
Imports MAPforMindManager.Capabilities.OMapMailMerge.Modules
Imports MAPforMindManager.Capabilities.MapTracker.Modules
Imports MAPforMindManager.Portable.OMLAdvancedFor
Imports MAPforMindManager.Capabilities.MyMapsPlus
Imports MAPforMindManager.Portable.OlympicMapLanguageHelpers
Imports MAPforMindManager.Portable
Imports MAPforMindManager.Capabilities.OutlookMailMap.Modules

Partial Public Class Connect

    ''' <summary>
    ''' This is the start-up entry point the host calls through IDTExtensibility2. It prepares the
    ''' registry keys and settings first. Only if the licence check passes does it build the ribbon
    ''' tabs, groups, commands, task panes, control strips and document events. bool_conFlg ends
    ''' True only when the whole build inside the Try completes. A refused licence or any exception
    ''' leaves it False.
    ''' </summary>
    Public Sub OnConnection(ByVal application As Object, ByVal connectMode As ext_ConnectMode, ByVal addInInst As Object, ByRef custom As Array) Implements Extensibility.IDTExtensibility2.OnConnection

#Region "DECLARATIONS AND VARIABLES"

        ' This runs before any registry or ribbon work and outside the Try, so this routine does
        ' not catch its exceptions.
        CheckRequiredDirectoriesExist()
        ' The key is opened only to test whether it exists, because OpenSubKey returns Nothing
        ' when the key is missing.
        Dim key_TaskDispOpt_Reg As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(
                                "Software\Olympic Limited\MAPforMindManager\Settings\TaskPaneDisplay", True)
        ' Only the missing-key case needs work here. Because the path sits under
        ' HKEY_CURRENT_USER, each Windows user account gets its own TaskPaneDisplay key. The test
        ' runs again at every start, so a key deleted between sessions is simply created again.
        If key_TaskDispOpt_Reg Is Nothing Then
            ' This Try guards only the key creation. A registry failure therefore cannot stop the
            ' rest of OnConnection, and the routine goes on to the ExcelFileList check whether or
            ' not this key was made.
            Try
                ' CreateSubKey creates every missing key along the path. A failure is shown in a
                ' message box, and start-up carries on without the key.
                Using key_Created As RegistryKey = Microsoft.Win32.Registry.CurrentUser.
                    CreateSubKey("Software\Olympic Limited" & "\MAPforMindManager\Settings" & "\TaskPaneDisplay")
                End Using
            Catch ex As Exception
                ' CreateSubKey raises exceptions such as UnauthorizedAccessException or
                ' SecurityException when the user may not write under the path. MsgBox is modal,
                ' so start-up waits here until the user dismisses the message.
                MsgBox(ex.Message)
            End Try
        End If
        ' This is the same existence check, here for the ExcelFileList settings key.
        Dim key_ExcelFileList_Reg As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(
                                "Software\Olympic Limited\MAPforMindManager\Settings\ExcelFileList", True)
        ' As with TaskPaneDisplay, an ExcelFileList key that already exists is left untouched. Any
        ' values stored under it in an earlier session therefore survive a restart of the host.
        If key_ExcelFileList_Reg Is Nothing Then
            ' The two registry checks do not depend on each other. A failure creating
            ' TaskPaneDisplay does not skip this block, and each failure raises its own message
            ' box, so a user without write access can see two messages in a row.
            Try
                ' The three concatenated parts join into exactly the path given to OpenSubKey
                ' above. The existence test and the creation therefore name the same key. If one
                ' string is edited, the other must be edited to match.
                Using key_Created As RegistryKey = Microsoft.Win32.Registry.CurrentUser.
                    CreateSubKey("Software\Olympic Limited" & "\MAPforMindManager\Settings" & "\ExcelFileList")
                End Using
            Catch ex As Exception
                ' Only ex.Message is shown here, without the stack trace. The Media Player task
                ' pane further down reports ex.ToString instead, which includes the trace.
                MsgBox(ex.Message)
            End Try
        End If

        ' The flag is cleared before anything else. A refused licence or an exception part-way
        ' through therefore leaves it False. It becomes True only as the last step of a complete
        ' build.
        bool_conFlg = False
        ' This call is outside the Try below. An exception it throws is not caught by this
        ' routine, and OnConnection then ends before any ribbon is built.
        MAPforMindManager.Modules.M_InitiateMapTracker.S_InitiateSettings()

#End Region

#Region "CREATE RIBBON TAB & GROUPS"

        ' Everything from the cast to the final flag assignment sits inside this single Try. An
        ' exception at any step abandons every step after it. For example, a failure while the Map
        ' Snap commands are added leaves Map Sweep, every Topic Actions button and all later
        ' groups without controls.
        Try

            ' The host passes the application as Object. CType throws InvalidCastException if it
            ' is not a MindManager Application. The outer Catch then shows the message and nothing
            ' else is built.
            OMapMm = CType(application, Mindjet.MindManager.Interop.Application)

            'Start up settings class
            Commons.oOptions = New ClsOptions()

            'modal splash screen
            Commons.p_ModalSplash(False, False)

            'license
            If Commons.oOptions.License(-1) Then

                'Set Dual Ribbon enabled preferences
                If My.Settings.settShowDualRibbonDialogAtStartup Then

                    ' The dialog appears only while settShowDualRibbonDialogAtStartup is True.
                    ' rbDualRibbon decides the layout, and the checkbox decides whether the dialog
                    ' is offered at the next start.
                    Dim frm_DualRibbonConfirm = New F_DualRibbonConfirmDialog
                    ' ShowDialog blocks until the dialog closes, so the layout choice is known
                    ' before any tab exists. Only the returned result is compared. Closing the
                    ' window with its close box gives Cancel, not OK, and is treated like pressing
                    ' Cancel.
                    Dim intUserDualRibbonConfirmResult As DialogResult = frm_DualRibbonConfirm.ShowDialog
                    ' The settings change and are saved only on OK. Cancelling keeps the previous
                    ' layout and leaves settShowDualRibbonDialogAtStartup True, so the dialog
                    ' appears again at the next start.
                    If intUserDualRibbonConfirmResult = Windows.Forms.DialogResult.OK Then
                        ' The form object is still held by frm_DualRibbonConfirm after ShowDialog
                        ' returns, so rbDualRibbon.Checked still holds the choice the user made.
                        ' True here means the two-tab layout.
                        My.Settings.settDualRibbonEnabled = frm_DualRibbonConfirm.rbDualRibbon.Checked
                        ' This stores whether the dialog should appear next time. If the user
                        ' clears the checkbox and presses OK, False is written. The whole dialog
                        ' block is then skipped at every later start until something sets the
                        ' value True again.
                        My.Settings.settShowDualRibbonDialogAtStartup = frm_DualRibbonConfirm.cbxShowDualRibbonDIalog.Checked
                        ' Save persists both values before any tab is built. The Select Case below
                        ' reads settDualRibbonEnabled straight after, so the layout just chosen is
                        ' used in this same session and is also the one found at the next start.
                        My.Settings.Save()
                    End If
                End If


                'create the Dual Ribbon

                Select Case My.Settings.settDualRibbonEnabled
                    ' The tabs are created once, here, from this setting. The main tab keeps the
                    ' id "Rt.MAPforMindManager" in both layouts, and only its caption differs.
                    ' rt_MapActionsTab is assigned only in the dual branch.
                    Case True
                        ' CreateRibbon receives the application object, a caption and an id. Only
                        ' the caption shows which layout is active: "MAP (Main)" in dual mode
                        ' against plain "MAP" in single mode. The id is the same in both.
                        rt_MapTab = CreateRibbon(OMapMm, "MAP (Main)", "Rt.MAPforMindManager")
                        ' The second tab has its own id, Rt.MAPforMindManager2, distinct from the
                        ' main tab's id. Further down it receives only the Map Actions and Topic
                        ' Actions groups. Every other group stays on the main tab.
                        rt_MapActionsTab = CreateRibbon(OMapMm, "MAP (Actions)", "Rt.MAPforMindManager2")

                        ' This records which layout was built. In single mode this routine never
                        ' assigns rt_MapActionsTab, so later code has to check this flag before
                        ' using that tab.
                        bool_DualRibbonActive = True
                    ' Any value other than True lands here. For a Boolean setting that means
                    ' False, the single-tab layout.
                    Case Else
                        ' In single mode every group, including Map Actions and Topic Actions, is
                        ' created on this one tab. rt_MapTab is therefore the parent of all eleven
                        ' groups.
                        rt_MapTab = CreateRibbon(OMapMm, "MAP", "Rt.MAPforMindManager")
                        ' The flag is set explicitly in this branch as well, so it always matches
                        ' the layout just built, whatever value it held before this routine ran.
                        bool_DualRibbonActive = False
                End Select

                'About Group
                rg_About = CreateGroupTab(rt_MapTab, "MAP " & M_CheckForUpdates.Version().ToString, "Rg1About.Group")

                'Map Navigation Group
                rg_Navigation = CreateGroupTab(rt_MapTab, "Navigation", "Rg1Navigation.Group")

                'Exports Group
                rg_Exports = CreateGroupTab(rt_MapTab, "Imports/Exports", "Rg1Export.Group")

                'Auto View Group
                rg_AutoView = CreateGroupTab(rt_MapTab, "Auto Views", "Rg1AutoView.Group")

                'Show/Hide Group
                rg_ShowHide = CreateGroupTab(rt_MapTab, "Show/Hide", "Rg1SHowHide.Group")

                'Map Actions Group
                Select Case My.Settings.settDualRibbonEnabled
                    ' Only the Map Actions and Topic Actions groups move to the second tab. Every
                    ' later button is added through rg_MapActions or rg_TopicActions, so the
                    ' command code below does not depend on the layout. The setting read here
                    ' still matches the one used to build the tabs, because nothing in between
                    ' changes it.
                    Case True
                        ' In dual mode Map Actions becomes the first group on the second tab,
                        ' because nothing is added to rt_MapActionsTab before this call.
                        rg_MapActions = CreateGroupTab(rt_MapActionsTab, "Map Actions", "Rg1MapAction.Group")
                    Case Else
                        ' In single mode Map Actions joins the main tab after Show/Hide. The
                        ' groups are created in this order: About, Navigation, Imports/Exports,
                        ' Auto Views, Show/Hide, Map Actions, Topic Actions, Topic Properties,
                        ' Linking, Math, Map Tools.
                        rg_MapActions = CreateGroupTab(rt_MapTab, "Map Actions", "Rg1MapAction.Group")
                End Select

                'Topic Actions Group
                Select Case My.Settings.settDualRibbonEnabled
                    ' Case True puts Topic Actions on the second tab, created just after Map
                    ' Actions. In dual mode that tab therefore holds exactly these two groups.
                    Case True
                        rg_TopicActions = CreateGroupTab(rt_MapActionsTab, "Topic Actions", "Rg1TopicActions.Group")
                    Case Else
                        ' In single mode Topic Actions follows Map Actions on the main tab and
                        ' comes before Topic Properties.
                        rg_TopicActions = CreateGroupTab(rt_MapTab, "Topic Actions", "Rg1TopicActions.Group")
                End Select

                'Topic Properties Group
                rg_TopicProperties = CreateGroupTab(rt_MapTab, "Topic Properties", "Rg1TopicProperties")

                'Linking Group
                rg_Linking = CreateGroupTab(rt_MapTab, "Linking", "Rg1Linking.Group")

                'Math Group
                rg_Math = CreateGroupTab(rt_MapTab, "Math", "Rg1Math.Group")

                'Maps Tools Group
                rg_MapTools = CreateGroupTab(rt_MapTab, "Map Tools", "Rg1MapTools.Group")

                'Define main Map Taskpane here to ensure it is the 1st to be loaded.
                MTaskPaneMap2.InitMap2TaskPane()

                'Media Player Taskpane created once. Open and close to save resources.
                Try

                    ' The Media Player pane has its own Try, so a failure there is reported in
                    ' full with ex.ToString. Start-up then carries on without the pane, and the
                    ' rest of the build still runs under the outer Try.
                    Capabilities.MediaPlayer.M_MediaPlayerTaskPane.InitialiseMediaPlayerTaskPane()

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try


                'My Maps Plus Taskpane created once.
                M_MyMapsPlusTaskPane.InitialiseMyMapsPlusTaskPane()

#End Region

#Region "MAP COLLECTION COMMANDS"

                ' Commands.Add registers a command under the add-in's ProgId, AddinProgIdAttr,
                ' together with a name string. Here, and in every other Commands.Add call in this
                ' routine, the name string matches the field that stores the returned command.
                ' Keep that pairing when adding commands, so a field and its registered name can
                ' be found together.
                cmd_MapCollectionAccess = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCollectionAccess")
                ' Image paths are built by plain concatenation of str_MapAppPath and a relative
                ' path that starts with \Images\. For example, a base of C:\MAP gives
                ' C:\MAP\Images\Collection_Access_32_New.png, so the base is used without a
                ' trailing backslash.
                cmd_MapCollectionAccess.LargeImagePath = str_MapAppPath & "\Images\Collection_Access_32_New.png"
                ' The 16-pixel file goes in ImagePath and the 32-pixel file in LargeImagePath. The
                ' file names carry the size, which makes a swapped pair easy to spot.
                cmd_MapCollectionAccess.ImagePath = str_MapAppPath & "\Images\Collection_Access_16.png"
                ' BasicCommand is set True on most ribbon buttons in this routine.
                ' cmd_PropertyManager is the only command set False, and many drop-down entries
                ' leave it unset.
                cmd_MapCollectionAccess.BasicCommand = True
                ' The tooltips in this routine share one layout: the body text, a Chr(13) pair or
                ' vbCr pair for a blank line, then Chr(10) and a short title as the last part.
                ' Keep the title last when editing any of them.
                cmd_MapCollectionAccess.ToolTip = _
                    "Open or Close Map Collection" & _
                    Chr(13) & Chr(13) & "Enables the opening/closing of Map Collections " & _
                    "and detects broken shortcuts and labels them in the collection." & Chr(10) & "Collection Access"
                ' Caption is the button label. The last part of the tooltip repeats it here as
                ' "Collection Access", and the two strings have to be edited separately.
                cmd_MapCollectionAccess.Caption = "Collection Access"
                ' AutomaticCallbackContext is False on most commands in this routine. Only
                ' cmd_MapLeftMap, cmd_MapSnap, cmd_TopicTrackerLEMain and cmd_MediaPlayerTopic set
                ' it True.
                cmd_MapCollectionAccess.AutomaticCallbackContext = False
                ' This is the first control added to Navigation, ahead of the Home Topic two-part
                ' button, the Favourites button and Map Tracker.
                rg_Navigation.GroupControls.AddButton(cmd_MapCollectionAccess)

                ' The Home Topic command becomes the main half of a two-part button, with Set and
                ' Clear in its drop-down. It is the second control in Navigation.
                cmd_MapHomeTopicMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapHomeTopicMain")
                cmd_MapHomeTopicMain.LargeImagePath = str_MapAppPath & "\Images\Home_Topic_32_New.png"
                cmd_MapHomeTopicMain.ImagePath = str_MapAppPath & "\Images\BW_Home_Topic_16.png"
                cmd_MapHomeTopicMain.BasicCommand = True
                ' A stored map name of zero or one character counts as no Home Topic, and the
                ' generic help text is used instead. For example, map name "Plan.mmap" with topic
                ' text "Budget" gives "Topic:- Budget", a line break, then "Map:- Plan.mmap". The
                ' text is built only once, here, so code that sets or clears the Home Topic later
                ' has to rewrite ToolTip itself.
                If My.Settings.settTopicHomeMapName.Length > 1 Then
                    Dim str_HomeTopicTooltip As String = "Topic:- " & My.Settings.settTopicHomeTopicText & Chr(10) & "Map:- " & My.Settings.settTopicHomeMapName
                    cmd_MapHomeTopicMain.ToolTip = str_HomeTopicTooltip
                Else
                    ' A map name of exactly one character, such as "X", still lands here, because
                    ' the test needs a Length above 1. The text keeps the usual layout: a Chr(13)
                    ' pair in the body and Chr(10) before the title "Home Topic".
                    cmd_MapHomeTopicMain.ToolTip = "Sets the current Topic as the Home Topic for quick navigation." & Chr(13) & Chr(13) & _
                    "Once set clicking the main command will open the Map containing the Home Topic and navigate to the Topic." & Chr(10) & "Home Topic"
                End If
                ' The caption stays "Home Topic" in both branches. Only the tooltip reflects
                ' whether a Home Topic is stored.
                cmd_MapHomeTopicMain.Caption = "Home Topic"
                cmd_MapHomeTopicMain.AutomaticCallbackContext = False
                ' AddTwoPartButton returns the control whose Controls collection forms the
                ' drop-down. Set and Clear below are added to that collection, not to the group.
                ctrl_MapHomeTopic = rg_Navigation.GroupControls.AddTwoPartButton(cmd_MapHomeTopicMain)


                ' Drop-down commands in this routine get only an image and a caption. No tooltip
                ' or large image is set for them.
                cmd_MapHomeTopicSet = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapHomeTopicSet")
                ' Set and Clear are created and attached one after the other. Set is added first,
                ' so it heads the drop-down, and Clear follows it.
                cmd_MapHomeTopicSet.ImagePath = str_MapAppPath & "\Images\BW_Set_Home_Topic_16.png"
                cmd_MapHomeTopicSet.Caption = "Set Home Topic"
                ctrl_MapHomeTopic.Controls.AddButton(cmd_MapHomeTopicSet)

                cmd_MapHomeTopicClear = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapHomeTopicClear")
                cmd_MapHomeTopicClear.ImagePath = str_MapAppPath & "\Images\BW_Clear_Home_Topic_16.png"
                cmd_MapHomeTopicClear.Caption = "Clear Home Topic"
                ctrl_MapHomeTopic.Controls.AddButton(cmd_MapHomeTopicClear)

                ' The Favourites main command is created here, but it is attached to Navigation
                ' only further down, after every link command exists. It sets no BasicCommand or
                ' AutomaticCallbackContext value, unlike the two Navigation buttons before it.
                cmd_MapFavsMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapFavsMain")
                cmd_MapFavsMain.LargeImagePath = str_MapAppPath & "\Images\Map_Favorites_32_New.png"
                cmd_MapFavsMain.ImagePath = str_MapAppPath & "\Images\MAP_Favourite_16.png"
                ' This tooltip has no Chr(13) pair. The body runs straight into Chr(10) and then
                ' the title.
                cmd_MapFavsMain.ToolTip = _
                    "Quick access to the Biggerplate and Maps for That Map libraries plus 5 user configurable favourites." & Chr(10) & _
                    "Biggerplate, Maps for That & MAP Favourites"
                cmd_MapFavsMain.Caption = "MAP Favourites"

                'Create the Biggerplate commands
                cmd_BiggerplateWeb = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_BiggerplateWeb")
                ' The first three entries share BP_Logo_16.png. The social and upload entries use
                ' Twitter_Icon.png, FB_Like.png and Upload.png, the same three files that the
                ' second popup's matching entries use.
                cmd_BiggerplateWeb.ImagePath = str_MapAppPath & "\Images\BP_Logo_16.png"
                cmd_BiggerplateWeb.Caption = "Biggerplate Website"
                cmd_BiggerplateBusMaps = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_BiggerplateBusMaps")
                cmd_BiggerplateBusMaps.ImagePath = str_MapAppPath & "\Images\BP_Logo_16.png"
                cmd_BiggerplateBusMaps.Caption = "Mind Maps for Business"
                cmd_BiggerplateEduMaps = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_BiggerplateEduMaps")
                cmd_BiggerplateEduMaps.ImagePath = str_MapAppPath & "\Images\BP_Logo_16.png"
                cmd_BiggerplateEduMaps.Caption = "Mind Maps for Education"
                cmd_BiggerplateTwitter = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_BiggerplateTwitter")
                cmd_BiggerplateTwitter.ImagePath = str_MapAppPath & "\Images\Twitter_Icon.png"
                cmd_BiggerplateTwitter.Caption = "Follow Biggerplate on Twitter"
                cmd_BiggerplateFacebook = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_BiggerplateFacebook")
                cmd_BiggerplateFacebook.ImagePath = str_MapAppPath & "\Images\FB_Like.png"
                cmd_BiggerplateFacebook.Caption = "Like Biggerplate on Facebook"
                cmd_BiggerplateUpload = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_BiggerplateUpload")
                cmd_BiggerplateUpload.ImagePath = str_MapAppPath & "\Images\Upload.png"
                cmd_BiggerplateUpload.Caption = "Upload current Map to Biggerplate"

                'Create the Maps for That commands
                cmd_MapsForThatWeb = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapsForThatWeb")
                ' The first three entries of this popup use Maps_For_That_Icon_32.png as the small
                ' ImagePath, a file whose name marks it as 32 pixels.
                cmd_MapsForThatWeb.ImagePath = str_MapAppPath & "\Images\Maps_For_That_Icon_32.png"
                cmd_MapsForThatWeb.Caption = "Maps for That Website"
                cmd_MapsForThatBusMaps = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapsForThatBusMaps")
                cmd_MapsForThatBusMaps.ImagePath = str_MapAppPath & "\Images\Maps_For_That_Icon_32.png"
                cmd_MapsForThatBusMaps.Caption = "Mind Maps for Business"
                cmd_MapsForThatEduMaps = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapsForThatEduMaps")
                cmd_MapsForThatEduMaps.ImagePath = str_MapAppPath & "\Images\Maps_For_That_Icon_32.png"
                cmd_MapsForThatEduMaps.Caption = "Mind Maps for Education"
                cmd_MapsForThatTwitter = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapsForThatTwitter")
                cmd_MapsForThatTwitter.ImagePath = str_MapAppPath & "\Images\Twitter_Icon.png"
                cmd_MapsForThatTwitter.Caption = "Follow Mindjet on Twitter"
                cmd_MapsForThatFacebook = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapsForThatFacebook")
                cmd_MapsForThatFacebook.ImagePath = str_MapAppPath & "\Images\FB_Like.png"
                cmd_MapsForThatFacebook.Caption = "Like Mindjet on Facebook"
                cmd_MapsForThatUpload = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapsForThatUpload")
                cmd_MapsForThatUpload.ImagePath = str_MapAppPath & "\Images\Upload.png"
                cmd_MapsForThatUpload.Caption = "Upload current Map to Maps for That"


                'Configure MyLinks
                cmd_MyLinksConfig = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MyLinksConfig")
                ' The configuration entry reuses BW_Settings_16.png, the same image as
                ' cmd_MapSettings in the About drop-down. It is attached last in the Favourites
                ' drop-down, after the closing separator.
                cmd_MyLinksConfig.ImagePath = str_MapAppPath & "\Images\BW_Settings_16.png"
                cmd_MyLinksConfig.Caption = "Configure MAP Favourites"


                ' The favourites code below writes to menu items on MTaskPaneMap2.FrmTaskPaneMap2.
                ' InitMap2TaskPane, called earlier, must therefore have run before this point.
                cmd_MyLink1 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MyLink1")
                ' An empty MyLink1Icon means no custom icon, and the bundled url_Icon_16.png is
                ' used for both the ribbon command and the task-pane menu item. A non-empty value
                ' is treated as a file path. Bitmap.FromFile throws if that file is missing or is
                ' not an image, and the outer Catch then ends the whole start-up with bool_conFlg
                ' False.
                If My.Settings.MyLink1Icon.Length < 1 Then
                    ' ImagePath takes a path string, while the task-pane menu item needs a loaded
                    ' image. The same file is therefore supplied twice: as a path here and as a
                    ' Bitmap on the next line.
                    cmd_MyLink1.ImagePath = str_MapAppPath & "\Images\url_Icon_16.png"
                    ' If url_Icon_16.png is missing from the install folder, Bitmap.FromFile
                    ' throws here. Start-up then stops at link 1, before links 2 to 5 or any later
                    ' group is built.
                    MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Image = Bitmap.FromFile(str_MapAppPath & "\Images\url_Icon_16.png")
                Else
                    ' The custom icon setting is passed through unchanged. The ribbon command and
                    ' the task-pane item therefore both load from the same path.
                    cmd_MyLink1.ImagePath = My.Settings.MyLink1Icon
                    ' Bitmap.FromFile keeps the image file open while the Bitmap is alive, so the
                    ' chosen icon file stays locked while the task-pane menu item holds it.
                    MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Image = Bitmap.FromFile(My.Settings.MyLink1Icon)
                End If
                ' An empty caption setting gives an empty caption on the ribbon command and an
                ' empty Text on the menu item. Nothing in this block substitutes a default.
                cmd_MyLink1.Caption = My.Settings.MyLink1Caption
                ' The ribbon command and the task-pane menu item take the same caption and the
                ' same enabled flag, so keep them in step. The four blocks below repeat this
                ' pattern for links 2 to 5. A change to one block belongs in all five.
                cmd_MyLink1.VisibleInDynamicMenu = My.Settings.MyLink1Enabled

                ' The menu item Text copies the caption string exactly. A caption of "Docs" reads
                ' "Docs" both in the ribbon drop-down and in the task-pane menu.
                MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Text = My.Settings.MyLink1Caption
                ' The If/Else sets Visible to the same value as MyLink1Enabled. For example,
                ' MyLink1Enabled False hides the task-pane item, while the ribbon command gets
                ' VisibleInDynamicMenu False.
                If My.Settings.MyLink1Enabled = True Then
                    MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Visible = True
                Else
                    MTaskPaneMap2.FrmTaskPaneMap2.User1ToolStripMenuItem.Visible = False
                End If

                cmd_MyLink2 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MyLink2")
                ' The test separates empty text from non-empty text only. If MyLink2Icon held
                ' Nothing instead of a string, reading Length would throw NullReferenceException,
                ' and the outer Catch would end start-up at this link.
                If My.Settings.MyLink2Icon.Length < 1 Then
                    cmd_MyLink2.ImagePath = str_MapAppPath & "\Images\url_Icon_16.png"
                    MTaskPaneMap2.FrmTaskPaneMap2.User2ToolStripMenuItem.Image = Bitmap.FromFile(str_MapAppPath & "\Images\url_Icon_16.png")
                Else
                    cmd_MyLink2.ImagePath = My.Settings.MyLink2Icon
                    ' Each link number drives the menu item with the same number: link 2 drives
                    ' User2ToolStripMenuItem, link 3 drives User3ToolStripMenuItem, and so on up
                    ' to 5. A mismatched pair would show one link's icon beside another link's
                    ' caption.
                    MTaskPaneMap2.FrmTaskPaneMap2.User2ToolStripMenuItem.Image = Bitmap.FromFile(My.Settings.MyLink2Icon)
                End If
                cmd_MyLink2.Caption = My.Settings.MyLink2Caption
                cmd_MyLink2.VisibleInDynamicMenu = My.Settings.MyLink2Enabled
                MTaskPaneMap2.FrmTaskPaneMap2.User2ToolStripMenuItem.Text = My.Settings.MyLink2Caption
                ' Link 2's visibility follows MyLink2Enabled in the same two places, the ribbon
                ' command's VisibleInDynamicMenu and User2ToolStripMenuItem.Visible.
                If My.Settings.MyLink2Enabled = True Then
                    MTaskPaneMap2.FrmTaskPaneMap2.User2ToolStripMenuItem.Visible = True
                Else
                    MTaskPaneMap2.FrmTaskPaneMap2.User2ToolStripMenuItem.Visible = False
                End If

                cmd_MyLink3 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MyLink3")
                ' Link 3 repeats the empty-icon rule: an empty MyLink3Icon selects url_Icon_16.png
                ' for both the command and User3ToolStripMenuItem.
                If My.Settings.MyLink3Icon.Length < 1 Then
                    cmd_MyLink3.ImagePath = str_MapAppPath & "\Images\url_Icon_16.png"
                    MTaskPaneMap2.FrmTaskPaneMap2.User3ToolStripMenuItem.Image = Bitmap.FromFile(str_MapAppPath & "\Images\url_Icon_16.png")
                Else
                    cmd_MyLink3.ImagePath = My.Settings.MyLink3Icon
                    MTaskPaneMap2.FrmTaskPaneMap2.User3ToolStripMenuItem.Image = Bitmap.FromFile(My.Settings.MyLink3Icon)
                End If
                cmd_MyLink3.Caption = My.Settings.MyLink3Caption
                cmd_MyLink3.VisibleInDynamicMenu = My.Settings.MyLink3Enabled
                MTaskPaneMap2.FrmTaskPaneMap2.User3ToolStripMenuItem.Text = My.Settings.MyLink3Caption
                ' User3ToolStripMenuItem shows only when MyLink3Enabled is True. Its Text was set
                ' on the line before, whether or not it ends up visible.
                If My.Settings.MyLink3Enabled = True Then
                    MTaskPaneMap2.FrmTaskPaneMap2.User3ToolStripMenuItem.Visible = True
                Else
                    MTaskPaneMap2.FrmTaskPaneMap2.User3ToolStripMenuItem.Visible = False
                End If

                cmd_MyLink4 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MyLink4")
                ' Link 4 uses the same bundled fallback file when MyLink4Icon is empty. A missing
                ' custom file here ends start-up after links 1 to 3 have been set.
                If My.Settings.MyLink4Icon.Length < 1 Then
                    cmd_MyLink4.ImagePath = str_MapAppPath & "\Images\url_Icon_16.png"
                    MTaskPaneMap2.FrmTaskPaneMap2.User4ToolStripMenuItem.Image = Bitmap.FromFile(str_MapAppPath & "\Images\url_Icon_16.png")
                Else
                    cmd_MyLink4.ImagePath = My.Settings.MyLink4Icon
                    MTaskPaneMap2.FrmTaskPaneMap2.User4ToolStripMenuItem.Image = Bitmap.FromFile(My.Settings.MyLink4Icon)
                End If
                cmd_MyLink4.Caption = My.Settings.MyLink4Caption
                cmd_MyLink4.VisibleInDynamicMenu = My.Settings.MyLink4Enabled
                MTaskPaneMap2.FrmTaskPaneMap2.User4ToolStripMenuItem.Text = My.Settings.MyLink4Caption
                ' Visibility of User4ToolStripMenuItem tracks MyLink4Enabled, in step with
                ' cmd_MyLink4.VisibleInDynamicMenu on the line above.
                If My.Settings.MyLink4Enabled = True Then
                    MTaskPaneMap2.FrmTaskPaneMap2.User4ToolStripMenuItem.Visible = True
                Else
                    MTaskPaneMap2.FrmTaskPaneMap2.User4ToolStripMenuItem.Visible = False
                End If

                cmd_MyLink5 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MyLink5")
                ' Link 5 is the last link. Once its icon loads, every task-pane menu item from
                ' User1 to User5 has an image.
                If My.Settings.MyLink5Icon.Length < 1 Then
                    cmd_MyLink5.ImagePath = str_MapAppPath & "\Images\url_Icon_16.png"
                    MTaskPaneMap2.FrmTaskPaneMap2.User5ToolStripMenuItem.Image = Bitmap.FromFile(str_MapAppPath & "\Images\url_Icon_16.png")
                Else
                    cmd_MyLink5.ImagePath = My.Settings.MyLink5Icon
                    MTaskPaneMap2.FrmTaskPaneMap2.User5ToolStripMenuItem.Image = Bitmap.FromFile(My.Settings.MyLink5Icon)
                End If
                cmd_MyLink5.Caption = My.Settings.MyLink5Caption
                cmd_MyLink5.VisibleInDynamicMenu = My.Settings.MyLink5Enabled
                MTaskPaneMap2.FrmTaskPaneMap2.User5ToolStripMenuItem.Text = My.Settings.MyLink5Caption
                ' With this last If, all five menu items have Text, Image and Visible set from
                ' their own settings before the Favourites drop-down is assembled.
                If My.Settings.MyLink5Enabled = True Then
                    MTaskPaneMap2.FrmTaskPaneMap2.User5ToolStripMenuItem.Visible = True
                Else
                    MTaskPaneMap2.FrmTaskPaneMap2.User5ToolStripMenuItem.Visible = False
                End If

                ' Buttons appear in a group in the order they are added. Navigation gets
                ' Collection Access, Home Topic, this Favourites button and then Map Tracker, so
                ' moving this call moves the button. It is attached only after every link command
                ' exists, because its drop-down is filled straight after.
                ctrl_MapFavs = rg_Navigation.GroupControls.AddTwoPartButton(cmd_MapFavsMain)
                ' This popup is built only when mnuBiggerplateEnabled is True. When it is False,
                ' ctrl_BiggerPlateMenu stays unassigned here, and the commands created above exist
                ' without a place on the ribbon. This routine only ever sets
                ' bool_BiggerplateActive to True and never resets it.
                If My.Settings.mnuBiggerplateEnabled Then
                    ctrl_BiggerPlateMenu = ctrl_MapFavs.Controls.AddPopupMenu("Biggerplate")
                    ' The popup lists the website entry, the two map-category entries and the two
                    ' social entries, then a separator, then the upload entry last.
                    ctrl_BiggerPlateMenu.Controls.AddButton(cmd_BiggerplateWeb)
                    ctrl_BiggerPlateMenu.Controls.AddButton(cmd_BiggerplateBusMaps)
                    ctrl_BiggerPlateMenu.Controls.AddButton(cmd_BiggerplateEduMaps)
                    ctrl_BiggerPlateMenu.Controls.AddButton(cmd_BiggerplateTwitter)
                    ctrl_BiggerPlateMenu.Controls.AddButton(cmd_BiggerplateFacebook)
                    ctrl_BiggerPlateMenu.Controls.AddSeparator()
                    ctrl_BiggerPlateMenu.Controls.AddButton(cmd_BiggerplateUpload)
                    bool_BiggerplateActive = True
                End If

                ' The same rule covers the mnuMapsForThatEnabled popup and bool_MapsForThatActive.
                ' With both flags off, the drop-down starts with a separator followed by the five
                ' user links.
                If My.Settings.mnuMapsForThatEnabled Then
                    ' This popup is added after the first one. When both settings are True, the
                    ' first library's popup therefore sits above this one in the Favourites
                    ' drop-down.
                    ctrl_MapsForThatMenu = ctrl_MapFavs.Controls.AddPopupMenu("Maps for That")
                    ctrl_MapsForThatMenu.Controls.AddButton(cmd_MapsForThatWeb)
                    ctrl_MapsForThatMenu.Controls.AddButton(cmd_MapsForThatBusMaps)
                    ctrl_MapsForThatMenu.Controls.AddButton(cmd_MapsForThatEduMaps)
                    ctrl_MapsForThatMenu.Controls.AddButton(cmd_MapsForThatTwitter)
                    ctrl_MapsForThatMenu.Controls.AddButton(cmd_MapsForThatFacebook)
                    ctrl_MapsForThatMenu.Controls.AddSeparator()
                    ctrl_MapsForThatMenu.Controls.AddButton(cmd_MapsForThatUpload)
                    bool_MapsForThatActive = True
                End If
                ' The five user links always sit between two separators, whatever the popup
                ' settings are. A link whose Enabled flag is False is still added here.
                ctrl_MapFavs.Controls.AddSeparator()
                ' The links are added in number order from 1 to 5, so the drop-down always shows
                ' them in that order, whichever of them are enabled.
                ctrl_MapFavs.Controls.AddButton(cmd_MyLink1)
                ctrl_MapFavs.Controls.AddButton(cmd_MyLink2)
                ctrl_MapFavs.Controls.AddButton(cmd_MyLink3)
                ctrl_MapFavs.Controls.AddButton(cmd_MyLink4)
                ctrl_MapFavs.Controls.AddButton(cmd_MyLink5)
                ctrl_MapFavs.Controls.AddSeparator()
                ' The configuration entry comes after the second separator, so it is always the
                ' last item in the Favourites drop-down.
                ctrl_MapFavs.Controls.AddButton(cmd_MyLinksConfig)


#End Region

#Region "MAP TRACKER MAIN COMMAND"
                ' The Map Tracker images are resolved against mMAppPath, while the rest of this
                ' routine uses str_MapAppPath. The large and small image both point at the same
                ' 32-pixel file.
                CMtOpenCloseMapManager = OMapMm.Commands.Add(AddinProgIdAttr, "CMtOpenCloseMapManager")
                CMtOpenCloseMapManager.LargeImagePath = mMAppPath & "\Images\Map_Tracker_32_New.png"
                CMtOpenCloseMapManager.ImagePath = mMAppPath & "\Images\Map_Tracker_32_New.png"
                ' This tooltip has only a body and a title, joined by Chr(10), with no blank-line
                ' pair.
                CMtOpenCloseMapManager.ToolTip = "Opens or closes the Map Tracker window" & Chr(10) & "Open/Close Map Tracker Window"
                CMtOpenCloseMapManager.Caption = "Map Tracker"

                'As popup menu items
                _cMtAddCurrentMapToMapManager = OMapMm.Commands.Add(AddinProgIdAttr, "_cMtAddCurrentMapToMapManager")
                ' The two Map Tracker drop-down commands set only a caption. Neither gets an
                ' image, a tooltip or any flag.
                _cMtAddCurrentMapToMapManager.Caption = "Add/Update Current Map"
                _cMtAutoToggle = OMapMm.Commands.Add(AddinProgIdAttr, "_cMtAutoToggle")
                _cMtAutoToggle.Caption = "Toggle Auto Mode On/Off"

                'Add the 2-part button control with popup menu
                _ctrlAddCurrentMapToMapMAnager = rg_Navigation.GroupControls.AddTwoPartButton(CMtOpenCloseMapManager)
                ' The drop-down order is the order of these AddButton calls: Add/Update first,
                ' then the Auto toggle.
                _ctrlAddCurrentMapToMapMAnager.Controls.AddButton(_cMtAddCurrentMapToMapManager)
                ' With the Auto Mode toggle attached, Map Tracker is complete as the fourth and
                ' last control in Navigation.
                _ctrlAddCurrentMapToMapMAnager.Controls.AddButton(_cMtAutoToggle)
#End Region

#Region "EXPORT COMMANDS"


                'OutMap
                cmd_OutMap = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_OutMap")
                ' This mail import button opens the Imports/Exports group. Google Search Plus, a
                ' separator, the Image Export two-part button and QuickPDF follow, in that order.
                cmd_OutMap.LargeImagePath = str_MapAppPath & "\Images\OutMap_32.png"
                cmd_OutMap.ImagePath = str_MapAppPath & "\Images\OutMap_16.png"
                ' The NOTE sentence comes after the blank line and before Chr(10), so it is part
                ' of the body and not of the title.
                cmd_OutMap.ToolTip = "Outlook Mail Map imports e-mails from your Microsoft Outlook folders with a range of configurable options." & vbCr & vbCr & "NOTE: Outlook must be open to use this function." & Chr(10) & "Outlook Mail Map"
                cmd_OutMap.Caption = "Outlook Mail Map"
                rg_Exports.GroupControls.AddButton(cmd_OutMap)

                'Google Search
                cmd_GoogleSearchPlus = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_GoogleSearchPlus")
                ' Both image slots point at the same .ico file, so the small and large button draw
                ' on one source image.
                cmd_GoogleSearchPlus.LargeImagePath = str_MapAppPath & "\Images\Google.ico"
                cmd_GoogleSearchPlus.ImagePath = str_MapAppPath & "\Images\Google.ico"
                cmd_GoogleSearchPlus.ToolTip = "Search Google for the Topic Text or custom search term and store the results in the current Map Topic." & Chr(10) & "Google Search Plus"
                cmd_GoogleSearchPlus.Caption = "Google Search Plus"
                rg_Exports.GroupControls.AddButton(cmd_GoogleSearchPlus)
                ' Besides the Imports/Exports button, this command is registered with the topic
                ' context dynamic menu. The separator that follows splits Google Search Plus from
                ' the image and PDF exports.
                cmd_GoogleSearchPlus.SetDynamicMenu(MmDynamicMenu.mmDynamicMenuContextTopic, False)
                rg_Exports.GroupControls.AddSeparator()

                'Image Export
                cmd_MapImageExport = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapImageExport")
                ' The main Image Export button is BasicCommand True with AutomaticCallbackContext
                ' False. Its two drop-down variants repeat both settings, unlike the earlier
                ' drop-down entries, which set only an image and a caption.
                cmd_MapImageExport.LargeImagePath = str_MapAppPath & "\Images\Image_Export_32_New.png"
                cmd_MapImageExport.ImagePath = str_MapAppPath & "\Images\Image_Export_16.png"
                cmd_MapImageExport.BasicCommand = True
                ' The string continues after the trailing & on its second line without an
                ' underscore. Visual Basic allows an implicit line continuation after an operator.
                cmd_MapImageExport.ToolTip = _
                    "Exports any Topic marked as a Slide as an image to a specified folder, a Microsoft Word document or a Microsoft PowerPoint presentation." & vbCr & vbCr & _
                    "Image transparency can be set in the MAP settings if required." &
                    Chr(10) & "Image Export"
                cmd_MapImageExport.Caption = "Image Export"
                cmd_MapImageExport.AutomaticCallbackContext = False

                ' The main button holds the default image export. The Word and PowerPoint variants
                ' are placed only in its drop-down.
                ctrl_ImageExport = rg_Exports.GroupControls.AddTwoPartButton(cmd_MapImageExport)

                'Image Export to Word
                cmd_MapImageExportWord = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapImageExportWord")
                cmd_MapImageExportWord.ImagePath = str_MapAppPath & "\Images\Word-icon.png"
                cmd_MapImageExportWord.BasicCommand = True
                cmd_MapImageExportWord.Caption = "Image Export (Word)"
                cmd_MapImageExportWord.AutomaticCallbackContext = False
                ' The first variant added here sits above the second one in the Image Export
                ' drop-down.
                ctrl_ImageExport.Controls.AddButton(cmd_MapImageExportWord)

                'Image Export to PowerPoint
                cmd_MapImageExportPowerPoint = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapImageExportPowerPoint")
                cmd_MapImageExportPowerPoint.ImagePath = str_MapAppPath & "\Images\PowerPoint-icon.png"
                cmd_MapImageExportPowerPoint.BasicCommand = True
                cmd_MapImageExportPowerPoint.Caption = "Image Export (PowerPoint)"
                cmd_MapImageExportPowerPoint.AutomaticCallbackContext = False
                ctrl_ImageExport.Controls.AddButton(cmd_MapImageExportPowerPoint)

                'QuickPDF
                cmd_QuickPDF = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_QuickPDF")
                ' QuickPDF uses one 32-pixel file for both image slots.
                cmd_QuickPDF.LargeImagePath = str_MapAppPath & "\Images\Quick_PDF_32.png"
                cmd_QuickPDF.ImagePath = str_MapAppPath & "\Images\Quick_PDF_32.png"
                cmd_QuickPDF.ToolTip = "Save PDF of the current Map view." & Chr(10) & "Quick PDF"
                cmd_QuickPDF.Caption = "QuickPDF"
                ' This command is also registered with the File Save dynamic menu, in addition to
                ' the ribbon button added next.
                cmd_QuickPDF.SetDynamicMenu(MmDynamicMenu.mmDynamicMenuFileSave, False)
                ' QuickPDF is the last control added to the Imports/Exports group.
                rg_Exports.GroupControls.AddButton(cmd_QuickPDF)


#End Region

#Region "AUTO VIEW COMMANDS"

                'AutoView Relationships
                cmd_MapAutoRelatedTopics = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapAutoRelatedTopics")
                ' The Auto Views group holds exactly two plain buttons, Related Topics and then
                ' Task Pane. Neither has a drop-down.
                cmd_MapAutoRelatedTopics.LargeImagePath = str_MapAppPath & "\Images\Auto_View_Relationships_32_.png"
                cmd_MapAutoRelatedTopics.ImagePath = str_MapAppPath & "\Images\BW_Auto_Relationship_16.png"
                cmd_MapAutoRelatedTopics.BasicCommand = True
                cmd_MapAutoRelatedTopics.ToolTip = _
                    "Enables automatic visbility of Topics connected with Relationships when they are collapsed." & vbCr & vbCr & _
                    "If a Topic is selected containing hidden relationships when active, the Map tree will expand to make connected Topics visible." & Chr(10) & "Auto View Relationships"
                ' The caption "Related Topics" differs from the tooltip title "Auto View
                ' Relationships". The two are independent strings.
                cmd_MapAutoRelatedTopics.Caption = "Related Topics"
                cmd_MapAutoRelatedTopics.AutomaticCallbackContext = False
                rg_AutoView.GroupControls.AddButton(cmd_MapAutoRelatedTopics)

                'AutoView Task Pane
                cmd_MapAutoTask = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapAutoTask")
                cmd_MapAutoTask.LargeImagePath = str_MapAppPath & "\Images\Auto_View_Task_32_New.png"
                cmd_MapAutoTask.ImagePath = str_MapAppPath & "\Images\BW_Auto_View_Task_16.png"
                cmd_MapAutoTask.BasicCommand = True
                cmd_MapAutoTask.ToolTip = _
                    "Enables automatic display of the Task Task Pane when it is closed and the selected Topic contains " & _
                    "Task attributes." & _
                    Chr(10) & "Auto View Task Pane"
                cmd_MapAutoTask.Caption = "Task Pane"
                cmd_MapAutoTask.AutomaticCallbackContext = False
                ' Task Pane is the second and last button in Auto Views.
                rg_AutoView.GroupControls.AddButton(cmd_MapAutoTask)

#End Region

#Region "SHOW/HIDE TASK PANES"

                'Show/Hide Taskpanes
                cmd_MapShowHideTaskPanes = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapShowHideTaskPanes")
                ' Show/Hide also holds two plain buttons: Task Panes, then Topic Properties.
                cmd_MapShowHideTaskPanes.LargeImagePath = str_MapAppPath & "\Images\Task_Pane_View_32_New.png"
                cmd_MapShowHideTaskPanes.ImagePath = str_MapAppPath & "\Images\BW_Task_Pane_16.png"
                cmd_MapShowHideTaskPanes.BasicCommand = True
                cmd_MapShowHideTaskPanes.ToolTip = _
                    "Enables individual Task Panes to be made visible/invisible." & vbCr & vbCr & _
                    "Settings remain active for the current MindManager session." & Chr(10) & "Show/Hide Task Panes"
                cmd_MapShowHideTaskPanes.Caption = "Task Panes"
                cmd_MapShowHideTaskPanes.AutomaticCallbackContext = False
                rg_ShowHide.GroupControls.AddButton(cmd_MapShowHideTaskPanes)

                'Show/Hide Custom Properties
                cmd_MapShowHideTopicProperties = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapShowHideTopicProperties")
                cmd_MapShowHideTopicProperties.LargeImagePath = str_MapAppPath & "\Images\Show_Properties_32_New.png"
                cmd_MapShowHideTopicProperties.ImagePath = str_MapAppPath & "\Images\BW_Toggle_Custom_Properties_16.png"
                cmd_MapShowHideTopicProperties.BasicCommand = True
                cmd_MapShowHideTopicProperties.ToolTip = "Show or hide the Properties on Topics including Custom Properties, Spreadsheets and Auto Calc types." & Chr(10) & "Show/Hide Topic Properties"
                cmd_MapShowHideTopicProperties.Caption = "Topic Properties"
                cmd_MapShowHideTopicProperties.AutomaticCallbackContext = False
                ' Topic Properties closes the Show/Hide group.
                rg_ShowHide.GroupControls.AddButton(cmd_MapShowHideTopicProperties)

#End Region

#Region "CHANGE NOTES FONTS COMMAND"

                'Change Notes Fonts command
                cmd_MapNotesFontChangerMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapNotesFontChangerMain")
                ' Edit Notes Font is the first button added through rg_MapActions, so in dual mode
                ' it opens the second tab.
                cmd_MapNotesFontChangerMain.LargeImagePath = str_MapAppPath & "\Images\Edit_Notes_Font_32_New.png"
                cmd_MapNotesFontChangerMain.ImagePath = str_MapAppPath & "\Images\Change_Notes_Fonts_16.png"
                cmd_MapNotesFontChangerMain.BasicCommand = True
                cmd_MapNotesFontChangerMain.ToolTip = _
                    "Edit the Notes Font across the Map or for selected Topics" & vbCr & vbCr & _
                    "Select the Map's Central Topic to change the Topic Notes " & _
                    "of the entire Map or select individual Topics to edit" & Chr(10) & "Edit Notes Font"
                cmd_MapNotesFontChangerMain.Caption = "Edit Notes Font"
                cmd_MapNotesFontChangerMain.AutomaticCallbackContext = False
                rg_MapActions.GroupControls.AddButton(cmd_MapNotesFontChangerMain)

#End Region

#Region "LEFT MAP COMMAND"

                ' Left Map is one of the four commands with AutomaticCallbackContext True. It is
                ' also IsUndoable False, a value otherwise set only on the Fixed Topic Width
                ' commands.
                cmd_MapLeftMap = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapLeftMap")
                cmd_MapLeftMap.LargeImagePath = str_MapAppPath & "\Images\Left_Map_32_New.png"
                cmd_MapLeftMap.ImagePath = str_MapAppPath & "\Images\BW_Left_16.png"
                cmd_MapLeftMap.BasicCommand = True
                cmd_MapLeftMap.ToolTip = _
                    "Change the Sub-Topic layout of the active Map so all Topics become left aligned." & vbCr & vbCr & _
                    "Available for Map, Tree and Right Map layouts." & Chr(10) & "Left Map"
                cmd_MapLeftMap.Caption = "Left Map"
                cmd_MapLeftMap.AutomaticCallbackContext = True
                cmd_MapLeftMap.IsUndoable = False
                rg_MapActions.GroupControls.AddButton(cmd_MapLeftMap)

#End Region

#Region "MAP SHADER COMMAND"

                ' Map Shader is added between Left Map and Map Snap in the Map Actions group.
                cmd_MapMapShader = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapMapShader")
                cmd_MapMapShader.LargeImagePath = str_MapAppPath & "\Images\Map_Shader_32_New.png"
                cmd_MapMapShader.ImagePath = str_MapAppPath & "\Images\BW_Topic_Shader_16.png"
                cmd_MapMapShader.BasicCommand = True
                cmd_MapMapShader.ToolTip = _
                    "Automatically shade the Map Topics based on the Central Topic color." & vbCr & vbCr & _
                    "Shading can run inward/outward." & Chr(10) & "Map Shader"
                cmd_MapMapShader.Caption = "Map Shader"
                cmd_MapMapShader.AutomaticCallbackContext = False
                rg_MapActions.GroupControls.AddButton(cmd_MapMapShader)

#End Region

#Region "MAP SNAP COMMAND & CONTEXT MENU"

                ' AutomaticCallbackContext is True on the Map Snap main command. Its three
                ' drop-down commands set none of the flags, only an image and a caption.
                cmd_MapSnap = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSnap")
                cmd_MapSnap.LargeImagePath = str_MapAppPath & "\Images\Map_Snap_32.png"
                cmd_MapSnap.ImagePath = str_MapAppPath & "\Images\Map_Snap_16.png"
                cmd_MapSnap.BasicCommand = True
                cmd_MapSnap.ToolTip = _
                    "Create a copy of your current Map with/without a hi-res image." & vbCr & vbCr & _
                    "Maps Snaps are stored in your My Maps folder. Enable Auto-Snap to Snap your Map at preset times." & Chr(10) & "Map Snap"
                cmd_MapSnap.Caption = "Map Snap"
                cmd_MapSnap.AutomaticCallbackContext = True

                'Add the commands to the 2-part button control
                ctrl_MapSnap = rg_MapActions.GroupControls.AddTwoPartButton(cmd_MapSnap)

                'Create the Custom Map Snap menu button commands
                cmd_MapSnapEdit = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSnapEdit")
                ' Edit Map Snap reuses the 16-pixel image of the main Map Snap command.
                cmd_MapSnapEdit.ImagePath = str_MapAppPath & "\Images\Map_Snap_16.png"
                cmd_MapSnapEdit.Caption = "Edit Map Snap"
                ctrl_MapSnap.Controls.AddButton(cmd_MapSnapEdit)
                cmd_MapSnapOpenSnapFolder = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSnapOpenSnapFolder")
                cmd_MapSnapOpenSnapFolder.ImagePath = str_MapAppPath & "\Images\Open_Map_Snap_Folder_16.png"
                cmd_MapSnapOpenSnapFolder.Caption = "Open Map Snap Folder"
                ctrl_MapSnap.Controls.AddButton(cmd_MapSnapOpenSnapFolder)
                cmd_MapSnapEnabled = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSnapEnabled")
                ' Enable Auto-Snap starts with the Flag_Green image and this fixed caption.
                ' Nothing at this point reads a saved auto-snap state to choose either of them.
                cmd_MapSnapEnabled.ImagePath = str_MapAppPath & "\Images\Flag_Green.png"
                cmd_MapSnapEnabled.Caption = "Enable Auto-Snap"
                ' The drop-down order is Edit, Open Folder, then Enable Auto-Snap, following these
                ' AddButton calls.
                ctrl_MapSnap.Controls.AddButton(cmd_MapSnapEnabled)

#End Region

#Region "MAP SWEEP COMMAND & CONTEXT MENU"


                'Add the commands to the 2-part button control
                cmd_MaspSweepMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MaspSweepMain")
                cmd_MaspSweepMain.LargeImagePath = str_MapAppPath & "\Images\Map_Sweep_32_New.png"
                cmd_MaspSweepMain.ImagePath = str_MapAppPath & "\Images\BW_Map_Sweep_16.png"
                cmd_MaspSweepMain.BasicCommand = True
                cmd_MaspSweepMain.ToolTip = "Cleans Map Elements across a selection of Topics or the complete Map according to Map Sweep settings." & vbCr & vbCr & _
                    "Individual Map Elements can be selected using the drop-down section of the command. " & Chr(10) & "Map Sweep"
                cmd_MaspSweepMain.Caption = "Map Sweep"
                cmd_MaspSweepMain.AutomaticCallbackContext = False
                cmd_MaspSweepMain.IsUndoable = True
                ' The drop-down gets fourteen element commands, from Clean Attachments to Clean
                ' Tasks, added in alphabetical order of caption. Every one of them is IsUndoable,
                ' like the main Map Sweep command.
                ctrl_MapMapSweep = rg_MapActions.GroupControls.AddTwoPartButton(cmd_MaspSweepMain)

                'Create the Custom Map Sweep menu button commands
                cmd_MapSweepAttachments = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepAttachments")
                ' Each sweep entry uses its own Sweep-prefixed image, except Clean Formulas and
                ' Clean Properties, which take images that other commands in this routine also
                ' use.
                cmd_MapSweepAttachments.ImagePath = str_MapAppPath & "\Images\SweepAttachments.png"
                cmd_MapSweepAttachments.Caption = "Clean Attachments"
                cmd_MapSweepAttachments.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepAttachments)
                cmd_MapSweepBoundary = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepBoundary")
                cmd_MapSweepBoundary.ImagePath = str_MapAppPath & "\Images\SweepBoundary.png"
                cmd_MapSweepBoundary.Caption = "Clean Boundaries"
                cmd_MapSweepBoundary.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepBoundary)
                cmd_MapSweepBullets = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepBullets")
                cmd_MapSweepBullets.ImagePath = str_MapAppPath & "\Images\SweepBullets.png"
                cmd_MapSweepBullets.Caption = "Clean Bullets"
                cmd_MapSweepBullets.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepBullets)
                cmd_MapSweepCallOuts = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepCallOuts")
                cmd_MapSweepCallOuts.ImagePath = str_MapAppPath & "\Images\SweepCallOuts.png"
                cmd_MapSweepCallOuts.Caption = "Clean Call-Outs"
                cmd_MapSweepCallOuts.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepCallOuts)
                cmd_MapSweepFormulas = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepFormulas")
                ' Copy_Formulas_16.png is also the image of cmd_MapPropertyPainterFormula in the
                ' Property Clipboard drop-down.
                cmd_MapSweepFormulas.ImagePath = str_MapAppPath & "\Images\Copy_Formulas_16.png"
                cmd_MapSweepFormulas.Caption = "Clean Formulas"
                cmd_MapSweepFormulas.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepFormulas)
                cmd_MapSweepHyperlinks = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepHyperlinks")
                cmd_MapSweepHyperlinks.ImagePath = str_MapAppPath & "\Images\SweepHyperlinks.png"
                cmd_MapSweepHyperlinks.Caption = "Clean Hyperlinks"
                cmd_MapSweepHyperlinks.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepHyperlinks)
                cmd_MapSweepIcons = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepIcons")
                cmd_MapSweepIcons.ImagePath = str_MapAppPath & "\Images\SweepIcons.png"
                cmd_MapSweepIcons.Caption = "Clean Icons"
                cmd_MapSweepIcons.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepIcons)
                cmd_MapSweepImages = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepImages")
                cmd_MapSweepImages.ImagePath = str_MapAppPath & "\Images\SweepImages.png"
                cmd_MapSweepImages.Caption = "Clean Images"
                cmd_MapSweepImages.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepImages)
                cmd_MapSweepNotes = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepNotes")
                cmd_MapSweepNotes.ImagePath = str_MapAppPath & "\Images\SweepNotes.png"
                cmd_MapSweepNotes.Caption = "Clean Notes"
                cmd_MapSweepNotes.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepNotes)
                cmd_MapSweepProperties = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepProperties")
                ' Extended_Properties_16.png is also the small image of cmd_MapExtendedProperties
                ' in the Topic Properties group.
                cmd_MapSweepProperties.ImagePath = str_MapAppPath & "\Images\Extended_Properties_16.png"
                cmd_MapSweepProperties.Caption = "Clean Properties"
                cmd_MapSweepProperties.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepProperties)
                cmd_MapSweepRelationships = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepRelationships")
                cmd_MapSweepRelationships.ImagePath = str_MapAppPath & "\Images\SweepRelationship.png"
                cmd_MapSweepRelationships.Caption = "Clean Relationships"
                cmd_MapSweepRelationships.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepRelationships)
                cmd_MapSweepResources = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepResources")
                cmd_MapSweepResources.ImagePath = str_MapAppPath & "\Images\SweepResources.png"
                cmd_MapSweepResources.Caption = "Clean Resources"
                cmd_MapSweepResources.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepResources)
                cmd_MapSweepReviews = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepReviews")
                cmd_MapSweepReviews.ImagePath = str_MapAppPath & "\Images\SweepReviews.png"
                cmd_MapSweepReviews.Caption = "Clean Review Comments"
                cmd_MapSweepReviews.IsUndoable = True
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepReviews)
                cmd_MapSweepTasks = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSweepTasks")
                cmd_MapSweepTasks.ImagePath = str_MapAppPath & "\Images\SweepTasks.png"
                cmd_MapSweepTasks.Caption = "Clean Tasks"
                cmd_MapSweepTasks.IsUndoable = True
                ' Clean Tasks is the last sweep entry. No separator or further control follows it
                ' in this drop-down.
                ctrl_MapMapSweep.Controls.AddButton(cmd_MapSweepTasks)

#End Region

#Region "TOPIC AUDIO NOTES COMMAND"
                ' Topic Audio Note is the first button added through rg_TopicActions, which lives
                ' on the second tab in dual mode.
                cmd_TopicAudioNote = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TopicAudioNote")
                cmd_TopicAudioNote.LargeImagePath = str_MapAppPath & "\Images\TopicAudioNote32.png"
                cmd_TopicAudioNote.ImagePath = str_MapAppPath & "\Images\TopicAudioNote16.png"
                cmd_TopicAudioNote.BasicCommand = True
                cmd_TopicAudioNote.ToolTip = _
                    "Record && insert an Audio Note on the selected Topic as an attachment." & vbCr & vbCr & _
                    "Audio Notes can be played using your system media player." & Chr(10) & "Insert Topic Audio Note"
                cmd_TopicAudioNote.Caption = "Topic Audio Note"
                cmd_TopicAudioNote.AutomaticCallbackContext = False
                cmd_TopicAudioNote.IsUndoable = True
                rg_TopicActions.GroupControls.AddButton(cmd_TopicAudioNote)
#End Region

#Region "TOPIC PREFIX COMMAND"

                ' Topic Prefix uses one 32-pixel file for both image slots, as Select Topics by
                ' Level does right after it.
                cmd_TopicPrefix = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TopicPrefix")
                cmd_TopicPrefix.LargeImagePath = str_MapAppPath & "\Images\Topic_Prefix_32.png"
                cmd_TopicPrefix.ImagePath = str_MapAppPath & "\Images\Topic_Prefix_32.png"
                cmd_TopicPrefix.BasicCommand = True
                cmd_TopicPrefix.ToolTip = _
                    "Insert new Topics with a pre-definded prefix and/or numbering" & vbCr & vbCr & _
                    "You can also prefix existing selected Topics" & Chr(10) & "Topic Prefix"
                cmd_TopicPrefix.Caption = "Topic Prefix"
                cmd_TopicPrefix.AutomaticCallbackContext = False
                cmd_TopicPrefix.IsUndoable = True
                rg_TopicActions.GroupControls.AddButton(cmd_TopicPrefix)

#End Region

#Region "SELECT TOPICS BY LEVEL"
                cmd_SelectTopicByLevel = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_SelectTopicByLevel")
                cmd_SelectTopicByLevel.LargeImagePath = str_MapAppPath & "\Images\TopicLevelSelect_32.png"
                cmd_SelectTopicByLevel.ImagePath = str_MapAppPath & "\Images\TopicLevelSelect_32.png"
                cmd_SelectTopicByLevel.BasicCommand = True
                ' This tooltip joins body and title with vbNewLine, a carriage return followed by
                ' a line feed, instead of the bare Chr(10) used by most commands here. It also has
                ' no blank-line pair.
                cmd_SelectTopicByLevel.ToolTip = _
                    "Select Map Topics by their level in the Map hierarchy" & _
                    vbNewLine & _
                    "Select Topics by Level"
                cmd_SelectTopicByLevel.Caption = "Select Topics by Level"
                cmd_SelectTopicByLevel.AutomaticCallbackContext = False
                cmd_SelectTopicByLevel.IsUndoable = True
                rg_TopicActions.GroupControls.AddButton(cmd_SelectTopicByLevel)
#End Region

#Region "MULTI-TOPIC DUPLICATOR COMMAND"

                'Topic Duplicator
                cmd_MultiTopicCopy = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MultiTopicCopy")
                cmd_MultiTopicCopy.LargeImagePath = str_MapAppPath & "\Images\TopicDuplicator_32.png"
                cmd_MultiTopicCopy.ImagePath = str_MapAppPath & "\Images\TopicDuplicator_16.png"
                cmd_MultiTopicCopy.BasicCommand = True
                ' The body ends with a vbCr pair followed by a second sentence, and Chr(10) sits
                ' directly before the title.
                cmd_MultiTopicCopy.ToolTip = _
                    "Create multiple copies of the selected Topic." & vbCr & vbCr & _
                    "Topics are created at the same level as the selected Topic." & _
                    Chr(10) & "Topic Duplicator"

                cmd_MultiTopicCopy.Caption = "Topic Duplicator"
                cmd_MultiTopicCopy.AutomaticCallbackContext = False
                cmd_MultiTopicCopy.IsUndoable = True
                ' Topic Duplicator is a plain button and follows Select Topics by Level in Topic
                ' Actions.
                rg_TopicActions.GroupControls.AddButton(cmd_MultiTopicCopy)

#End Region

#Region "COMBINE SUB-TOPICS COMMAND & CONTEXT MENU"

                ' The Combine Sub-Topics main command and both drop-down commands are all created
                ' before the two-part button exists. The entries are attached only after
                ' AddTwoPartButton has returned ctrl_CombineTopics.
                cmd_MapCombineTopicsMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCombineTopicsMain")
                cmd_MapCombineTopicsMain.LargeImagePath = str_MapAppPath & "\Images\Combine_Topics_32_New.png"
                cmd_MapCombineTopicsMain.ImagePath = str_MapAppPath & "\Images\Combine_Sub_Topics_16.png"
                cmd_MapCombineTopicsMain.BasicCommand = True
                cmd_MapCombineTopicsMain.ToolTip = _
                    "Combine the 1st Level of Sub-Topics into the Parent Topic and replace the Parent Topic Text. " & _
                    "Select drop-down to stack the text." & Chr(10) & "Combine Sub-Topic Text"
                cmd_MapCombineTopicsMain.Caption = "Combine Sub-Topics"
                cmd_MapCombineTopicsMain.AutomaticCallbackContext = False
                cmd_MapCombineTopicsMain.IsUndoable = True

                cmd_MapCombineTopicsStacked = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCombineTopicsStacked")
                ' All three Combine commands share Combine_Sub_Topics_16.png.
                cmd_MapCombineTopicsStacked.ImagePath = str_MapAppPath & "\Images\Combine_Sub_Topics_16.png"
                cmd_MapCombineTopicsStacked.Caption = "Combine and Stack Text"
                cmd_MapCombineTopicsStacked.IsUndoable = True

                cmd_MapCombineSubTopicsRollUp = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCombineSubTopicsRollUp")
                cmd_MapCombineSubTopicsRollUp.ImagePath = str_MapAppPath & "\Images\Combine_Sub_Topics_16.png"
                cmd_MapCombineSubTopicsRollUp.Caption = "Roll Up Child Topics"
                cmd_MapCombineSubTopicsRollUp.IsUndoable = True

                'Add the commands to the 2-part button control
                ctrl_CombineTopics = rg_TopicActions.GroupControls.AddTwoPartButton(cmd_MapCombineTopicsMain)

                'Add the commands to the 2-part button control
                ctrl_CombineTopics.Controls.AddButton(cmd_MapCombineTopicsStacked)

                ' Roll Up Child Topics is added after Combine and Stack Text, so it is the second
                ' and last drop-down entry.
                ctrl_CombineTopics.Controls.AddButton(cmd_MapCombineSubTopicsRollUp)

#End Region

#Region "FIXED TOPIC WIDTH COMMAND"

                'Fixed Topic Width
                cmd_MapTopicLengthMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLengthMain")
                cmd_MapTopicLengthMain.LargeImagePath = str_MapAppPath & "\Images\Fixed_Topic_Width_32_New.png"
                cmd_MapTopicLengthMain.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLengthMain.BasicCommand = True
                ' The preset widths run from 50 to 400 pixels in 25-pixel steps: (400 - 50) / 25 +
                ' 1 = 15 commands. The default width shown in the tooltip is read from
                ' settFixedTopicWidthDefaultWidth only at this point. A later change to that
                ' setting does not reach the tooltip unless it is rebuilt.
                cmd_MapTopicLengthMain.ToolTip = _
                    "Set the width of the selected Topic to a fixed width between 50-400 pixels. " & _
                    "Select drop-down to access other widths." & Chr(10) & "Set Topic to a fixed width (default " & My.Settings.settFixedTopicWidthDefaultWidth & "px)"
                cmd_MapTopicLengthMain.Caption = "Fixed Topic Width"
                cmd_MapTopicLengthMain.AutomaticCallbackContext = False
                ' The main Fixed Topic Width command is also IsUndoable False, like the fifteen
                ' width entries that follow.
                cmd_MapTopicLengthMain.IsUndoable = False

                ' Each width command carries its width in both its name and its caption. For
                ' example, cmd_MapTopicLength125 is captioned "125 Pixel Width". Adding a width
                ' means a new field, a new Commands.Add name and a new AddButton call below.
                cmd_MapTopicLength50 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength50")
                cmd_MapTopicLength50.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength50.Caption = "50 Pixel Width"
                cmd_MapTopicLength50.IsUndoable = False
                cmd_MapTopicLength75 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength75")
                cmd_MapTopicLength75.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength75.Caption = "75 Pixel Width"
                cmd_MapTopicLength75.IsUndoable = False
                cmd_MapTopicLength100 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength100")
                cmd_MapTopicLength100.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength100.Caption = "100 Pixel Width"
                cmd_MapTopicLength100.IsUndoable = False
                cmd_MapTopicLength125 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength125")
                cmd_MapTopicLength125.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength125.Caption = "125 Pixel Width"
                cmd_MapTopicLength125.IsUndoable = False
                cmd_MapTopicLength150 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength150")
                cmd_MapTopicLength150.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength150.Caption = "150 Pixel Width"
                cmd_MapTopicLength150.IsUndoable = False
                cmd_MapTopicLength175 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength175")
                cmd_MapTopicLength175.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength175.Caption = "175 Pixel Width"
                cmd_MapTopicLength175.IsUndoable = False
                cmd_MapTopicLength200 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength200")
                cmd_MapTopicLength200.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength200.Caption = "200 Pixel Width"
                cmd_MapTopicLength200.IsUndoable = False
                cmd_MapTopicLength225 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength225")
                cmd_MapTopicLength225.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength225.Caption = "225 Pixel Width"
                cmd_MapTopicLength225.IsUndoable = False
                cmd_MapTopicLength250 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength250")
                cmd_MapTopicLength250.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength250.Caption = "250 Pixel Width"
                cmd_MapTopicLength250.IsUndoable = False
                cmd_MapTopicLength275 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength275")
                cmd_MapTopicLength275.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength275.Caption = "275 Pixel Width"
                cmd_MapTopicLength275.IsUndoable = False
                cmd_MapTopicLength300 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength300")
                cmd_MapTopicLength300.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength300.Caption = "300 Pixel Width"
                cmd_MapTopicLength300.IsUndoable = False
                cmd_MapTopicLength325 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength325")
                cmd_MapTopicLength325.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength325.Caption = "325 Pixel Width"
                cmd_MapTopicLength325.IsUndoable = False
                cmd_MapTopicLength350 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength350")
                cmd_MapTopicLength350.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength350.Caption = "350 Pixel Width"
                cmd_MapTopicLength350.IsUndoable = False
                cmd_MapTopicLength375 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength375")
                cmd_MapTopicLength375.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength375.Caption = "375 Pixel Width"
                cmd_MapTopicLength375.IsUndoable = False
                cmd_MapTopicLength400 = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLength400")
                cmd_MapTopicLength400.ImagePath = str_MapAppPath & "\Images\Fixed_Width_16.png"
                cmd_MapTopicLength400.Caption = "400 Pixel Width"
                cmd_MapTopicLength400.IsUndoable = False
                ' This is the only undoable entry in the Fixed Topic Width drop-down, because all
                ' fifteen width commands are IsUndoable False. It is placed after a separator,
                ' below the widths.
                cmd_MapDeleteFixedTopicWidthImage = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapDeleteFixedTopicWidthImage")
                ' picture-delete.png is the only image in this drop-down that is not
                ' Fixed_Width_16.png.
                cmd_MapDeleteFixedTopicWidthImage.ImagePath = str_MapAppPath & "\Images\picture-delete.png"
                cmd_MapDeleteFixedTopicWidthImage.Caption = "Delete Fixed Topic Width Image"
                cmd_MapDeleteFixedTopicWidthImage.IsUndoable = True

                ' The drop-down order follows the AddButton calls: ascending width, then the
                ' separator and the delete command.
                ctrl_TopicLength = rg_TopicActions.GroupControls.AddTwoPartButton(cmd_MapTopicLengthMain)
                ' The 50-pixel entry is added first, so it heads the list. The 400-pixel entry
                ' comes last, just before the separator.
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength50)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength75)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength100)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength125)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength150)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength175)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength200)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength225)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength250)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength275)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength300)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength325)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength350)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength375)
                ctrl_TopicLength.Controls.AddButton(cmd_MapTopicLength400)
                ctrl_TopicLength.Controls.AddSeparator()
                ctrl_TopicLength.Controls.AddButton(cmd_MapDeleteFixedTopicWidthImage)

#End Region

#Region "TASK START DATE SHIFT COMMAND"

                'Task start Date Shift
                cmd_TaskDateShift = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TaskDateShift")
                ' Move Task Start Date is a plain button without a drop-down, and it sets no
                ' IsUndoable value.
                cmd_TaskDateShift.LargeImagePath = str_MapAppPath & "\Images\Move_Task_Start_Date_32_New.png"
                cmd_TaskDateShift.ImagePath = str_MapAppPath & "\Images\Task_Start_Date_Shift_16.png"
                cmd_TaskDateShift.BasicCommand = True
                cmd_TaskDateShift.ToolTip = _
                    "Enables the moving of all Task Start Dates in a Map Branch from the current selected Topic." & vbCr & vbCr & _
                    "The Start Date can be moved forward or back and Milestones can be locked if required." & Chr(10) & _
                    "Move Task Start Date"
                cmd_TaskDateShift.Caption = "Move Task Start Date"
                cmd_TaskDateShift.AutomaticCallbackContext = False
                ' This button follows the Fixed Topic Width two-part button in Topic Actions.
                rg_TopicActions.GroupControls.AddButton(cmd_TaskDateShift)

#End Region

#Region "TOPIC COUNTER"

                'Adds a count of the Child and Descendant Topics
                cmd_TopicCount = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TopicCount")
                ' Topic Count, like Move Task Start Date before it and Lock Topic Text after it,
                ' is a plain Topic Actions button.
                cmd_TopicCount.LargeImagePath = str_MapAppPath & "\Images\Count_Topics_32.png"
                cmd_TopicCount.ImagePath = str_MapAppPath & "\Images\Count_Topics_16.png"
                cmd_TopicCount.BasicCommand = True
                cmd_TopicCount.ToolTip = _
                    "Count the number of Child and Descendant Topics." & vbCr & vbCr & _
                    "You can display the result on screen or add it as a Call-Out or Topic Properties." & Chr(10) & _
                    "Topic Count"
                cmd_TopicCount.Caption = "Topic Count"
                cmd_TopicCount.AutomaticCallbackContext = False
                rg_TopicActions.GroupControls.AddButton(cmd_TopicCount)

#End Region

#Region "TOPIC LOCKER"

                'For locking selected Topic Text to prevent accidental renaming
                cmd_MapTopicLock = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLock")
                cmd_MapTopicLock.LargeImagePath = str_MapAppPath & "\Images\Lock_Topic_32_New.png"
                cmd_MapTopicLock.ImagePath = str_MapAppPath & "\Images\BW_Topic_Lock_16.png"
                cmd_MapTopicLock.BasicCommand = True
                cmd_MapTopicLock.ToolTip = "Lock the Topic Text of the selected Topic so it cannot be edited/renamed." & Chr(10) & "Lock Topic Text"
                cmd_MapTopicLock.Caption = "Lock Topic Text"
                cmd_MapTopicLock.AutomaticCallbackContext = False
                ' Lock Topic Text is added just before the Quick Sort two-part button.
                rg_TopicActions.GroupControls.AddButton(cmd_MapTopicLock)

#End Region

#Region "QUICK TOPIC SORT COMMAND & CONTEXT MENU"


                ' The Quick Sort main command gets its caption from the saved sort flags before
                ' its tooltip is built.
                cmd_MapQuickSortMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickSortMain")
                cmd_MapQuickSortMain.LargeImagePath = str_MapAppPath & "\Images\Quick_Sort_32_New.png"
                cmd_MapQuickSortMain.ImagePath = str_MapAppPath & "\Images\Quick_Sort_16.png"
                cmd_MapQuickSortMain.BasicCommand = True
                ' The first flag found True wins, checked in this order: QsTopicText, QsStartDate,
                ' QsProgress, QsPriority, QsEffort, QsDuration, QsDueDate. For example,
                ' QsStartDate and QsDueDate both True give "Quick Sort Start Date". If no flag is
                ' True, the caption is not set here. This order differs from the drop-down order
                ' further down.
                If My.Settings.QsTopicText = True Then
                    ' With QsTopicText True, the other six flags are never read, whatever values
                    ' they hold.
                    cmd_MapQuickSortMain.Caption = "Quick Sort Topic Text"
                Else
                    If My.Settings.QsStartDate = True Then
                        cmd_MapQuickSortMain.Caption = "Quick Sort Start Date"
                    Else
                        If My.Settings.QsProgress = True Then
                            cmd_MapQuickSortMain.Caption = "Quick Sort Progress"
                        Else
                            If My.Settings.QsPriority = True Then
                                cmd_MapQuickSortMain.Caption = "Quick Sort Priority"
                            Else
                                If My.Settings.QsEffort = True Then
                                    cmd_MapQuickSortMain.Caption = "Quick Sort Effort"
                                Else
                                    If My.Settings.QsDuration = True Then
                                        cmd_MapQuickSortMain.Caption = "Quick Sort Duration"
                                    Else
                                        If My.Settings.QsDueDate = True Then
                                            ' This is the last test in the chain. For example,
                                            ' when only QsDueDate is True, six tests fail before
                                            ' this caption is chosen.
                                            cmd_MapQuickSortMain.Caption = "Quick Sort Due Date"
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' This must stay after the caption logic, because the last part of the tooltip
                ' copies Caption. With every Qs flag False, the tooltip carries whatever caption
                ' the command already had.
                cmd_MapQuickSortMain.ToolTip = "Sort the first int_Level of Sub-Topics of the selected Topic" & vbCr & vbCr & _
                    "Topics can be sorted by Topic Name, Priority, Progress, Start Date, Due Date, Duration && Effort" & Chr(10) & cmd_MapQuickSortMain.Caption
                cmd_MapQuickSortMain.AutomaticCallbackContext = False

                ' Quick Sort follows Lock Topic Text in Topic Actions.
                ctrl_QuickSort = rg_TopicActions.GroupControls.AddTwoPartButton(cmd_MapQuickSortMain)

                ' The drop-down order is Topic Text, Priority, Progress, Start Date, Due Date,
                ' Duration, Effort. This is not the order in which the caption flags above are
                ' checked.
                cmd_MapQuickSortTopicText = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickSortTopicText")
                ' All seven Quick Sort entries share Quick_Sort_16.png and set only an image and a
                ' caption.
                cmd_MapQuickSortTopicText.ImagePath = str_MapAppPath & "\Images\Quick_Sort_16.png"
                cmd_MapQuickSortTopicText.Caption = "Topic Text"
                ctrl_QuickSort.Controls.AddButton(cmd_MapQuickSortTopicText)

                cmd_MapQuickSortPriority = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickSortPriority")
                cmd_MapQuickSortPriority.ImagePath = str_MapAppPath & "\Images\Quick_Sort_16.png"
                cmd_MapQuickSortPriority.Caption = "Priority"
                ctrl_QuickSort.Controls.AddButton(cmd_MapQuickSortPriority)

                cmd_MapQuickSortProgress = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickSortProgress")
                cmd_MapQuickSortProgress.ImagePath = str_MapAppPath & "\Images\Quick_Sort_16.png"
                cmd_MapQuickSortProgress.Caption = "Progress"
                ctrl_QuickSort.Controls.AddButton(cmd_MapQuickSortProgress)

                cmd_MapQuickSortStartDate = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickSortStartDate")
                cmd_MapQuickSortStartDate.ImagePath = str_MapAppPath & "\Images\Quick_Sort_16.png"
                cmd_MapQuickSortStartDate.Caption = "Start Date"
                ctrl_QuickSort.Controls.AddButton(cmd_MapQuickSortStartDate)

                cmd_MapQuickSortDueDate = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickSortDueDate")
                cmd_MapQuickSortDueDate.ImagePath = str_MapAppPath & "\Images\Quick_Sort_16.png"
                cmd_MapQuickSortDueDate.Caption = "Due Date"
                ctrl_QuickSort.Controls.AddButton(cmd_MapQuickSortDueDate)

                cmd_MapQuickSortDuration = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickSortDuration")
                cmd_MapQuickSortDuration.ImagePath = str_MapAppPath & "\Images\Quick_Sort_16.png"
                cmd_MapQuickSortDuration.Caption = "Duration"
                ctrl_QuickSort.Controls.AddButton(cmd_MapQuickSortDuration)

                cmd_MapQuickSortEffort = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickSortEffort")
                cmd_MapQuickSortEffort.ImagePath = str_MapAppPath & "\Images\Quick_Sort_16.png"
                cmd_MapQuickSortEffort.Caption = "Effort"
                ' Effort is the last Quick Sort entry.
                ctrl_QuickSort.Controls.AddButton(cmd_MapQuickSortEffort)


#End Region

#Region "QUICK TASK & CONTEXT MENU"

                'Insert Sub-Topic as Quick Task with tasks defined in the Options class
                ' apply Quick Task to the selected Topic
                cmd_MapQuickTaskSubTopicMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickTaskSubTopicMain")
                cmd_MapQuickTaskSubTopicMain.LargeImagePath = str_MapAppPath & "\Images\Quick_Task_32_New.png"
                cmd_MapQuickTaskSubTopicMain.ImagePath = str_MapAppPath & "\Images\BW_Quick_Task_16.png"
                cmd_MapQuickTaskSubTopicMain.BasicCommand = True

                ' This tooltip text is identical to the one built for cmd_MapQuickTaskSubTopicHome
                ' further down, so a change to its wording belongs in both places.
                cmd_MapQuickTaskSubTopicMain.ToolTip = _
                    "Insert a New Sub-Topic with predefined Task attributes which can be specified in the settings." & vbCr & vbCr & _
                    "The drop-down section of the command can be used to overwrite the currently selected Topic instead of adding a new " & _
                    "Sub-Topic to the Map." & _
                    Chr(10) & "Quick Task"
                cmd_MapQuickTaskSubTopicMain.Caption = "Quick Task"
                cmd_MapQuickTaskSubTopicMain.AutomaticCallbackContext = False

                'Add a 2 part button for Insert Sub-Topic Quick Task fuction
                ctrl_MapQuickTaskMain = rg_TopicActions.GroupControls.AddTwoPartButton(cmd_MapQuickTaskSubTopicMain)

                ' Here the drop-down entry is created after the two-part button already exists and
                ' is attached straight away.
                cmd_MapQuickTaskMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickTaskMain")
                cmd_MapQuickTaskMain.ImagePath = str_MapAppPath & "\Images\BW_Quick_Task_16.png"
                cmd_MapQuickTaskMain.Caption = "Apply Quick Task to selected Topic"
                ' Only one entry is attached, so the Quick Task drop-down offers a single item.
                ctrl_MapQuickTaskMain.Controls.AddButton(cmd_MapQuickTaskMain)

#End Region

#Region "RESIZE IMAGES COMMAND"
                'Image Resize
                cmd_MapResizeImages = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapResizeImages")
                ' Resize Topic Images is a plain button. The target size is only mentioned in the
                ' tooltip and is not read here.
                cmd_MapResizeImages.LargeImagePath = str_MapAppPath & "\Images\Resize_Images_32_New.png"
                cmd_MapResizeImages.ImagePath = str_MapAppPath & "\Images\BW_Image_Resize_16.png"
                cmd_MapResizeImages.BasicCommand = True
                cmd_MapResizeImages.ToolTip = _
                    "Resizes the Images on selected Topics to a predefined size which is specified in the settings." & vbCr & vbCr & _
                    "Aspect ratio can be locked for either Height or Width." & Chr(10) & "Resize Topic Images"
                cmd_MapResizeImages.Caption = "Resize Topic Images"
                cmd_MapResizeImages.AutomaticCallbackContext = False
                rg_TopicActions.GroupControls.AddButton(cmd_MapResizeImages)
#End Region

#Region "TOPIC SPLIT COMMANDS & CONTEXT MENU"


                'Topic Split
                cmd_TopicSplit = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TopicSplit")
                cmd_TopicSplit.LargeImagePath = str_MapAppPath & "\Images\Split_Topic_32.png"
                cmd_TopicSplit.ImagePath = str_MapAppPath & "\Images\Split_Topic_16.png"
                cmd_TopicSplit.BasicCommand = True
                ' Each doubled quote inside this string produces one quote character, so the
                ' tooltip shows the caret and the tilde in quotes.
                cmd_TopicSplit.ToolTip = "Splits the text of the selected Topic based on a predefined delimiter" & vbCr & vbCr & "Use ""^"" character to split the preceeding text to a Topic and the ""~"" character to split preceeding text to a Sub-Topic" & Chr(10) & "Split Topic by Delimiter"
                cmd_TopicSplit.Caption = "Split Topic by Delimiter"
                cmd_TopicSplit.AutomaticCallbackContext = False
                cmd_TopicSplit.IsUndoable = True
                ' Split Topic by Delimiter is IsUndoable True and is added as a plain button.
                rg_TopicActions.GroupControls.AddButton(cmd_TopicSplit)

#End Region

#Region "MULTI-DEPENDENCY"

                'Multi-dependency
                cmd_MultiDependency = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MultiDependency")
                ' Multi-Dependency takes its small image from an .ico file and its large one from
                ' a .png.
                cmd_MultiDependency.LargeImagePath = str_MapAppPath & "\Images\Set_Multiple_Dependencies_3.png"
                cmd_MultiDependency.ImagePath = str_MapAppPath & "\Images\Set_Multiple_Dependencies_16.ico"
                cmd_MultiDependency.BasicCommand = True
                cmd_MultiDependency.ToolTip = _
                    "Set One to Many or Many to One multiple dependencies." & Chr(10) & "Set Multi-Dependency"
                cmd_MultiDependency.Caption = "Set Multi- Dependency"
                cmd_MultiDependency.AutomaticCallbackContext = False
                rg_TopicActions.GroupControls.AddButton(cmd_MultiDependency)

#End Region

#Region "MULTI-TOPICS TO MARKERS"
                'Creates a group of Markers accoring to the number of Sub-Topics of the selected Topic
                cmd_MapTopicsToMapMarkers = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicsToMapMarkers")
                ' Sub-Topics to Markers, Sub-Topics to Notes and Switch Topic to Call-Out all
                ' follow the plain-button pattern: both images, BasicCommand True, tooltip,
                ' caption, AutomaticCallbackContext False, then AddButton.
                cmd_MapTopicsToMapMarkers.LargeImagePath = str_MapAppPath & "\Images\BW_Topic2Marker_32.png"
                cmd_MapTopicsToMapMarkers.ImagePath = str_MapAppPath & "\Images\BW_Topic2Marker_16.png"
                cmd_MapTopicsToMapMarkers.BasicCommand = True
                cmd_MapTopicsToMapMarkers.ToolTip = "Create a Map Marker Group and Markers from the selected Topics Sub-Topics." & Chr(10) & "Sub-Topics to Markers"
                cmd_MapTopicsToMapMarkers.Caption = "Sub-Topics to Markers"
                cmd_MapTopicsToMapMarkers.AutomaticCallbackContext = False
                rg_TopicActions.GroupControls.AddButton(cmd_MapTopicsToMapMarkers)

#End Region

#Region "MULTI-TOPICS TO NOTES"

                'Converts the Sub-Topics of the selected Topic to Notes
                cmd_MapSubTopicsToNotes = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSubTopicsToNotes")
                cmd_MapSubTopicsToNotes.LargeImagePath = str_MapAppPath & "\Images\Topic_To+Notes_32_New.png"
                cmd_MapSubTopicsToNotes.ImagePath = str_MapAppPath & "\Images\BW_Topic2Notes_16.png"
                cmd_MapSubTopicsToNotes.BasicCommand = True
                cmd_MapSubTopicsToNotes.ToolTip = _
                    "Convert and insert the Sub-Topics of the selected Topic as Notes on the selected Topic." & Chr(10) & _
                    "Sub-Topics to Notes"
                cmd_MapSubTopicsToNotes.Caption = "Sub-Topics to Notes"
                cmd_MapSubTopicsToNotes.AutomaticCallbackContext = False
                rg_TopicActions.GroupControls.AddButton(cmd_MapSubTopicsToNotes)
#End Region

#Region "TOPIC TO CALLOUT"

                'Switches a Topic to a Call-Out or vice-versa
                cmd_MapSwitchTopicToCallOut = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSwitchTopicToCallOut")
                cmd_MapSwitchTopicToCallOut.LargeImagePath = str_MapAppPath & "\Images\Topic_CallOut_32_New.png"
                cmd_MapSwitchTopicToCallOut.ImagePath = str_MapAppPath & "\Images\BW_Topic2CallOut_16.png"
                cmd_MapSwitchTopicToCallOut.BasicCommand = True
                cmd_MapSwitchTopicToCallOut.ToolTip = "Switches the selected item from Topic to Call-Out or vice-versa." & Chr(10) & "Switch Topic to Call-Out"
                cmd_MapSwitchTopicToCallOut.Caption = "Switch Topic to Call-Out"
                cmd_MapSwitchTopicToCallOut.AutomaticCallbackContext = False
                rg_TopicActions.GroupControls.AddButton(cmd_MapSwitchTopicToCallOut)

#End Region

#Region "TASK PAINTER COMMAND"

                'Task Painter
                cmd_MapTaskPainter = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskPainter")
                ' Task Painter is a plain button. The copy-then-apply sequence is described only
                ' in its tooltip, and this routine keeps no state between those two clicks.
                cmd_MapTaskPainter.LargeImagePath = str_MapAppPath & "\Images\Task_Painter_32_New.png"
                cmd_MapTaskPainter.ImagePath = str_MapAppPath & "\Images\BW_Task_Painter_16.png"
                cmd_MapTaskPainter.BasicCommand = True
                cmd_MapTaskPainter.ToolTip = _
                    "Copies Task attributes from the selected Topic to another Topic." & vbCr & vbCr & _
                    "Click to copy the attributes from a Topic and then select another Topic to apply the attributes." & Chr(10) & "Task Painter"
                cmd_MapTaskPainter.Caption = "Task Painter"
                cmd_MapTaskPainter.AutomaticCallbackContext = False
                rg_TopicActions.GroupControls.AddButton(cmd_MapTaskPainter)

#End Region

#Region "TOPIC TO DATE COMMAND"

                'Insert Sub-Topics From a Selected Date with selected interval automatically
                cmd_MapTopicToDate = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicToDate")
                cmd_MapTopicToDate.LargeImagePath = str_MapAppPath & "\Images\Topic_To_Date_32_New.png"
                cmd_MapTopicToDate.ImagePath = str_MapAppPath & "\Images\BW_Topic2Date_16.png"
                cmd_MapTopicToDate.BasicCommand = True
                cmd_MapTopicToDate.ToolTip = _
                    "Insert the Date and Time into the selected Topic." & vbCr & vbCr & _
                    "You can also create a range of Sub-Topics for a given date range." & Chr(10) & "Insert dated Topic or Topic range"
                cmd_MapTopicToDate.Caption = "Topics to Date(s)"
                cmd_MapTopicToDate.AutomaticCallbackContext = False
                rg_TopicActions.GroupControls.AddButton(cmd_MapTopicToDate)

#End Region

#Region "TOPIC VERTICAL TEXT COMMAND"
                'Changes the orientation of the selected Topic Text to vertical
                cmd_MapVerticalTopicText = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapVerticalTopicText")
                cmd_MapVerticalTopicText.LargeImagePath = str_MapAppPath & "\Images\Vertical_Text_32_New.png"
                cmd_MapVerticalTopicText.ImagePath = str_MapAppPath & "\Images\BW_Topic2Vertical_16.png"
                cmd_MapVerticalTopicText.BasicCommand = True
                cmd_MapVerticalTopicText.ToolTip = _
                    "Easily change the orientation of the selected Topic Text to vertical." & vbCr & vbCr & _
                    "Use in conjuntioin with Left Map for Funnel Timeline layouts." & Chr(10) & "Vertical Topic Text"
                cmd_MapVerticalTopicText.Caption = "Vertical Topic Text"
                cmd_MapVerticalTopicText.AutomaticCallbackContext = False
                ' Vertical Topic Text is the last plain button in Topic Actions. Only the two
                ' two-part buttons that close the group come after it.
                rg_TopicActions.GroupControls.AddButton(cmd_MapVerticalTopicText)

#End Region

#Region "TOPIC TRACKERLE CONTEXT MENU"


                ' The TopicTrackerLE main command sets AutomaticCallbackContext True, as the media
                ' player command further down also does.
                cmd_TopicTrackerLEMain = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TopicTrackerLEMain")
                cmd_TopicTrackerLEMain.LargeImagePath = str_MapAppPath & "\Images\TTLE_Track_Topic.png"
                cmd_TopicTrackerLEMain.ImagePath = str_MapAppPath & "\Images\TTLE_Track_Topic_16.png"
                cmd_TopicTrackerLEMain.BasicCommand = True
                cmd_TopicTrackerLEMain.ToolTip = _
                    "Track the selected Topic using Topic TrackerLE." & vbCr & vbCr & _
                    "A Map Part is created which can then be utilized in any Map and refreshed on demand." & Chr(10) & "Add to TTLE Map Parts"
                cmd_TopicTrackerLEMain.Caption = "Topic TrackerLE"
                cmd_TopicTrackerLEMain.AutomaticCallbackContext = True

                'Add the  command to the 2-part button control
                ctrl_TopicTrackerLE = rg_TopicActions.GroupControls.AddTwoPartButton(cmd_TopicTrackerLEMain)

                'Add the commands to the 2-part button control
                cmd_TopicTrackerLEUpdateMap = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TopicTrackerLEUpdateMap")
                cmd_TopicTrackerLEUpdateMap.ImagePath = str_MapAppPath & "\Images\TTLE_Refresh.ico"
                cmd_TopicTrackerLEUpdateMap.Caption = "Update all TTLE Topics in the current Map"
                ' The label is added before the button, so it heads the drop-down. Labels, buttons
                ' and separators take their place in call order.
                ctrl_TopicTrackerLE.Controls.AddLabel("Topic TrackerLE")
                ' The update entry is the only command in this drop-down and sits under the label.
                ctrl_TopicTrackerLE.Controls.AddButton(cmd_TopicTrackerLEUpdateMap)

#End Region

#Region "TOPIC MEDIA PLAYER COMMAND & CONTEXT MENU"

                'Add  command to the 2-part button control
                cmd_MediaPlayerTopic = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MediaPlayerTopic")
                cmd_MediaPlayerTopic.LargeImagePath = str_MapAppPath & "\Images\YouTube.ico"
                cmd_MediaPlayerTopic.ImagePath = str_MapAppPath & "\Images\YouTube.ico"
                cmd_MediaPlayerTopic.BasicCommand = True
                ' Like Select Topics by Level, this tooltip joins body and title with vbNewLine.
                cmd_MediaPlayerTopic.ToolTip = _
                    "Create/Edit YouTube Video Topic on the selected Topic" & vbNewLine & _
                    "YouTube Video Topic"
                cmd_MediaPlayerTopic.Caption = "YouTube Video Topic"
                cmd_MediaPlayerTopic.AutomaticCallbackContext = True
                ' This two-part button is the last control added to rg_TopicActions.
                ctrl_MediaPlayer = rg_TopicActions.GroupControls.AddTwoPartButton(cmd_MediaPlayerTopic)

                'Add the commands to the 2-part button control
                cmd_MediaPlayerAutoViewEnabled = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MediaPlayerAutoViewEnabled")
                cmd_MediaPlayerAutoViewEnabled.ImagePath = str_MapAppPath & "\Images\YouTubeTopicPlay.ico"
                cmd_MediaPlayerAutoViewEnabled.Caption = "Enable/Disable YouTube Video AutoView"

                'Add command to Media Player Topic Context menu
                cmd_MediaPlayerInsertReaderTopic = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MediaPlayerInsertReaderTopic")
                cmd_MediaPlayerInsertReaderTopic.ImagePath = str_MapAppPath & "\Images\YouTube.ico"
                cmd_MediaPlayerInsertReaderTopic.Caption = "Insert YouTube Video Viewer Links"

                'Multimedia label
                ctrl_MediaPlayer.Controls.AddLabel("YouTube Video Topic")
                ' As with the TopicTrackerLE drop-down, the label comes first and the two commands
                ' follow it in call order.
                ctrl_MediaPlayer.Controls.AddButton(cmd_MediaPlayerAutoViewEnabled)
                ctrl_MediaPlayer.Controls.AddButton(cmd_MediaPlayerInsertReaderTopic)

#End Region

#Region "LINK MANAGER & CONTEXT MENU"

                ' Link Manager is the only control in the Linking group.
                cmd_LinkManager = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_LinkManager")
                cmd_LinkManager.LargeImagePath = str_MapAppPath & "\Images\Link_Manager.ico"
                cmd_LinkManager.ImagePath = str_MapAppPath & "\Images\Link_Manager.ico"
                cmd_LinkManager.BasicCommand = True
                cmd_LinkManager.ToolTip = "Manage MAP Linking Functions" & Chr(10) & "Link Manager"
                cmd_LinkManager.Caption = "Link Manager"
                cmd_LinkManager.AutomaticCallbackContext = False
                ' The menu order of Link Manager comes from the AddButton calls further down, not
                ' from the order in which the commands are created.
                ctrl_LinkManager = rg_Linking.GroupControls.AddTwoPartButton(cmd_LinkManager)

                'Hyperlink to Attachment
                cmd_MapHyperlinksToAttachments = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapHyperlinksToAttachments")
                ' The eight Link Manager entries set only an image and a caption. The exceptions
                ' are Link/Attachment Roll-Up and Splitter, which also set IsUndoable True.
                cmd_MapHyperlinksToAttachments.ImagePath = str_MapAppPath & "\Images\BW_Link2Attachment_16.png"
                cmd_MapHyperlinksToAttachments.Caption = "Hyperlink to Attachment"

                'Roll Up Child Map Links
                cmd_LinkedMapRollUp = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_LinkedMapRollUp")
                cmd_LinkedMapRollUp.ImagePath = str_MapAppPath & "\Images\MM_Map_Roll_Up_16.png"
                cmd_LinkedMapRollUp.Caption = "Linked Map Roll Up"

                'Multi-File Link
                cmd_MultiFileLinker = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MultiFileLinker")
                cmd_MultiFileLinker.ImagePath = str_MapAppPath & "\Images\Multi_File_Linker_16.png"
                cmd_MultiFileLinker.Caption = "Multi File Linker"

                'Link to PDF Page#
                cmd_PdfLinkToPage = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_PdfLinkToPage")
                cmd_PdfLinkToPage.ImagePath = str_MapAppPath & "\Images\PdfLinkToPage_16.png"
                cmd_PdfLinkToPage.Caption = "Link to PDF Page#"

                'Automatically export Map and Send to linked Map
                cmd_MapSendToLinkedMaps = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSendToLinkedMaps")
                cmd_MapSendToLinkedMaps.ImagePath = str_MapAppPath & "\Images\BW_Topics2LinkedMaps_16.png"
                cmd_MapSendToLinkedMaps.Caption = "SendTo Linked Maps"

                'Hyperlink to Topics
                cmd_MapTopicLinker = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicLinker")
                cmd_MapTopicLinker.ImagePath = str_MapAppPath & "\Images\BW_Topic2Topic_16.png"
                cmd_MapTopicLinker.Caption = "Topic Linker"

                cmd_LinkRollUp = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_LinkRollUp")
                cmd_LinkRollUp.ImagePath = str_MapAppPath & "\Images\Link_Roll_Up.ico"
                cmd_LinkRollUp.Caption = "Link/Attachment Roll-Up"
                cmd_LinkRollUp.IsUndoable = True

                cmd_LinkSplitter = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_LinkSplitter")
                cmd_LinkSplitter.ImagePath = str_MapAppPath & "\Images\Link_Splitter.ico"
                cmd_LinkSplitter.Caption = "Link/Attachment Splitter"
                cmd_LinkSplitter.IsUndoable = True

                ' This sets the drop-down order of Link Manager. To move an entry, reorder these
                ' calls rather than the command creation above.
                ctrl_LinkManager.Controls.AddButton(cmd_LinkedMapRollUp)
                ctrl_LinkManager.Controls.AddButton(cmd_LinkRollUp)
                ctrl_LinkManager.Controls.AddButton(cmd_LinkSplitter)
                ctrl_LinkManager.Controls.AddButton(cmd_MapHyperlinksToAttachments)
                ctrl_LinkManager.Controls.AddButton(cmd_MapSendToLinkedMaps)
                ctrl_LinkManager.Controls.AddButton(cmd_MapTopicLinker)
                ctrl_LinkManager.Controls.AddButton(cmd_MultiFileLinker)
                ' Link to PDF Page# is the last entry in the Link Manager drop-down.
                ctrl_LinkManager.Controls.AddButton(cmd_PdfLinkToPage)

#End Region

#Region "SUM OF TOPICS COMMAND"


                ' The Math group holds two plain buttons: Sum of Topics, then Topic Calculator.
                cmd_MapSumOfTopics = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSumOfTopics")
                cmd_MapSumOfTopics.LargeImagePath = str_MapAppPath & "\Images\Sum_Topics_32_New.png"
                cmd_MapSumOfTopics.ImagePath = str_MapAppPath & "\Images\BW_Topic2Total_16.png"
                cmd_MapSumOfTopics.BasicCommand = True
                cmd_MapSumOfTopics.ToolTip = _
                    "Calculate the total of multiple selected numerical Topics and optionally add the result to the Map as a new Topic." & Chr(10) & _
                    "Sum of Topics"
                cmd_MapSumOfTopics.Caption = "Sum of Topics"
                cmd_MapSumOfTopics.AutomaticCallbackContext = False
                rg_Math.GroupControls.AddButton(cmd_MapSumOfTopics)

#End Region

#Region "TOPIC CALCULATOR COMMAND"

                'Maps Calculator
                cmd_MapTopicCalculator = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopicCalculator")
                cmd_MapTopicCalculator.LargeImagePath = str_MapAppPath & "\Images\Topic_Calculator_32_New.png"
                cmd_MapTopicCalculator.ImagePath = str_MapAppPath & "\Images\BW_TopicCalc_16.png"
                cmd_MapTopicCalculator.BasicCommand = True
                cmd_MapTopicCalculator.ToolTip = _
                    "Perform basic calculations or common conversions on a numerical Topic." & vbCr & vbCr & _
                    "You can also choose to add the result to the Map." & Chr(10) & "Topic Calculator"
                cmd_MapTopicCalculator.Caption = "Topic Calculator"
                cmd_MapTopicCalculator.AutomaticCallbackContext = False
                rg_Math.GroupControls.AddButton(cmd_MapTopicCalculator)

#End Region

#Region "UTILITIES: CHARACTER MAP"
                ' The Map Tools group holds Character Map and Image Extractor, in that order.
                cmd_CharacterMap = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_CharacterMap")
                cmd_CharacterMap.LargeImagePath = str_MapAppPath & "\Images\Character_Map_32_New.png"
                cmd_CharacterMap.ImagePath = str_MapAppPath & "\Images\Character_Map_16.png"
                cmd_CharacterMap.BasicCommand = True
                cmd_CharacterMap.ToolTip = _
                    "Select && insert a special character code into your Map text." & Chr(10) & _
                    "Character Map"
                cmd_CharacterMap.Caption = "Character Map"
                cmd_CharacterMap.AutomaticCallbackContext = False
                rg_MapTools.GroupControls.AddButton(cmd_CharacterMap)
#End Region

#Region "UTILITES IMAGE EXTRACTOR"

                'Extract Map Images
                cmd_ImageExtractor = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_ImageExtractor")
                cmd_ImageExtractor.LargeImagePath = str_MapAppPath & "\Images\ImageExtract_32.png"
                cmd_ImageExtractor.ImagePath = str_MapAppPath & "\Images\ImageExtract_16.png"
                cmd_ImageExtractor.BasicCommand = True
                cmd_ImageExtractor.ToolTip = "Utility to extract the images and/or icons in your Map." & Chr(10) & "Image Extractor"
                cmd_ImageExtractor.Caption = "Image Extractor"
                cmd_ImageExtractor.AutomaticCallbackContext = False
                rg_MapTools.GroupControls.AddButton(cmd_ImageExtractor)

#End Region

#Region "EXCEL PROPERTY CONTEXT MENU & GROUP COMMANDS"

                'MAIN COMMANDS
                cmd_MapExcelProperty = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapExcelProperty")
                ' The Excel Properties main command is created first, then six drop-down commands,
                ' and only then the two-part button in Topic Properties.
                cmd_MapExcelProperty.LargeImagePath = str_MapAppPath & "\Images\Excel_Properties_32_New.png"
                cmd_MapExcelProperty.ImagePath = str_MapAppPath & "\Images\Excel_Properties_16.png"
                cmd_MapExcelProperty.BasicCommand = True
                cmd_MapExcelProperty.ToolTip = _
                    "Add, Edit and Update Excel Properties on the Topic or Map." & vbCr & vbCr & _
                    "Utilize value from MS Excel Spreadsheets in Topic Properties and update the value each way." & Chr(10) & _
                    "Add, Edit or Update Excel Properties"
                cmd_MapExcelProperty.Caption = "Excel Properties"
                cmd_MapExcelProperty.AutomaticCallbackContext = False

                'Create the menu commands
                cmd_MapInsertExcelProperty = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapInsertExcelProperty")
                ' The Excel drop-down commands set BasicCommand True and AutomaticCallbackContext
                ' False, as the ribbon buttons do, but they set no tooltip.
                cmd_MapInsertExcelProperty.ImagePath = str_MapAppPath & "\Images\New_Excel_Property_16.png"
                cmd_MapInsertExcelProperty.BasicCommand = True
                cmd_MapInsertExcelProperty.Caption = "New Excel Property"
                cmd_MapInsertExcelProperty.AutomaticCallbackContext = False

                cmd_MapEditExcelProperty = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapEditExcelProperty")
                cmd_MapEditExcelProperty.ImagePath = str_MapAppPath & "\Images\Edit_Excel_Property_16.png"
                cmd_MapEditExcelProperty.BasicCommand = True
                cmd_MapEditExcelProperty.Caption = "Edit/Remove Excel Property"
                cmd_MapEditExcelProperty.AutomaticCallbackContext = False

                ' The Map pair uses Update_Map_From_Excel_16.png for retrieving and
                ' Update_Excel_From_Map_16.png for updating, and the Topic pair reuses the same
                ' two files.
                cmd_MapSyncExcelProperties = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSyncExcelProperties")
                cmd_MapSyncExcelProperties.ImagePath = str_MapAppPath & "\Images\Update_Map_From_Excel_16.png"
                cmd_MapSyncExcelProperties.BasicCommand = True
                cmd_MapSyncExcelProperties.Caption = "Retrieve Values FROM Excel"
                cmd_MapSyncExcelProperties.AutomaticCallbackContext = False

                cmd_MapSyncMapProperties = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSyncMapProperties")
                cmd_MapSyncMapProperties.ImagePath = str_MapAppPath & "\Images\Update_Excel_From_Map_16.png"
                cmd_MapSyncMapProperties.BasicCommand = True
                cmd_MapSyncMapProperties.Caption = "Update Values TO Excel"
                cmd_MapSyncMapProperties.AutomaticCallbackContext = False

                ' cmd_MapSyncTopicExcel shares the caption "Update Values TO Excel" with
                ' cmd_MapSyncMapProperties, and cmd_MapSyncExcelTopic shares "Retrieve Values FROM
                ' Excel" with cmd_MapSyncExcelProperties. In the menus they are told apart only by
                ' the label they sit under. Keep each one under its (Map) or (Topic) label.
                cmd_MapSyncTopicExcel = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSyncTopicExcel")
                cmd_MapSyncTopicExcel.ImagePath = str_MapAppPath & "\Images\Update_Excel_From_Map_16.png"
                cmd_MapSyncTopicExcel.BasicCommand = True
                cmd_MapSyncTopicExcel.Caption = "Update Values TO Excel"
                cmd_MapSyncTopicExcel.AutomaticCallbackContext = False

                cmd_MapSyncExcelTopic = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSyncExcelTopic")
                cmd_MapSyncExcelTopic.ImagePath = str_MapAppPath & "\Images\Update_Map_From_Excel_16.png"
                cmd_MapSyncExcelTopic.BasicCommand = True
                cmd_MapSyncExcelTopic.Caption = "Retrieve Values FROM Excel"
                cmd_MapSyncExcelTopic.AutomaticCallbackContext = False

                'Add the commands to the 2-part button control
                ctrl_MapExcelProperty = rg_TopicProperties.GroupControls.AddTwoPartButton(cmd_MapExcelProperty)

                'Add sub-control commands
                ctrl_MapExcelProperty.Controls.AddLabel("Excel Commands")
                ' After the Excel Commands label come New and Edit/Remove. The two update labels
                ' follow, Map before Topic, and each heads a Retrieve entry followed by an Update
                ' entry.
                ctrl_MapExcelProperty.Controls.AddButton(cmd_MapInsertExcelProperty)
                ctrl_MapExcelProperty.Controls.AddButton(cmd_MapEditExcelProperty)
                ctrl_MapExcelProperty.Controls.AddLabel("Update Excel Properties (Map)")
                ctrl_MapExcelProperty.Controls.AddButton(cmd_MapSyncExcelProperties)
                ctrl_MapExcelProperty.Controls.AddButton(cmd_MapSyncMapProperties)
                ctrl_MapExcelProperty.Controls.AddLabel("Update Excel Properties (Topic)")
                ctrl_MapExcelProperty.Controls.AddButton(cmd_MapSyncExcelTopic)
                ctrl_MapExcelProperty.Controls.AddButton(cmd_MapSyncTopicExcel)

#End Region

#Region "EXTENDED PROPERTIES COMMANDS"

                ' Extended Properties becomes a two-part button in Topic Properties. Its drop-down
                ' is built from labels, popup menus and two option buttons.
                cmd_MapExtendedProperties = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapExtendedProperties")
                cmd_MapExtendedProperties.LargeImagePath = str_MapAppPath & "\Images\Extended_Properties_32_New.png"
                cmd_MapExtendedProperties.ImagePath = str_MapAppPath & "\Images\Extended_Properties_16.png"
                cmd_MapExtendedProperties.BasicCommand = True
                cmd_MapExtendedProperties.ToolTip = "Enable Extended Properties and include additional Properties calculated from Topic Task Elements and more." & Chr(10) & _
                    "Extended Properties"
                cmd_MapExtendedProperties.Caption = "Extended Properties"
                cmd_MapExtendedProperties.AutomaticCallbackContext = False


                'Add the commands to the 2-part button control
                ctrl_ExtendedProperties = rg_TopicProperties.GroupControls.AddTwoPartButton(cmd_MapExtendedProperties)


                'TASK PRIORITY, PROGRESS, START & DUE DATE

                ctrl_ExtendedProperties.Controls.AddLabel("Task Information")
                ' Captions, labels and tooltips in this routine write "&&" wherever one ampersand
                ' should appear. Keep the doubling when editing that text.
                ctrl_TaskPopMenuExtendedProperties = ctrl_ExtendedProperties.Controls.AddPopupMenu("Priority, Progress, Start && Due Dates")

                'create the Priority, Progress, Start and Due Date commands
                cmd_MapTaskPriority = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskPriority")
                ' Each task-field command is created and added to the popup in the same step, so
                ' the popup order is Priority, Progress, Start Date, Due Date.
                cmd_MapTaskPriority.ImagePath = str_MapAppPath & "\Images\Priority_16.png"
                cmd_MapTaskPriority.BasicCommand = True
                cmd_MapTaskPriority.Caption = "Priority (#TPy)"
                cmd_MapTaskPriority.AutomaticCallbackContext = False
                ctrl_TaskPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskPriority)
                cmd_MapTaskProgress = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskProgress")
                cmd_MapTaskProgress.ImagePath = str_MapAppPath & "\Images\Progress_16.png"
                cmd_MapTaskProgress.BasicCommand = True
                cmd_MapTaskProgress.Caption = "Progress (#TPs)"
                cmd_MapTaskProgress.AutomaticCallbackContext = False
                ctrl_TaskPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskProgress)
                cmd_MapTaskStartDate = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskStartDate")
                cmd_MapTaskStartDate.ImagePath = str_MapAppPath & "\Images\Start_Date_16.png"
                cmd_MapTaskStartDate.BasicCommand = True
                cmd_MapTaskStartDate.Caption = "Start Date (#TSD)"
                cmd_MapTaskStartDate.AutomaticCallbackContext = False
                ctrl_TaskPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskStartDate)
                cmd_MapTaskDueDate = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskDueDate")
                cmd_MapTaskDueDate.ImagePath = str_MapAppPath & "\Images\Due_Date_16.png"
                cmd_MapTaskDueDate.BasicCommand = True
                cmd_MapTaskDueDate.Caption = "Due Date (#TDD)"
                cmd_MapTaskDueDate.AutomaticCallbackContext = False
                ctrl_TaskPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskDueDate)


                'Create commands for Context Menu DURATION
                ctrl_DurationPopMenuExtendedProperties = ctrl_ExtendedProperties.Controls.AddPopupMenu("Duration")
                ' The Duration popup lists five units from minutes to months, all sharing
                ' Duration_16.png. The Effort popup below repeats the same five units with
                ' Effort_16.png.
                cmd_MapTaskDuration = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskDuration")
                cmd_MapTaskDuration.ImagePath = str_MapAppPath & "\Images\Duration_16.png"
                cmd_MapTaskDuration.BasicCommand = True
                cmd_MapTaskDuration.Caption = "Duration in Minutes (#TDmins)"
                cmd_MapTaskDuration.AutomaticCallbackContext = False
                ctrl_DurationPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskDuration)
                cmd_MapTaskDurationHours = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskDurationHours")
                cmd_MapTaskDurationHours.ImagePath = str_MapAppPath & "\Images\Duration_16.png"
                cmd_MapTaskDurationHours.BasicCommand = True
                cmd_MapTaskDurationHours.Caption = "Duration in Hours (#TDhrs)"
                cmd_MapTaskDurationHours.AutomaticCallbackContext = False
                ctrl_DurationPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskDurationHours)
                cmd_MapTaskDurationDays = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskDurationDays")
                cmd_MapTaskDurationDays.ImagePath = str_MapAppPath & "\Images\Duration_16.png"
                cmd_MapTaskDurationDays.BasicCommand = True
                cmd_MapTaskDurationDays.Caption = "Duration in Days (#TDdays)"
                cmd_MapTaskDurationDays.AutomaticCallbackContext = False
                ctrl_DurationPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskDurationDays)
                cmd_MapTaskDurationWeeks = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskDurationWeeks")
                cmd_MapTaskDurationWeeks.ImagePath = str_MapAppPath & "\Images\Duration_16.png"
                cmd_MapTaskDurationWeeks.BasicCommand = True
                cmd_MapTaskDurationWeeks.Caption = "Duration in Weeks (#TDwks)"
                cmd_MapTaskDurationWeeks.AutomaticCallbackContext = False
                ctrl_DurationPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskDurationWeeks)
                cmd_MapTaskDurationMonths = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskDurationMonths")
                cmd_MapTaskDurationMonths.ImagePath = str_MapAppPath & "\Images\Duration_16.png"
                cmd_MapTaskDurationMonths.BasicCommand = True
                cmd_MapTaskDurationMonths.Caption = "Duration in Months (#TDmths)"
                cmd_MapTaskDurationMonths.AutomaticCallbackContext = False
                ctrl_DurationPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskDurationMonths)


                'Create sub-Menus
                'Create commands for Context Menu EFFORT
                ctrl_EffortPopMenuExtendedProperties = ctrl_ExtendedProperties.Controls.AddPopupMenu("Effort")
                cmd_MapTaskEffort = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskEffort")
                cmd_MapTaskEffort.ImagePath = str_MapAppPath & "\Images\Effort_16.png"
                cmd_MapTaskEffort.BasicCommand = True
                cmd_MapTaskEffort.Caption = "Effort in Minutes (#TEmins)"
                cmd_MapTaskEffort.AutomaticCallbackContext = False
                ctrl_EffortPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskEffort)
                cmd_MapTaskEffortHours = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskEffortHours")
                cmd_MapTaskEffortHours.ImagePath = str_MapAppPath & "\Images\Effort_16.png"
                cmd_MapTaskEffortHours.BasicCommand = True
                cmd_MapTaskEffortHours.Caption = "Effort in Hours (#TEhrs)"
                cmd_MapTaskEffortHours.AutomaticCallbackContext = False
                ctrl_EffortPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskEffortHours)
                cmd_MapTaskEffortDays = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskEffortDays")
                cmd_MapTaskEffortDays.ImagePath = str_MapAppPath & "\Images\Effort_16.png"
                cmd_MapTaskEffortDays.BasicCommand = True
                cmd_MapTaskEffortDays.Caption = "Effort in Days (#TEdays)"
                cmd_MapTaskEffortDays.AutomaticCallbackContext = False
                ctrl_EffortPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskEffortDays)
                cmd_MapTaskEffortWeeks = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskEffortWeeks")
                cmd_MapTaskEffortWeeks.ImagePath = str_MapAppPath & "\Images\Effort_16.png"
                cmd_MapTaskEffortWeeks.BasicCommand = True
                cmd_MapTaskEffortWeeks.Caption = "Effort in Weeks (#TEwks)"
                cmd_MapTaskEffortWeeks.AutomaticCallbackContext = False
                ctrl_EffortPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskEffortWeeks)
                cmd_MapTaskEffortMonths = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskEffortMonths")
                cmd_MapTaskEffortMonths.ImagePath = str_MapAppPath & "\Images\Effort_16.png"
                cmd_MapTaskEffortMonths.BasicCommand = True
                cmd_MapTaskEffortMonths.Caption = "Effort in Months (#TEmths)"
                cmd_MapTaskEffortMonths.AutomaticCallbackContext = False
                ctrl_EffortPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskEffortMonths)


                'Create add the Task menus to the main Extended Properties Menu
                ctrl_ExtendedProperties.Controls.AddLabel("Timings && Status")
                ' The Task Timing popup holds four commands: Days to Task Start, Days to Task Due,
                ' Total Days to Task Due and Task Days Elapsed. Both due-day entries use
                ' Red_Light_16.png.
                ctrl_TimingPopMenuExtendedProperties = ctrl_ExtendedProperties.Controls.AddPopupMenu("Task Timing")
                cmd_MapDaysToTaskStart = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapDaysToTaskStart")
                cmd_MapDaysToTaskStart.ImagePath = str_MapAppPath & "\Images\Green_Light_16.png"
                cmd_MapDaysToTaskStart.BasicCommand = True
                cmd_MapDaysToTaskStart.Caption = "Days to Task Start (#DTS)"
                cmd_MapDaysToTaskStart.AutomaticCallbackContext = False
                ctrl_TimingPopMenuExtendedProperties.Controls.AddButton(cmd_MapDaysToTaskStart)
                cmd_MapDaysToTaskDue = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapDaysToTaskDue")
                cmd_MapDaysToTaskDue.ImagePath = str_MapAppPath & "\Images\Red_Light_16.png"
                cmd_MapDaysToTaskDue.BasicCommand = True
                cmd_MapDaysToTaskDue.Caption = "Days to Task Due (#DTD)"
                cmd_MapDaysToTaskDue.AutomaticCallbackContext = False
                ctrl_TimingPopMenuExtendedProperties.Controls.AddButton(cmd_MapDaysToTaskDue)
                cmd_MapDaysToTaskDueInclusive = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapDaysToTaskDueInclusive")
                cmd_MapDaysToTaskDueInclusive.ImagePath = str_MapAppPath & "\Images\Red_Light_16.png"
                cmd_MapDaysToTaskDueInclusive.BasicCommand = True
                cmd_MapDaysToTaskDueInclusive.Caption = "Total Days to Task Due (#TDTD)"
                cmd_MapDaysToTaskDueInclusive.AutomaticCallbackContext = False
                ctrl_TimingPopMenuExtendedProperties.Controls.AddButton(cmd_MapDaysToTaskDueInclusive)
                cmd_MapTaskDaysElapsed = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTaskDaysElapsed")
                cmd_MapTaskDaysElapsed.ImagePath = str_MapAppPath & "\Images\Amber_Light_16.png"
                cmd_MapTaskDaysElapsed.BasicCommand = True
                cmd_MapTaskDaysElapsed.Caption = "Task Days Elapsed (#TDE)"
                cmd_MapTaskDaysElapsed.AutomaticCallbackContext = False
                ctrl_TimingPopMenuExtendedProperties.Controls.AddButton(cmd_MapTaskDaysElapsed)

                ' The Status popup holds a single command.
                ctrl_StatusPopMenuExtendedProperties = ctrl_ExtendedProperties.Controls.AddPopupMenu("Status")
                cmd_TaskOnTrack = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TaskOnTrack")
                cmd_TaskOnTrack.ImagePath = str_MapAppPath & "\Images\On_Track.ico"
                cmd_TaskOnTrack.BasicCommand = True
                cmd_TaskOnTrack.Caption = "Task On Track Status (#OTS)"
                cmd_TaskOnTrack.AutomaticCallbackContext = False
                ctrl_StatusPopMenuExtendedProperties.Controls.AddButton(cmd_TaskOnTrack)


                ctrl_ExtendedProperties.Controls.AddLabel("General")


                'create Map Context Menu
                ctrl_TopicsPopMenuExtendedProperties = ctrl_ExtendedProperties.Controls.AddPopupMenu("Map")
                ' The Map popup is stored in ctrl_TopicsPopMenuExtendedProperties, the same field
                ' that is later given the Topic popup. It receives ten commands in creation order.
                cmd_MindManagerUserName = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MindManagerUserName")
                cmd_MindManagerUserName.ImagePath = str_MapAppPath & "\Images\mindmanager_user.ico"
                cmd_MindManagerUserName.BasicCommand = True
                cmd_MindManagerUserName.Caption = "MindManager User Name (#MUN)"
                cmd_MindManagerUserName.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MindManagerUserName)
                cmd_MindManagerUserEmail = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MindManagerUserEmail")
                cmd_MindManagerUserEmail.ImagePath = str_MapAppPath & "\Images\email.ico"
                cmd_MindManagerUserEmail.BasicCommand = True
                cmd_MindManagerUserEmail.Caption = "MindManager User Email (#MUE)"
                cmd_MindManagerUserEmail.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MindManagerUserEmail)
                cmd_MapCreatedBy = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCreatedBy")
                cmd_MapCreatedBy.ImagePath = str_MapAppPath & "\Images\creator.ico"
                cmd_MapCreatedBy.BasicCommand = True
                cmd_MapCreatedBy.Caption = "Map Creator Name (#MCN)"
                cmd_MapCreatedBy.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapCreatedBy)
                cmd_MapCreatedEmail = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCreatedEmail")
                cmd_MapCreatedEmail.ImagePath = str_MapAppPath & "\Images\creator_email.ico"
                cmd_MapCreatedEmail.BasicCommand = True
                cmd_MapCreatedEmail.Caption = "Map Creator Email (#MCE)"
                cmd_MapCreatedEmail.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapCreatedEmail)
                cmd_MapCreatedTime = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCreatedTime")
                cmd_MapCreatedTime.ImagePath = str_MapAppPath & "\Images\creation_date.ico"
                cmd_MapCreatedTime.BasicCommand = True
                cmd_MapCreatedTime.Caption = "Map Creation Time (#MCT)"
                cmd_MapCreatedTime.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapCreatedTime)
                cmd_MapAuthorName = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapAuthorName")
                cmd_MapAuthorName.ImagePath = str_MapAppPath & "\Images\author.ico"
                cmd_MapAuthorName.BasicCommand = True
                cmd_MapAuthorName.Caption = "Map Author Name (#MAN)"
                cmd_MapAuthorName.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapAuthorName)

                cmd_MapCompanyName = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCompanyName")
                cmd_MapCompanyName.ImagePath = str_MapAppPath & "\Images\info.ico"
                cmd_MapCompanyName.BasicCommand = True
                cmd_MapCompanyName.Caption = "Map Company Name (#MCo)"
                cmd_MapCompanyName.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapCompanyName)

                cmd_MapFileSize = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapFileSize")
                cmd_MapFileSize.ImagePath = str_MapAppPath & "\Images\map_size_alt.ico"
                cmd_MapFileSize.BasicCommand = True
                cmd_MapFileSize.Caption = "Map File Size (#MFS)"
                cmd_MapFileSize.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapFileSize)

                cmd_MapModifedTime = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapModifedTime")
                cmd_MapModifedTime.ImagePath = str_MapAppPath & "\Images\map_modifed.ico"
                cmd_MapModifedTime.BasicCommand = True
                cmd_MapModifedTime.Caption = "Map Modified Time (#MMT)"
                cmd_MapModifedTime.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapModifedTime)

                cmd_MapRevisionNumber = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapRevisionNumber")
                cmd_MapRevisionNumber.ImagePath = str_MapAppPath & "\Images\Sub-Topics_Count_16.png"
                cmd_MapRevisionNumber.BasicCommand = True
                cmd_MapRevisionNumber.Caption = "Map Revision Number (#MRN)"
                cmd_MapRevisionNumber.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapRevisionNumber)

                'create Topic Context Menu
                ctrl_TopicsPopMenuExtendedProperties = ctrl_ExtendedProperties.Controls.AddPopupMenu("Topic")
                ' ctrl_TopicsPopMenuExtendedProperties has just been reassigned to the new Topic
                ' popup, so the next four AddButton calls go there. From this point no field holds
                ' the Map popup.
                cmd_TopicChangeDateAndTime = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_TopicChangeDateAndTime")
                cmd_TopicChangeDateAndTime.ImagePath = str_MapAppPath & "\Images\topic_change_date.ico"
                cmd_TopicChangeDateAndTime.BasicCommand = True
                cmd_TopicChangeDateAndTime.Caption = "Topic Change Date && Time (#TCD)"
                cmd_TopicChangeDateAndTime.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_TopicChangeDateAndTime)

                cmd_MapNumberOfSubTopics = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapNumberOfSubTopics")
                cmd_MapNumberOfSubTopics.ImagePath = str_MapAppPath & "\Images\Sub-Topics_Count_16.png"
                cmd_MapNumberOfSubTopics.BasicCommand = True
                cmd_MapNumberOfSubTopics.Caption = "Sub-Topics (Children) (#STc)"
                cmd_MapNumberOfSubTopics.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapNumberOfSubTopics)
                cmd_MapNumberOfDescendants = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapNumberOfDescendants")
                cmd_MapNumberOfDescendants.ImagePath = str_MapAppPath & "\Images\Sub-Topics_Count_16.png"
                cmd_MapNumberOfDescendants.BasicCommand = True
                cmd_MapNumberOfDescendants.Caption = "Sub-Topics (Descendants) (#STd)"
                cmd_MapNumberOfDescendants.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapNumberOfDescendants)
                cmd_MapTopiclevel = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapTopiclevel")
                cmd_MapTopiclevel.ImagePath = str_MapAppPath & "\Images\Sub-Topics_Count_16.png"
                cmd_MapTopiclevel.BasicCommand = True
                cmd_MapTopiclevel.Caption = "Topic Level (#TL)"
                cmd_MapTopiclevel.AutomaticCallbackContext = False
                ctrl_TopicsPopMenuExtendedProperties.Controls.AddButton(cmd_MapTopiclevel)

                ctrl_ExtendedProperties.Controls.AddLabel("Options")

                cmd_MapExtendedPropertiesReadOnly = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapExtendedPropertiesReadOnly")
                ' The image shows the current value of SettExtendedPropertiesReadOnly: Set_16 when
                ' True, Not_Set_16 when False. It is chosen only at start-up, so whatever toggles
                ' the setting later has to change ImagePath as well.
                If My.Settings.SettExtendedPropertiesReadOnly = False Then
                    ' Because the setting is Boolean, one of the two tests always holds, so
                    ' exactly one of the two images is chosen.
                    cmd_MapExtendedPropertiesReadOnly.ImagePath = str_MapAppPath & "\Images\Not_Set_16.png"
                ElseIf My.Settings.SettExtendedPropertiesReadOnly = True Then
                    cmd_MapExtendedPropertiesReadOnly.ImagePath = str_MapAppPath & "\Images\Set_16.png"
                End If
                ' The read-only option is added straight to ctrl_ExtendedProperties under the
                ' Options label, not into a popup.
                cmd_MapExtendedPropertiesReadOnly.BasicCommand = True
                cmd_MapExtendedPropertiesReadOnly.Caption = "Extended Properties Read Only"
                cmd_MapExtendedPropertiesReadOnly.AutomaticCallbackContext = False
                ctrl_ExtendedProperties.Controls.AddButton(cmd_MapExtendedPropertiesReadOnly)

                cmd_MapAutoRemoveExtendedProperties = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapAutoRemoveExtendedProperties")
                ' The same rule applies to SettAutoRemoveExtendedProperties. The image is fixed
                ' here from the saved value, and a later toggle must update it.
                If My.Settings.SettAutoRemoveExtendedProperties = False Then
                    cmd_MapAutoRemoveExtendedProperties.ImagePath = str_MapAppPath & "\Images\Not_Set_16.png"
                ElseIf My.Settings.SettAutoRemoveExtendedProperties = True Then
                    cmd_MapAutoRemoveExtendedProperties.ImagePath = str_MapAppPath & "\Images\Set_16.png"
                End If
                cmd_MapAutoRemoveExtendedProperties.BasicCommand = True
                cmd_MapAutoRemoveExtendedProperties.Caption = "Auto Remove Extended Properties"
                cmd_MapAutoRemoveExtendedProperties.AutomaticCallbackContext = False
                ' Auto Remove is the last entry in the Extended Properties drop-down.
                ctrl_ExtendedProperties.Controls.AddButton(cmd_MapAutoRemoveExtendedProperties)

#End Region

#Region "PROPERTY PAINTER COMMANDS"

                'Property Painter
                cmd_MapPropertyPainterDefault = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapPropertyPainterDefault")
                ' The Property Clipboard main command and all seven drop-down commands are created
                ' before the two-part button. They are attached afterwards under two labels.
                cmd_MapPropertyPainterDefault.LargeImagePath = str_MapAppPath & "\Images\Property_Clipboard_32_New.png"
                cmd_MapPropertyPainterDefault.ImagePath = str_MapAppPath & "\Images\Paste_Properties_16.png"
                cmd_MapPropertyPainterDefault.BasicCommand = True
                cmd_MapPropertyPainterDefault.ToolTip = _
                    "Copy Custom Properties including Autocalc and Formulas from one Topic to another." & vbCr & vbCr & _
                    "Additonal options enable you to copy Properties, Spreadsheets or Formulas on their own." & Chr(10) & "Copy Properties"
                cmd_MapPropertyPainterDefault.Caption = "Property Clipboard"
                cmd_MapPropertyPainterDefault.AutomaticCallbackContext = False

                cmd_MapPropertyPainterAll = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapPropertyPainterAll")
                cmd_MapPropertyPainterAll.ImagePath = str_MapAppPath & "\Images\Copy_Properties_16.png"
                cmd_MapPropertyPainterAll.BasicCommand = True
                cmd_MapPropertyPainterAll.Caption = "Custom Properties && Formulas/Autocalcs"
                cmd_MapPropertyPainterAll.AutomaticCallbackContext = False
                cmd_MapPropertyPainterCustom = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapPropertyPainterCustom")
                cmd_MapPropertyPainterCustom.ImagePath = str_MapAppPath & "\Images\Copy_Properties_Only_16.png"
                cmd_MapPropertyPainterCustom.BasicCommand = True
                cmd_MapPropertyPainterCustom.Caption = "Custom Properties"
                cmd_MapPropertyPainterCustom.AutomaticCallbackContext = False
                cmd_MapPropertyPainterFormula = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapPropertyPainterFormula")
                cmd_MapPropertyPainterFormula.ImagePath = str_MapAppPath & "\Images\Copy_Formulas_16.png"
                cmd_MapPropertyPainterFormula.BasicCommand = True
                cmd_MapPropertyPainterFormula.Caption = "Autocalc/Formulas"
                cmd_MapPropertyPainterFormula.AutomaticCallbackContext = False
                cmd_MapPropertyPainterExcel = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapPropertyPainterExcel")
                cmd_MapPropertyPainterExcel.ImagePath = str_MapAppPath & "\Images\Copy_Excel_Property_16.png"
                cmd_MapPropertyPainterExcel.BasicCommand = True
                cmd_MapPropertyPainterExcel.Caption = "Excel Linked Properties"
                cmd_MapPropertyPainterExcel.AutomaticCallbackContext = False
                cmd_MapPropertyPainterTable = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapPropertyPainterTable")
                cmd_MapPropertyPainterTable.ImagePath = str_MapAppPath & "\Images\Insert_Excel_Property_16.png"
                cmd_MapPropertyPainterTable.BasicCommand = True
                cmd_MapPropertyPainterTable.Caption = "Embedded Spreadsheet"
                cmd_MapPropertyPainterTable.AutomaticCallbackContext = False

                ' Smart Fill is listed under the clipboard label together with the copy entries,
                ' after Embedded Spreadsheet.
                cmd_CondFormatCopy = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_CondFormatCopy")
                cmd_CondFormatCopy.ImagePath = str_MapAppPath & "\Images\Smart_16.png"
                cmd_CondFormatCopy.BasicCommand = True
                cmd_CondFormatCopy.Caption = "Smart Fill"
                cmd_CondFormatCopy.AutomaticCallbackContext = False

                cmd_MapClearProperties = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapClearProperties")
                cmd_MapClearProperties.ImagePath = str_MapAppPath & "\Images\Clear_Property_Clipboard_16.png"
                cmd_MapClearProperties.BasicCommand = True
                cmd_MapClearProperties.Caption = "Clear Property Clipboard"
                cmd_MapClearProperties.AutomaticCallbackContext = False

                'Add the commands to the 2-part button control
                ctrl_PropertyPainter = rg_TopicProperties.GroupControls.AddTwoPartButton(cmd_MapPropertyPainterDefault)

                'Add sub-control commands
                ctrl_PropertyPainter.Controls.AddLabel("Add Properties to Clipboard")
                ctrl_PropertyPainter.Controls.AddButton(cmd_MapPropertyPainterAll)
                ctrl_PropertyPainter.Controls.AddButton(cmd_MapPropertyPainterCustom)
                ctrl_PropertyPainter.Controls.AddButton(cmd_MapPropertyPainterFormula)
                ctrl_PropertyPainter.Controls.AddButton(cmd_MapPropertyPainterExcel)
                ctrl_PropertyPainter.Controls.AddButton(cmd_MapPropertyPainterTable)
                ctrl_PropertyPainter.Controls.AddButton(cmd_CondFormatCopy)
                ctrl_PropertyPainter.Controls.AddLabel("Options")
                ' Clear Property Clipboard is the only entry under the Options label.
                ctrl_PropertyPainter.Controls.AddButton(cmd_MapClearProperties)

                'Set the Property Clipboard Copy and Paste commands to dynamically display on context menus
                cmd_MapPropertyPainterDefault.SetDynamicMenu(MmDynamicMenu.mmDynamicMenuContextTopic, True)
                cmd_MapClearProperties.SetDynamicMenu(MmDynamicMenu.mmDynamicMenuContextTopic, True)

#End Region

#Region "FILTER AND SORT TOPICS BY PROPERTIES COMMANDS"

                ' filter by property
                cmd_FilterProperty = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_FilterProperty")
                ' Filter by Property and Sort by Property are plain buttons whose tooltips join
                ' body and title with vbNewLine.
                cmd_FilterProperty.LargeImagePath = str_MapAppPath & "\Images\FilterByProperty_32.png"
                cmd_FilterProperty.ImagePath = str_MapAppPath & "\Images\FilterByProperty_16.png"
                cmd_FilterProperty.BasicCommand = True
                cmd_FilterProperty.ToolTip = "Enables the filtering of Topics by a Property value" & vbNewLine & "Filter by Property"
                cmd_FilterProperty.Caption = "Filter by Property"
                cmd_FilterProperty.AutomaticCallbackContext = False
                rg_TopicProperties.GroupControls.AddButton(cmd_FilterProperty)

                'Sort Property
                cmd_SortProperty = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_SortProperty")
                cmd_SortProperty.LargeImagePath = str_MapAppPath & "\Images\SortByProperty_32.png"
                cmd_SortProperty.ImagePath = str_MapAppPath & "\Images\SortByProperty_16.png"
                cmd_SortProperty.BasicCommand = True
                cmd_SortProperty.ToolTip = "Enables the sorting of Topics by a Property value" & vbNewLine & "Sort by Property"
                cmd_SortProperty.Caption = "Sort by Property"
                cmd_SortProperty.AutomaticCallbackContext = False
                rg_TopicProperties.GroupControls.AddButton(cmd_SortProperty)


#End Region

#Region "PROPERTY MANAGER"

                'Property Manager
                cmd_PropertyManager = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_PropertyManager")
                cmd_PropertyManager.LargeImagePath = str_MapAppPath & "\Images\Property_Manager_32.png"
                cmd_PropertyManager.ImagePath = str_MapAppPath & "\Images\Property_Manager_32.png"
                cmd_PropertyManager.BasicCommand = False
                cmd_PropertyManager.ToolTip = _
                    "Manage Topic Properties in your Map. Change Property Names, Types, Values and delete Properties in the current selection or across the entire Map." & Chr(10) & _
                    "Property Manager"
                cmd_PropertyManager.Caption = "Property Manager"
                cmd_PropertyManager.AutomaticCallbackContext = False
                ' The Property Manager two-part button gets no drop-down entries in this routine.
                ' BasicCommand is False here, unlike the neighbouring commands.
                ctrl_PropertyManager = rg_TopicProperties.GroupControls.AddTwoPartButton(cmd_PropertyManager)

#End Region

#Region "ABOUT GROUP COMMANDS & CONTEXT MENU"
                ' The About drop-down commands are created before cmd_MapAbout. Their order in the
                ' drop-down comes from the AddButton calls after the two-part button, which put
                ' Unpack MAP Resources second.
                cmd_MapUserGuide = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapUserGuide")
                ' The four entries created here, and Unpack MAP Resources below, set only an image
                ' and a caption.
                cmd_MapUserGuide.ImagePath = str_MapAppPath & "\Images\BW_Help_16.png"
                cmd_MapUserGuide.Caption = "User Guide (Map format)"
                cmd_MapSettings = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapSettings")
                cmd_MapSettings.ImagePath = str_MapAppPath & "\Images\BW_Settings_16.png"
                cmd_MapSettings.Caption = "MAP Settings"
                cmd_MapWebsiteLink = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapWebsiteLink")
                cmd_MapWebsiteLink.ImagePath = str_MapAppPath & "\Images\BW_More_Add-ins_16.png"
                cmd_MapWebsiteLink.Caption = "More Great MindManager Add-ins"
                cmd_MapCheckForUpdates = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapCheckForUpdates")
                cmd_MapCheckForUpdates.ImagePath = str_MapAppPath & "\Images\BW_Update_16.png"
                cmd_MapCheckForUpdates.Caption = "Check for Updates"

                cmd_ExtractMapPackResources = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_ExtractMapPackResources")
                ' Unpack MAP Resources reuses BW_Update_16.png, the same image as Check for
                ' Updates.
                cmd_ExtractMapPackResources.ImagePath = str_MapAppPath & "\Images\BW_Update_16.png"
                cmd_ExtractMapPackResources.Caption = "Unpack MAP Resources"


                'About Main
                cmd_MapAbout = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapAbout")
                ' cmd_MapAbout sets only LargeImagePath, with no small ImagePath.
                cmd_MapAbout.LargeImagePath = str_MapAppPath & "\Images\BW_About_32.png"
                cmd_MapAbout.BasicCommand = True
                cmd_MapAbout.ToolTip = _
                    "This version of MAP is supplied and supported by Exemplar." & vbCr & vbCr & _
                    "Please visit www.exemplar-software.example for further information on other products and services!" & Chr(10) & "Visit the Exemplar Software Website"

                cmd_MapAbout.Caption = "About"
                cmd_MapAbout.AutomaticCallbackContext = False

                'Add the  command to the About 2-part button control
                ctrl_MapAbout = rg_About.GroupControls.AddTwoPartButton(cmd_MapAbout)

                'Add sub-control commands
                ctrl_MapAbout.Controls.AddButton(cmd_MapUserGuide)
                ctrl_MapAbout.Controls.AddButton(cmd_ExtractMapPackResources)
                ctrl_MapAbout.Controls.AddButton(cmd_MapSettings)
                ctrl_MapAbout.Controls.AddButton(cmd_MapWebsiteLink)
                ' Check for Updates is the last entry in the About drop-down.
                ctrl_MapAbout.Controls.AddButton(cmd_MapCheckForUpdates)

#End Region

#Region "HOME RIBBONS QUICK TASK COMMAND"
                'Insert Sub-Topic as Quick Task with tasks defined in the Options class
                cmd_MapQuickTaskSubTopicHome = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickTaskSubTopicHome")
                ' This is a second Quick Task pair, separate from cmd_MapQuickTaskSubTopicMain and
                ' cmd_MapQuickTaskMain on the add-in tab. Because the commands are separate,
                ' QuickTaskHomeEnabled can hide the copies on the host tabs without touching the
                ' add-in's own Quick Task button.
                cmd_MapQuickTaskSubTopicHome.LargeImagePath = str_MapAppPath & "\Images\BW_Quick_Task_32.png"
                ' The host-tab copy takes BW_Quick_Task_32.png as its large image, a different
                ' file from the add-in tab's Quick_Task_32_New.png. Both copies use
                ' BW_Quick_Task_16.png as the small image.
                cmd_MapQuickTaskSubTopicHome.ImagePath = str_MapAppPath & "\Images\BW_Quick_Task_16.png"
                cmd_MapQuickTaskSubTopicHome.BasicCommand = True

                cmd_MapQuickTaskSubTopicHome.ToolTip = _
                    "Insert a New Sub-Topic with predefined Task attributes which can be specified in the settings." & vbCr & vbCr & _
                    "The drop-down section of the command can be used to overwrite the currently selected Topic instead of adding a new " & _
                    "Sub-Topic to the Map." & _
                    Chr(10) & "Quick Task"
                cmd_MapQuickTaskSubTopicHome.Caption = "Quick Task"
                cmd_MapQuickTaskSubTopicHome.AutomaticCallbackContext = False

                ' apply Quick Task to the selected Topic
                cmd_MapQuickTaskHome = OMapMm.Commands.Add(AddinProgIdAttr, "cmd_MapQuickTaskHome")
                ' This drop-down entry has the same caption as cmd_MapQuickTaskMain on the add-in
                ' tab.
                cmd_MapQuickTaskHome.ImagePath = str_MapAppPath & "\Images\BW_Quick_Task_16.png"
                cmd_MapQuickTaskHome.Caption = "Apply Quick Task to selected Topic"



                'Add new Quick Task two-part button to the Home Tab Add Topic group
                For Each MM_Tab As RibbonTab In OMapMm.Ribbon.Tabs
                    ' Tabs are matched with String.Contains on their Uri, an ordinal,
                    ' case-sensitive substring test. Any tab whose URI includes the Home tab text
                    ' matches, and a tab that passes none of the three tests receives nothing.
                    If MM_Tab.Uri.Contains("http://www.mindjet.com/MindManager/Ribbon/2007/HomeTab") Then
                        For Each MM_ribbonGroup As RibbonGroup In MM_Tab.Groups
                            ' Every group in a matching tab is tested. If more than one group URI
                            ' contains the add-topics text, each of those groups receives its own
                            ' copy of the button.
                            If MM_ribbonGroup.Uri.Contains("http://www.mindjet.com/MindManager/Ribbon/2007/AddTopicsGroup") Then
                                ' ctrl_MapQuickTaskHome is overwritten by each placement. After
                                ' the loop it holds only the last control added, and the earlier
                                ' placements are kept in no field.
                                ctrl_MapQuickTaskHome = MM_ribbonGroup.GroupControls.AddTwoPartButton(cmd_MapQuickTaskSubTopicHome)
                                ' Every placement attaches the same two command objects. No new
                                ' command is created for each tab.
                                ctrl_MapQuickTaskHome.Controls.AddButton(cmd_MapQuickTaskHome)
                            End If
                        Next
                    End If
                    'Insert Ribbon Tab Quick Task two-part button
                    If MM_Tab.Uri.Contains("http://www.mindjet.com/MindManager/Ribbon/2007/InsertTab") Then
                        For Each MM_ribbonGroup As RibbonGroup In MM_Tab.Groups
                            ' This test looks for the Insert tab's add-topics group text.
                            If MM_ribbonGroup.Uri.Contains("http://www.mindjet.com/MindManager/Ribbon/2007/AddTopicsInsertGroup") Then
                                ctrl_MapQuickTaskHome = MM_ribbonGroup.GroupControls.AddTwoPartButton(cmd_MapQuickTaskSubTopicHome)
                                ctrl_MapQuickTaskHome.Controls.AddButton(cmd_MapQuickTaskHome)
                            End If
                        Next
                    End If
                    ' The three tab tests are separate If blocks, not ElseIf. A tab whose URI
                    ' contained more than one of the texts would therefore be searched more than
                    ' once.
                    If MM_Tab.Uri.Contains("http://www.mindjet.com/MindManager/Ribbon/2007/TaskTab") Then
                        For Each MM_ribbonGroup As RibbonGroup In MM_Tab.Groups
                            ' This text is short, so under Contains a group whose URI merely
                            ' starts with it also matches.
                            If MM_ribbonGroup.Uri.Contains("http://www.mindjet.com/MindManager/Ribbon/2007/Tasks") Then
                                ctrl_MapQuickTaskHome = MM_ribbonGroup.GroupControls.AddTwoPartButton(cmd_MapQuickTaskSubTopicHome)
                                ctrl_MapQuickTaskHome.Controls.AddButton(cmd_MapQuickTaskHome)
                            End If
                        Next
                    End If
                Next
                ' Visibility is set on the two commands after every placement exists, so this one
                ' setting governs every copy of the button in the host tabs.
                Select Case My.Settings.QuickTaskHomeEnabled
                    ' VisibleInRibbon is set on both the main command and its drop-down entry. A
                    ' True value therefore shows the whole two-part button in every host tab that
                    ' received a copy.
                    Case True
                        cmd_MapQuickTaskSubTopicHome.VisibleInRibbon = True
                        cmd_MapQuickTaskHome.VisibleInRibbon = True
                    Case Else
                        cmd_MapQuickTaskSubTopicHome.VisibleInRibbon = False
                        cmd_MapQuickTaskHome.VisibleInRibbon = False
                End Select
#End Region

                'IMPORTANT DO NOT DELETE GET THE LINKED MAP WORKING FOR EXCEL LINKED MAPS
                str_LinkedMapIconSignature = OMapMm.Utilities.GetCustomIconSignature(str_MapAppPath & "\Images\MAP_LinkedMap_32.png")


#Region "CONTROL STRIP COMMANDS AND CUSTOM CONTROLS"


                'Excel Topic control strip
                cs_ExcelTopic = OMapMm.ControlStripTypeRegistry.RegisterControlStripType _
                    ("cs_ExcelTopic", str_MapAppPath & "\Images\Test.ico", True)
                ' The strip type is registered under the name cs_ExcelTopic with Test.ico and True
                ' as the third argument. FriendlyName then sets its display name to "Sync Excel".
                cs_ExcelTopic.FriendlyName = "Sync Excel"
                'Add the context menu commands
                cs_ExcelTopic.ContextMenu.AddLabel("Excel Commands")
                ' The strip's context menu reuses the command objects already created for the
                ' Excel Properties drop-down rather than creating new ones. Its labels split the
                ' entries into Topic and Map updates, in the reverse order from the ribbon
                ' drop-down.
                cs_ExcelTopic.ContextMenu.AddButton(cmd_MapInsertExcelProperty)
                cs_ExcelTopic.ContextMenu.AddButton(cmd_MapEditExcelProperty)
                cs_ExcelTopic.ContextMenu.AddLabel("Update Excel Properties (Topic)")
                cs_ExcelTopic.ContextMenu.AddButton(cmd_MapSyncExcelTopic)
                cs_ExcelTopic.ContextMenu.AddButton(cmd_MapSyncTopicExcel)
                cs_ExcelTopic.ContextMenu.AddLabel("Update Excel Properties (Map)")
                cs_ExcelTopic.ContextMenu.AddButton(cmd_MapSyncExcelProperties)
                ' The Map pair closes the strip's context menu, after the Topic pair.
                cs_ExcelTopic.ContextMenu.AddButton(cmd_MapSyncMapProperties)

                'Add the Control Strips

                ' Add TopicTrackerLE control strips
                MAPforMindManager.Capabilities.TopicTrackerLE.M_TopicTrackeLEControlStrips.InitialiseTopicTrackerLEControlStrips()

                'Add Media Player control strips
                MAPforMindManager.Capabilities.MediaPlayer.M_MediaPlayerControlStrips.InitialiseMediaPlayerControlStrips()

#End Region

#Region "EVENTS"

                'Add Selection Changed Events
                Events.MEventDocumentSelectionChanged.EventInitDocumentSelectionChanged()

                'Add Empty Map Events
                Events.MEventDocumentAdded.EventInitDocumentAdded()

                'Add Document Opened and Modified Events
                Events.MEventDocumentOpened.EventInitDocumentOpened()
                ' Like the other event hookups in this section, this runs only after every
                ' command, task pane and control strip above has been created. Keep new event
                ' registrations here, so that handlers fired by open documents find those fields
                ' already assigned.
                Events.MEventDocumentModifiedAfter.EventInit()
                ' This map-part event is registered together with the document events. The
                ' TopicTrackerLE control strips were created earlier in this routine by
                ' InitialiseTopicTrackerLEControlStrips.
                Capabilities.TopicTrackerLE.E_TopicTrackerLEMapPartAdded.EventInit()


                'Add Document Saved Event
                Events.MtEventDocumentSaved.MtEventInitDocumentSaved()


                'Add Document Opened Event
                Events.MtEventDocumentOpened.MtEventInitDocumentOpened()

                'Media Player
                Capabilities.MediaPlayer.E_MediaPlayerTopicSelected.EventInitMediaPLayerTopicSelected()
#End Region


                ' The flag is reset and saved on every successful start, so settMarkersLoaded
                ' begins each session False. Save writes it at once rather than leaving it to a
                ' later save.
                My.Settings.settMarkersLoaded = False
                My.Settings.Save()
                ' This is reached only when every step above ran without an exception. The flag
                ' marks a complete connection.
                bool_conFlg = True
            Else

                ' With the licence refused, none of the tabs, commands, task panes, control strips
                ' or events in this routine are created, so the command and control fields are
                ' left unassigned.
                bool_conFlg = False

            End If

        Catch ex As Exception
            ' Only the message is shown. Commands, groups and task panes created before the
            ' exception stay in place, because nothing here removes them, and bool_conFlg stays
            ' False.
            MsgBox(ex.Message)

        End Try

    End Sub

End Class
