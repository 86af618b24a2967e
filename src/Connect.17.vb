' Handles the MindManager ribbon commands for Map Tracker (adding the open map to a SQLite-backed
' list, toggling automatic tracking, opening its window), two dialog-launching tools, and a
' property clipboard that copies data from one topic and pastes it onto the selected topics. Each
' command has an UpdateState handler that the ribbon calls to fill pEnabled and pChecked, and
' sometimes to show or hide the button, plus a Click handler that does the work. The clipboard
' keeps its state in shared fields of Connect: boolean flags saying which kind of data is loaded,
' and lists holding copied properties, formulas and Excel property records, along with table XML
' and a conditional-rules XML node. A first click on the clipboard or on one of the copy commands
' fills those fields. A later clipboard click pastes every loaded kind onto each selected topic,
' then clears those lists and resets the flags.
Imports System.Collections.Generic
Imports ExpTreeLib
Imports Mindjet.MindManager.Interop
Imports System.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Mindjet.MindManager
Imports System.Drawing
Imports System.IO
Imports Extensibility
Imports System.Data.SQLite
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Collections
Imports System.Drawing.SystemIcons
Imports System.Xml
Imports Ionic.Zip
Imports MAPforMindManager.MapClass
Imports MAPforMindManager.MapClass.ExcelProperty
Imports MAPforMindManager.Modules
Imports MAPforMindManager.Events
Imports MindManager.WordprocessingML
Imports System.Linq


Partial Public Class Connect
   Implements IDTExtensibility2


#Region "Module Level Variables"

#End Region
   
   ''' <summary>
   ''' When automatic tracking is on, the button is only unchecked and pEnabled is left as the
   ''' ribbon passed it. When tracking is off, the button is enabled only while at least one map is
   ''' open.
   ''' </summary>
   Shared Sub _cMtAddCurrentMapToMapManager_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles _cMtAddCurrentMapToMapManager.UpdateState
      'this SUB examines MindManager for any open Maps and flags the Ribbon Button accordingly
      If My.Settings.mtMapManagerEnabled = True Then
         pChecked = False
      ElseIf My.Settings.mtMapManagerEnabled = False Then
         If OMapMm.Documents.Count > 0 Then
            pEnabled = True
         Else
            pEnabled = False
         End If
      End If
   End Sub

   ''' <summary>
   ''' Mirrors the saved auto-tracking setting as the button's checked state; the button itself is
   ''' always enabled.
   ''' </summary>
   Shared Sub _cMtAutoToggle_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles _cMtAutoToggle.UpdateState
      ' Map Manager Auto Toggle 
      pEnabled = True

      If My.Settings.mtMapManagerEnabled = True Then
         pChecked = True
      End If

      If My.Settings.mtMapManagerEnabled = False Then
         pChecked = False
      End If
   End Sub

   ''' <summary>
   ''' Creates a new Map Tracker window when none exists or the current one is hidden, filling its
   ''' category lists after Show. A window that is already visible is instead restored and brought
   ''' to the front.
   ''' </summary>
   Shared Sub _cMtOpenMapManager_Click() Handles CMtOpenCloseMapManager.Click
      ' Map Manager Open Map Manager
      If WindowMapManager Is Nothing OrElse WindowMapManager.Visible = False Then
         WindowMapManager = New Forms.FrmMapManager
         WindowMapManager.Show()
         WindowMapManager.PopulateCatagoryComboBox()
         WindowMapManager.PopulateMapCategories()

      ElseIf WindowMapManager.Visible = True Then
         ' AppActivate finds the window by this exact title, so the string must match the form's
         ' caption; if no window has that title, AppActivate raises an error.
         AppActivate("Map Tracker - Taming your wilderness of Mindjet Maps")
         WindowMapManager.WindowState = FormWindowState.Normal
         WindowMapManager.Activate()
      Else
         WindowMapManager.Close()
         WindowMapManager.Dispose()
      End If
   End Sub

   ''' <summary>
   ''' Lets the user review and edit the active map's document properties, then saves the map and
   ''' records it in the Map Tracker database. A read-only map can only be added with its present
   ''' properties, and only after the user confirms.
   ''' </summary>
   Shared Sub _cMtAddCurrentMapToMapManager_click() Handles _cMtAddCurrentMapToMapManager.Click
      ' Map Manager Add Current Map to Map List

      If OMapMm.Documents.Count > 0 Then

         Dim ActiveDocument As Document = OMapMm.ActiveDocument
         Dim bool_ReadOnlySelected As Boolean = False

        
         ' Answering anything but Yes abandons the add. Yes marks the map as read-only, so the
         ' form is locked and nothing is written back to the document.
         If ActiveDocument.IsReadOnly = True Then

            Select Case MsgBox("This Map is Read-only. It can only be added to Map Tracker with its current attributes." + vbCrLf + vbCrLf + "Do you still wish to add this Map to Map Tracker?", MsgBoxStyle.YesNo, "Map Tracker Notification")
               Case MsgBoxResult.Yes
                  bool_ReadOnlySelected = True
               Case Else
                  Exit Sub

            End Select

         End If

         ' The central topic's text is what the form shows as the map title.
         Dim currentTopicMainText As String = ActiveDocument.CentralTopic.Text
         Dim currentMapSubject As String = ActiveDocument.Properties.Subject
         Dim currentMapAuthor As String = ActiveDocument.Properties.AuthorName
         Dim currentMapEmail As String = ActiveDocument.Properties.EmailAddress
         Dim currentMapManager As String = ActiveDocument.Properties.ManagerName
         Dim currentMapCompany As String = ActiveDocument.Properties.CompanyName
         Dim currentMapCategory As String
         Dim currentMapKwds As String = ActiveDocument.Properties.Keywords
         Dim currentMapComments As String = ActiveDocument.Properties.Comments

        

         ' An empty category falls back to the configured default category, so the form always
         ' shows one.
         If ActiveDocument.Properties.Category.Length < 1 Then
            currentMapCategory = My.Settings.mtDefaultCategory
         Else
            currentMapCategory = ActiveDocument.Properties.Category
         End If

         Dim mapProperties As Forms.MtFrmMapProperties = New Forms.MtFrmMapProperties

         With mapProperties
            ' The category choices are read from the MapCategories table of the database at the
            ' configured path.
            Dim MapMasterDatabaseConnection As SQLiteConnection = New SQLiteConnection("Data Source = " & My.Settings.mtDefaultDatabasePath + ";Version=3;Pooling=True;Max Pool Size=100;")
            Dim myCommand As SQliteCommand = New SqliteCommand("SELECT * FROM  MapCategories", MapMasterDatabaseConnection)
            Dim myAdapter As SQLiteDataAdapter = New SQLiteDataAdapter()
            myAdapter.SelectCommand = myCommand

            Dim DS As DataSet = New DataSet

            ' Fill reads every category row into the DataSet and opens and closes a closed
            ' connection by itself, so the rows are already loaded before the explicit Open below.
            myAdapter.Fill(DS, "MapCategories")

            'Open database connection
            Try : MapMasterDatabaseConnection.Open()

            Catch SQliteEx As SqliteException
               ' An open failure is only reported. The State check below then skips filling the
               ' combo box, so the form still opens, showing the map's category text but no
               ' choices.
               MsgBox(SQliteEx.Message)

            End Try
           
            'Load the Map Category ComboBox from the database
            If MapMasterDatabaseConnection.State = ConnectionState.Open Then
               If DS.Tables("MapCategories").Rows.Count > 0 Then

                  For Each row As DataRow In DS.Tables("MapCategories").Rows

                     ' These two category names are skipped, so they never appear as choices in
                     ' the form.
                     If (row.Item("CategoryName").ToString = "All Maps") Or (row.Item("CategoryName").ToString = "Mindjet Connect Maps") = True Then

                     Else
                        .mapPropertiesCbxCategory.Items.Add(row.Item("CategoryName"))

                     End If

                  Next
                  ' Sorting is switched on after all items are added, so the list appears
                  ' alphabetical whatever order the table returns.
                  .mapPropertiesCbxCategory.Sorted = True
               End If
            End If

            MapMasterDatabaseConnection.Dispose()

            .txtMapTitle.Text = currentTopicMainText
            .txtSubject.Text = currentMapSubject
            .txtAuthor.Text = currentMapAuthor
            .txtEmail.Text = currentMapEmail
            .txtManager.Text = currentMapManager
            .txtCompany.Text = currentMapCompany
            ' Setting Text rather than selecting an item lets a category that is not in the list,
            ' such as the default one, still be shown.
            .mapPropertiesCbxCategory.Text = currentMapCategory
            .txtKeywords.Text = currentMapKwds
            .txtComments.Text = currentMapComments

            ' For a confirmed read-only map every field is disabled, so the form only displays
            ' what will be recorded.
            If bool_ReadOnlySelected = True Then
               .txtMapTitle.Enabled = False
               .txtSubject.Enabled = False
               .txtAuthor.Enabled = False
               .txtEmail.Enabled = False
               .txtManager.Enabled = False
               .txtCompany.Enabled = False
               .mapPropertiesCbxCategory.Enabled = False
               .txtKeywords.Enabled = False
               .txtComments.Enabled = False
            End If

         End With

         ' Only OK proceeds; any other result just disposes the form and leaves both the map and
         ' the database unchanged.
         If mapProperties.ShowDialog() = DialogResult.OK Then
            If bool_ReadOnlySelected = False Then
               With mapProperties
                  ' The edited form values overwrite the document's properties, including the
                  ' category text typed or chosen in the combo box.
                  ActiveDocument.Properties.Subject = .txtSubject.Text
                  ActiveDocument.Properties.AuthorName = .txtAuthor.Text
                  ActiveDocument.Properties.EmailAddress = .txtEmail.Text
                  ActiveDocument.Properties.ManagerName = .txtManager.Text
                  ActiveDocument.Properties.CompanyName = .txtCompany.Text
                  ActiveDocument.Properties.Category = .mapPropertiesCbxCategory.Text
                  ActiveDocument.Properties.Keywords = .txtKeywords.Text
                  ActiveDocument.Properties.Comments = .txtComments.Text

               End With

               ' The form is disposed and the map saved before AddDocumentToMapManagerDatabase is
               ' handed the active document, so the save of the new properties comes first.
               mapProperties.Close()
               mapProperties.Dispose()
               ActiveDocument.Save()
               Dim CurrentActiveDocument As Document = OMapMm.ActiveDocument
               AddDocumentToMapManagerDatabase(CurrentActiveDocument)
            Else
               ' A read-only map is never saved; it is added with its current properties, and the
               ' form is disposed afterwards.
               Dim CurrentActiveDocument As Document = OMapMm.ActiveDocument
               AddDocumentToMapManagerDatabase(CurrentActiveDocument)
               mapProperties.Close()
               mapProperties.Dispose()
              
            End If

         Else
            mapProperties.Close()
            mapProperties.Dispose()

         End If

      End If

   End Sub

   ''' <summary>
   ''' Flips the persisted auto-tracking setting and saves it at once. It then detaches or attaches
   ''' the document-saved and document-opened handlers to match, keeping the stored setting and the
   ''' live event wiring in step.
   ''' </summary>
   Shared Sub _cMtAutoToggle_click() Handles _cMtAutoToggle.Click
      If My.Settings.mtMapManagerEnabled = True Then
         My.Settings.mtMapManagerEnabled = False
         My.Settings.Save()

         ' Map Manager Deinitialize Document Event
         MtEventDocumentSaved.MtEventDeInitDocumentSaved()
         MtEventDocumentOpened.MtEventDeInitDocumentOpened()

      ElseIf My.Settings.mtMapManagerEnabled = False Then
         My.Settings.mtMapManagerEnabled = True
         My.Settings.Save()

         ' Map Manager Initialize Document Event
         MtEventDocumentSaved.MtEventInitDocumentSaved()
         MtEventDocumentOpened.MtEventInitDocumentOpened()

      End If
   End Sub
#Region "Task Date Shift"

   ''' <summary>
   ''' When the date shift feature is switched off in settings, the button is hidden and pEnabled
   ''' and pChecked are left unchanged. Otherwise it is enabled only when a map is open, the primary
   ''' selection is a topic and that topic's task has a start date; it is never shown checked.
   ''' </summary>
   Shared Sub _cTaskDateShift_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_TaskDateShift.UpdateState
      ' Date Shift Document/Map Topic Selection and Toggle Ribbon Button
      If My.Settings.SettMoveStartDateEnabled = True Then

         cmd_TaskDateShift.VisibleInRibbon = True

         If OMapMm.Documents.Count > 0 Then
            ' PrimaryObject is tested for Nothing first, and AndAlso keeps its Type from being
            ' read on an empty selection.
            If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

               ' Date Shift Document/Map Topic Has Start Date 
               If OMapMm.ActiveDocument.Selection.PrimaryTopic.Task.HasStartDate = True Then
                  pChecked = False
                  pEnabled = True
               Else
                  pChecked = False
                  pEnabled = False
               End If


            Else
               pChecked = False
               pEnabled = False
            End If
         Else
            pChecked = False
            pEnabled = False
         End If
      ElseIf My.Settings.SettMoveStartDateEnabled = False Then
         cmd_TaskDateShift.VisibleInRibbon = False
      End If
   End Sub

   ''' <summary>
   ''' Opens the start date shift dialog at the position NewFormScreenPosition computes for it.
   ''' Whatever result the dialog returns, the form is closed and disposed here.
   ''' </summary>
   Shared Sub _cTaskDateShift_Click() Handles cmd_TaskDateShift.Click
      ' Date Shift Executed on Frm Shift Start Dates
      Dim ShiftStartDate As New Forms.FrmTaskStartDateShift
      Dim ShiftStartDateLocation As Point = NewFormScreenPosition(ShiftStartDate)

      ShiftStartDate.Location = ShiftStartDateLocation

      Dim ShiftStartDateResult As DialogResult = ShiftStartDate.ShowDialog
      Select Case ShiftStartDateResult
         Case DialogResult.Cancel
            ShiftStartDate.Close()
            ShiftStartDate.Dispose()
         Case Else
            ShiftStartDate.Close()
            ShiftStartDate.Dispose()
      End Select
   End Sub

#End Region 'Date Shift 

#Region "Multi-File Linker"

   ''' <summary>
   ''' Follows the same pattern as the date shift state: hidden when switched off in settings,
   ''' otherwise enabled only for an open map whose primary selection is a topic.
   ''' </summary>
   Shared Sub _cMultiFileLinker_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MultiFileLinker.UpdateState
      If My.Settings.SettMultiFileLinkerEnabled = True Then

         cmd_MultiFileLinker.VisibleInRibbon = True

         If OMapMm.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then

               pChecked = False
               pEnabled = True

            Else
               pChecked = False
               pEnabled = False
            End If
         Else
               pChecked = False
               pEnabled = False
         End If
      ElseIf My.Settings.SettMultiFileLinkerEnabled = False Then
         cmd_MultiFileLinker.VisibleInRibbon = False
      End If
   End Sub

   ''' <summary>
   ''' The linker dialog is shown only for a map with a non-empty document path, meaning it has been
   ''' saved; an unsaved map gets a message instead. Both dialog outcomes close and dispose the
   ''' form.
   ''' </summary>
   Shared Sub _cMultiFileLinker_Click() Handles cmd_MultiFileLinker.Click

      If OMapMm.ActiveDocument.Path.Length > 0 Then
         Dim MFLinker As New MAPforMindManager.Forms.FrmMultiFileLinker
         Dim MFLinkLocation As Point = NewFormScreenPosition(MFLinker)

         MFLinker.Location = MFLinkLocation

         Dim MultiFileLinkResult As DialogResult = MFLinker.ShowDialog
         Select Case MultiFileLinkResult
            Case DialogResult.OK
               MFLinker.Close()
               MFLinker.Dispose()
            Case Else
               MFLinker.Close()
               MFLinker.Dispose()
         End Select
      Else : MsgBox("This Map has not been saved." + vbCrLf + "You must save the Map before using this function!", MsgBoxStyle.Information, "Multi-File Linker - Map Not Saved")

      End If
   End Sub

#End Region

#Region "Map Property Painter"

   ''' <summary>
   ''' Drives the clipboard button's two modes. With no flag set, it reads "Property Clipboard" and
   ''' is enabled only when the primary selection is a topic with custom properties or a table. Once
   ''' any flag is set, it becomes checked, reads "Paste Properties", swaps its images and stays
   ''' enabled for any non-empty selection.
   ''' </summary>
   Shared Sub cMapPropertyPainterDefault_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapPropertyPainterDefault.UpdateState
      If My.Settings.SettCopyPropertiesEnabled = True Then
         cmd_MapPropertyPainterDefault.VisibleInRibbon = True

         ' No document or no primary selection disables the button before any topic member is
         ' read.
         If OMapMm.ActiveDocument Is Nothing OrElse OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing Then
            pEnabled = False
         Else

            If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso (OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties _
             OrElse OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeTable) Then
               pEnabled = True
            Else
               ' A selection that is not a copy source still enables the button while something is
               ' loaded, since it can then receive a paste.
               If bool_DefaultPainterLoaded = False And bool_TablePainterLoaded = False And bool_FormulaPainterLoaded = False _
                 And bool_PropertyPainterLoaded = False And bool_ExcelPainterLoaded = False And bool_ConditionalLoaded = False Then
                  pEnabled = False
               ElseIf bool_DefaultPainterLoaded = True Or bool_TablePainterLoaded = True Or bool_FormulaPainterLoaded = True _
                 Or bool_PropertyPainterLoaded = True Or bool_ExcelPainterLoaded = True Or bool_ConditionalLoaded = True Then
                  pEnabled = True
               End If
            End If
         End If

         If bool_DefaultPainterLoaded = False And bool_TablePainterLoaded = False And bool_FormulaPainterLoaded = False _
           And bool_PropertyPainterLoaded = False And bool_ExcelPainterLoaded = False And bool_ConditionalLoaded = False Then
            pChecked = False
            cmd_MapPropertyPainterDefault.Caption = "Property Clipboard"

            ' Image paths are built from str_MapAppPath and expect these files in its Images
            ' subfolder.
            cmd_MapPropertyPainterDefault.LargeImagePath = Connect.str_MapAppPath + "\Images\Property_Clipboard_32_New.png"
            cmd_MapPropertyPainterDefault.ImagePath = Connect.str_MapAppPath + "\Images\Paste_Properties_16.png"
         Else
            If bool_DefaultPainterLoaded = True Or bool_TablePainterLoaded = True Or bool_FormulaPainterLoaded = True _
             Or bool_PropertyPainterLoaded = True Or bool_ExcelPainterLoaded = True Or bool_ConditionalLoaded = True Then
               pChecked = True
               cmd_MapPropertyPainterDefault.Caption = "Paste Properties"

               cmd_MapPropertyPainterDefault.LargeImagePath = Connect.str_MapAppPath + "\Images\Paste_Copied_Properties_32.png"
               cmd_MapPropertyPainterDefault.ImagePath = Connect.str_MapAppPath + "\Images\Paste_Copied_Properties_16.png"
            End If
         End If
      Else : cmd_MapPropertyPainterDefault.VisibleInRibbon = False
      
      End If
   End Sub

   ''' <summary>
   ''' Acts as copy or paste depending on the shared flags. With no flag set, it copies from the
   ''' primary topic: a custom-properties topic yields plain properties, Excel property records,
   ''' formulas and conditional rules, while a table topic yields its table XML. With any flag set,
   ''' it pastes each loaded kind onto every selected topic and clears it.
   ''' </summary>
   Shared Sub cMapPropertyPainterDefault_Click() Handles cmd_MapPropertyPainterDefault.Click ' Map Property Painter Default Load 

      ' This constant True is the Case value below, so each Select Case runs its block only when
      ' the flag it tests is True.
      Dim bool_ConditionLoader As Boolean = True
      Dim CurrentTopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

      If bool_DefaultPainterLoaded = False And bool_TablePainterLoaded = False And bool_FormulaPainterLoaded = False _
        And bool_PropertyPainterLoaded = False And bool_ExcelPainterLoaded = False And bool_ConditionalLoaded = False Then


         If CurrentTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            If CurrentTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then
               ' Property names containing "xls" are treated as Excel properties and the others go
               ' to the plain list. For example, a topic with "Cost" and "Cost xls link" adds
               ' "Cost" to ary_Properties and, if its attribute namespace exists, adds "Cost xls
               ' link" to both Excel lists.
               For Each Subject_Property As CustomProperty In CurrentTopic.DataContainer.CustomProperties.CustomPropertyCollection


                  'I may be calling the XLS Propeties "Excel properties", but they are still stored as custom propeties of the Node, so get these first

                  If Subject_Property.CustomPropertyName.Contains("xls") = True Then

                     ' The Excel details live in a topic attribute namespace built from a fixed
                     ' prefix plus the property's Uri. An xls-named property without that
                     ' namespace is skipped and lands in neither list.
                     If CurrentTopic.HasAttributesNamespace("http://www.brimevia.co.uk/MAP/ExcelProperty/" & Subject_Property.Uri) = True Then

                        Dim propertyPath As String = "http://www.brimevia.co.uk/MAP/ExcelProperty/" & Subject_Property.Uri
                        Dim str_ExcelPropertyName As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyName")
                        Dim str_ExcelPropertyGuid As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyGuid")
                        Dim str_ExcelPropertyRange As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyRange")
                        Dim str_ExcelPropertySheet As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertySheet")
                        Dim str_ExcelPropertyFile As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyFile")
                        ' The stored value is converted implicitly to Double, so the attribute
                        ' text must be numeric for the conversion to succeed.
                        Dim str_ExcelPropertyValue As Double = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyValue")
                        Dim str_ExcelPropertyType As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyType")
                        Dim str_ExcelCurrencyType As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelCurrencyType")

                        Dim Excel_Property As MapClass.ExcelProperty = New MapClass.ExcelProperty(propertyPath, str_ExcelPropertyName, _
                           str_ExcelPropertyGuid, str_ExcelPropertyRange, str_ExcelPropertySheet, str_ExcelPropertyFile, str_ExcelPropertyValue, _
                                                      str_ExcelPropertyType, str_ExcelCurrencyType)
                        ' The two Excel lists are appended in pairs, so index n in one matches
                        ' index n in the other.
                        ary_ExcelProperties.Add(Excel_Property)
                        ary_ExcelPropertiesMindManager.Add(Subject_Property)

                     End If
                  ElseIf Subject_Property.CustomPropertyName.Contains("xls") = False Then
                     ary_Properties.Add(Subject_Property)
                  End If

               Next
            End If

            ' Formulas are collected in the same pass, so the default paste carries them too.
            If CurrentTopic.Formulas.Count > 0 Then
               For Each topicFormula As Formula In CurrentTopic.Formulas
                  ary_Formulas.Add(topicFormula)
               Next
            End If


            If CurrentTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
               Dim xmlDoc As XmlDocument = New XmlDocument
               ' Clearing the resolver keeps the parser from fetching any external DTD or entity
               ' referenced in the topic XML.
               xmlDoc.XmlResolver = Nothing
               xmlDoc.LoadXml(CurrentTopic.Xml)

               ' Only the top-level ap:Topic element and its direct children are searched; the
               ' first ap:ConditionalRules node found is kept and its flag is set.
               For Each Node_Child As XmlNode In xmlDoc.ChildNodes
                  If Node_Child.Name = "ap:Topic" Then
                     For Each Conditional_Child As XmlNode In Node_Child.ChildNodes
                        If Conditional_Child.Name = "ap:ConditionalRules" Then
                           conditionlNode = Conditional_Child
                           bool_ConditionalLoaded = True
                           Exit For
                        End If
                     Next
                     Exit For
                  End If

               Next
            End If


            ' If nothing was collected, the default flag stays false, so the next click tries to
            ' copy again instead of pasting.
            If ary_Properties.Count > 0 Or ary_Formulas.Count > 0 Or ary_ExcelPropertiesMindManager.Count > 0 Or ary_ExcelProperties.Count > 0 Or conditionlNode IsNot Nothing Then
               bool_DefaultPainterLoaded = True
            Else : bool_DefaultPainterLoaded = False
            End If
         ElseIf CurrentTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeTable Then
            ' A table topic copies only its table XML, and leaving here keeps the default flag
            ' unset so the paste takes the table path.
            str_TableXml = CurrentTopic.DataContainer.Table.Xml
            bool_TablePainterLoaded = True
            Exit Sub

         End If

      ElseIf bool_DefaultPainterLoaded = True Or bool_TablePainterLoaded = True Or bool_FormulaPainterLoaded = True _
          Or bool_PropertyPainterLoaded = True Or bool_ExcelPainterLoaded = True Or bool_ConditionalLoaded = True Then

         Dim CurrentShapePA As Document = OMapMm.ActiveDocument
         Dim SelectedTopicsPA As Selection = CurrentShapePA.Selection

         ' With an empty selection nothing is pasted and every flag stays set, so the clipboard
         ' remains loaded.
         If SelectedTopicsPA.Count > 0 Then
            ' Kinds are pasted in a fixed order: default, formulas, properties, Excel, table,
            ' conditional. Each block resets only its own flag. The default block empties all four
            ' shared lists but leaves the table XML and the conditional node alone.
            Select Case bool_DefaultPainterLoaded
               Case bool_ConditionLoader
                  For Each Topic_Mindmanager As Topic In SelectedTopicsPA
                     PasteTopicDefault(Topic_Mindmanager)
                  Next
                  ary_Formulas.Clear()
                  ary_Properties.Clear()
                  ary_ExcelProperties.Clear()
                  ary_ExcelPropertiesMindManager.Clear()
                  bool_DefaultPainterLoaded = False
            End Select

            ' This runs after the default block, which has already emptied ary_Formulas if both
            ' flags were set.
            Select Case bool_FormulaPainterLoaded
               Case bool_ConditionLoader
                  For Each Topic_Mindmanager As Topic In SelectedTopicsPA
                     PasteTopicFormulas(Topic_Mindmanager)
                  Next
                  ary_Formulas.Clear()

                  bool_FormulaPainterLoaded = False
            End Select

            Select Case bool_PropertyPainterLoaded
               Case bool_ConditionLoader
                  For Each Topic_Mindmanager As Topic In SelectedTopicsPA
                     PasteTopicProperties(Topic_Mindmanager)
                  Next
                  ary_Properties.Clear()

                  bool_PropertyPainterLoaded = False
            End Select

            ' The Excel paste relies on the two lists still being paired index by index as they
            ' were filled.
            Select Case bool_ExcelPainterLoaded
               Case bool_ConditionLoader
                  For Each Topic_Mindmanager As Topic In SelectedTopicsPA
                     PasteExcelProperties(Topic_Mindmanager)
                  Next
                  ary_ExcelPropertiesMindManager.Clear()
                  ary_ExcelProperties.Clear()

                  bool_ExcelPainterLoaded = False
            End Select

            Select Case bool_TablePainterLoaded
               Case bool_ConditionLoader
                  For Each Topic_Mindmanager As Topic In SelectedTopicsPA
                     PasteTableProperties(Topic_Mindmanager)
                  Next

                  bool_TablePainterLoaded = False
            End Select

            ' A default copy that found conditional rules also sets this flag, so such a paste
            ' applies the rules after the default paste.
            Select Case bool_ConditionalLoaded
               Case bool_ConditionLoader
                  For Each Topic_Mindmanager As Topic In SelectedTopicsPA
                     PasteConditionalFormatting(Topic_Mindmanager)
                  Next

                  bool_ConditionalLoaded = False
            End Select

         End If
      End If
   End Sub

   ''' <summary>
   ''' The custom-properties copy command is enabled only when the primary selection is a topic
   ''' holding custom properties.
   ''' </summary>
   Shared Sub cMapPropertyPainterCustom_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapPropertyPainterCustom.UpdateState

      If OMapMm.ActiveDocument Is Nothing OrElse OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing Then
         pEnabled = False
      Else

         If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
            pEnabled = True
         Else : pEnabled = False
         End If

      End If
   End Sub

   ''' <summary>
   ''' Copies only the non-xls custom properties, appending them to whatever the shared list already
   ''' holds. The property flag is set only if the list ends up non-empty.
   ''' </summary>
   Shared Sub cMapPropertyPainterCustom_Click() Handles cmd_MapPropertyPainterCustom.Click ' Map Property Painter Custom Property Load

      Dim CurrentTopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic

      If CurrentTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then
         For Each Subject_Property As CustomProperty In CurrentTopic.DataContainer.CustomProperties.CustomPropertyCollection
            If Subject_Property.CustomPropertyName.Contains("xls") = False Then
               If Subject_Property.CustomPropertyName.Contains("xls") = False Then
                  ary_Properties.Add(Subject_Property)
               End If
            End If
         Next
      End If

      If ary_Properties.Count > 0 Then
         bool_PropertyPainterLoaded = True
      Else
         bool_PropertyPainterLoaded = False
      End If
   End Sub

#End Region 'Map Property Painter

#Region "Formula Painter"

   ''' <summary>
   ''' Enabled only for a custom-properties topic that has at least one formula.
   ''' </summary>
   Shared Sub cMapPropertyPainterFormula_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapPropertyPainterFormula.UpdateState
      If OMapMm.ActiveDocument Is Nothing OrElse OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing Then
         pEnabled = False
      Else

         If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then

            If OMapMm.ActiveDocument.Selection.PrimaryTopic.Formulas.Count > 0 Then

               pEnabled = True

            Else : pEnabled = False
            End If
         Else : pEnabled = False
         End If
      End If
   End Sub

   ''' <summary>
   ''' Appends the primary topic's formulas to the shared list and sets the formula flag even when
   ''' none were added.
   ''' </summary>
   Shared Sub cMapPropertyPainterFormula_Click() Handles cmd_MapPropertyPainterFormula.Click
      Dim CurrentTopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic
      Dim topicFormula As Formula

      If CurrentTopic.Formulas.Count > 0 Then
         For Each topicFormula In CurrentTopic.Formulas
            ary_Formulas.Add(topicFormula)
         Next
      End If

      bool_FormulaPainterLoaded = True
   End Sub

#End Region 'Formula Painter

#Region "Excel Properties"

   ''' <summary>
   ''' A LINQ query enables the command when the topic has any property whose name contains "xls".
   ''' When it has none, pEnabled is left as passed in.
   ''' </summary>
   Shared Sub cMapPropertyPainterExcel_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapPropertyPainterExcel.UpdateState
      If OMapMm.ActiveDocument Is Nothing OrElse OMapMm.ActiveDocument.Selection.PrimaryObject Is Nothing Then
         pEnabled = False
      Else

         If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then

            Dim OMasterProperties =
               (From oProperty As CustomProperty In OMapMm.ActiveDocument.Selection.PrimaryTopic.DataContainer.CustomProperties.CustomPropertyCollection _
                  Where oProperty.CustomPropertyName.Contains("xls"))

            If (OMasterProperties.Any = True) Then
               pEnabled = True
            End If
         Else : pEnabled = False
         End If
      End If
      
   End Sub

   ''' <summary>
   ''' Copies just the Excel-linked properties, building the same ExcelProperty records from the
   ''' same attribute namespace as the default copy.
   ''' </summary>
   Shared Sub cMapPropertyPainterExcel_Click() Handles cmd_MapPropertyPainterExcel.Click
      Dim CurrentTopic As Topic = OMapMm.ActiveDocument.Selection.PrimaryTopic


      '--------------------------------------------------------------------- Much simpler way of doing things with XLS properties 
      If CurrentTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then
         For Each Subject_PropertyExcel As CustomProperty In CurrentTopic.DataContainer.CustomProperties.CustomPropertyCollection
            'Lets only focus on CustomProperties that are Excel Properties

            If Subject_PropertyExcel.CustomPropertyName.Contains("xls") = True Then
               If CurrentTopic.HasAttributesNamespace("http://www.brimevia.co.uk/MAP/ExcelProperty/" & Subject_PropertyExcel.Uri) = True Then

                  Dim propertyPath As String = "http://www.brimevia.co.uk/MAP/ExcelProperty/" & Subject_PropertyExcel.Uri

                  'MapClass property setup with every thing stored in MindManager
                  Dim str_ExcelPropertyName As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyName")
                  Dim str_ExcelPropertyGuid As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyGuid")
                  Dim str_ExcelPropertyRange As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyRange")
                  Dim str_ExcelPropertySheet As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertySheet")
                  Dim str_ExcelPropertyFile As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyFile")
                  Dim str_ExcelPropertyValue As Double = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyValue")
                  Dim str_ExcelPropertyType As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelPropertyType")
                  Dim str_ExcelCurrencyType As String = CurrentTopic.Attributes(propertyPath).GetAttributeValue("ExcelCurrencyType")

                  Dim Excel_Property As MapClass.ExcelProperty = New MapClass.ExcelProperty(propertyPath, str_ExcelPropertyName, _
                     str_ExcelPropertyGuid, str_ExcelPropertyRange, str_ExcelPropertySheet, str_ExcelPropertyFile, str_ExcelPropertyValue, _
                     str_ExcelPropertyType, str_ExcelCurrencyType)
                  ' Adding is wrapped so that a failure is shown to the user and the loop goes on
                  ' with the next property.
                  Try

                     ary_ExcelProperties.Add(Excel_Property)
                     ary_ExcelPropertiesMindManager.Add(Subject_PropertyExcel)
                  Catch myExc As Exception
                     MsgBox(myExc.Message)

                  End Try

               End If
            End If
         Next

         ' The flag is set only when the two lists have equal counts, which holds when every
         ' paired add completed. With no custom properties at all, the flag is left untouched.
         If ary_ExcelPropertiesMindManager.Count = ary_ExcelProperties.Count Then
            bool_ExcelPainterLoaded = True
         Else
            bool_ExcelPainterLoaded = False
         End If

      End If

   End Sub

#End Region 'Excel Properties

End Class 'Connect
