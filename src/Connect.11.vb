' Adds tagged custom-property fields to the selected topics of the active MindManager document,
' with one command per tag such as #MUN, #MCT or #MFS. Most commands pair an UpdateState handler
' with a Click handler. The UpdateState handler enables the button only when every selected object
' is a topic. The Click handler walks the selected topics and checks each data container: an
' existing custom-properties table gets the field unless a property name already contains the tag,
' an empty container is first made into a custom-properties table, and any other table type shows
' an error box. The document-area commands fill the new field from a document property, while #MCN
' and #MCE pass the topic to m_Main after adding the field.
Imports Mindjet.MindManager.Interop

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2


#Region "MindManager Custom Commands"


    '#######################################################################################################################
    '# dataContainer Area
    '#######################################################################################################################

    '##########################
    '# MindManager user name
    '##########################
#Region "MindManager User Name = #MUN"
    ''' <summary>
    ''' Adds an empty text field labelled with #MUN to each selected topic, and no value is written
    ''' here. Each topic is handled on its own: with three topics selected where one already has
    ''' #MUN, the other two get the field and the first is left unchanged.
    ''' </summary>
    Public Shared Sub cmd_MindManagerUserName_Click() Handles cmd_MindManagerUserName.Click
        Dim oTopicItem As Mindjet.MindManager.Interop.Topic
        Dim bCustPropItemExists As Boolean

        ' OfType(Of Topic) keeps only the selected objects that are Topic instances, so non-topic
        ' items in a mixed selection are skipped rather than cast.
        For Each oTopicItem In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If oTopicItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' If No data table for selection, add table.
                If oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    ' The flag is declared once outside the loop, so it must be reset for every
                    ' topic; without the reset, a topic after one that already had #MUN would
                    ' inherit True and wrongly be skipped.
                    bCustPropItemExists = False
                    ' Every property is visited even after a match, because the flag only records
                    ' whether at least one name contains the tag.
                    For Each oCustomProp As Mindjet.MindManager.Interop.CustomProperty In oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection
                        ' Contains is a case-sensitive substring test, so any property name with
                        ' #MUN anywhere in it counts as present, including one the user typed,
                        ' while #mun does not.
                        If oCustomProp.CustomPropertyName.Contains("#MUN") Then
                            bCustPropItemExists = True
                        End If
                    Next

                    If bCustPropItemExists = False Then
                        ' The first argument is a new GUID string on every call, and only the
                        ' label carries the tag. A repeat click adds nothing only when the scan
                        ' above finds that tag in CustomPropertyName.
                        oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "MindManager User Name (#MUN)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                    End If
                ElseIf oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then

                    ' This branch means the topic has no data container yet, so
                    ' InsertCustomProperties must run before CustomProperties is touched. No scan
                    ' is needed, since a newly created table cannot hold a tagged field.
                    oTopicItem.DataContainer.InsertCustomProperties()
                    oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "MindManager User Name (#MUN)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)

                Else
                    ' The message is shown inside the loop once per offending topic, so several
                    ' topics with spreadsheet or database tables give several boxes, and the other
                    ' selected topics are still processed.
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                End If
            End If
        Next
    End Sub
#End Region

    '##########################
    '# MindManager user email
    '##########################
#Region "MindManager User Email = #MUE"
    ''' <summary>
    ''' Enables the command only when the selection is non-empty and made up entirely of topics. For
    ''' example, with two topics and one non-topic selected, Any finds the non-topic, bDisable
    ''' becomes False and pEnabled is set to False.
    ''' </summary>
    Public Shared Sub cmd_MindManagerUseremail_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MindManagerUserEmail.UpdateState
        ' Despite its name, bDisable stays True when no non-topic is found, which is the case that
        ' enables the button.
        Dim bDisable As Boolean = True

        ' When OMapMm(False).Count is zero or nothing is selected, pEnabled is not assigned, so
        ' the value the caller passed ByRef stands. pChecked is never assigned in this handler.
        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection).Any(Function(oItem) oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                    bDisable = False
                End If
                ' The two branches are exact complements, so pEnabled ends up as the inverse of
                ' whether any non-topic is selected.
                If bDisable = True Then
                    pEnabled = True
                ElseIf bDisable = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same steps as the #MUN command, using the #MUE tag and label, and the field is added empty.
    ''' </summary>
    Public Shared Sub cmd_MindManagerUseremail_Click() Handles cmd_MindManagerUserEmail.Click
        Dim oTopicItem As Mindjet.MindManager.Interop.Topic
        Dim bCustPropItemExists As Boolean

        For Each oTopicItem In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            If oTopicItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' If No data table for selection, add table.
                If oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    ' This is reset per topic for the same reason as in the #MUN command: the flag
                    ' outlives each loop pass.
                    bCustPropItemExists = False
                    For Each oCustomProp As Mindjet.MindManager.Interop.CustomProperty In oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection
                        If oCustomProp.CustomPropertyName.Contains("#MUE") Then
                            bCustPropItemExists = True
                        End If
                    Next

                    If bCustPropItemExists = False Then
                        oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "MindManager User Email (#MUE)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                    End If
                ElseIf oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then

                    ' The table must exist before the field can be added, so
                    ' InsertCustomProperties comes first on a topic with no container.
                    oTopicItem.DataContainer.InsertCustomProperties()
                    oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "MindManager User Email (#MUE)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)

                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                End If
            End If
        Next
    End Sub
#End Region

    '##########################
    '# Created by = #MCN
    '##########################
#Region "Created by = #MCN"
    ''' <summary>
    ''' Same enabling rule as the #MUE command: pEnabled is True only for a non-empty selection made
    ''' entirely of topics, and it is left untouched when no document is counted or the selection is
    ''' empty.
    ''' </summary>
    Public Shared Sub cmd_MapCreatedBy_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCreatedBy.UpdateState
        Dim bDisable As Boolean = True

        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection).Any(Function(oItem) oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                    bDisable = False
                End If
                If bDisable = True Then
                    pEnabled = True
                ElseIf bDisable = False Then
                    pEnabled = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Like the #MUN command, but after adding the #MCN field it also calls
    ''' m_Main.AddMindManagerCreatedBy for that topic. A topic that already carries a #MCN field
    ''' gets neither the field nor the call.
    ''' </summary>
    Public Shared Sub cmd_MapCreatedBy_Click() Handles cmd_MapCreatedBy.Click

        'Declare and/or initialize variables
        Dim oTopicItem As Mindjet.MindManager.Interop.Topic
        ' This flag is shared across loop passes and is reset at the start of each topic's scan
        ' before it is trusted.
        Dim bCustPropItemExists As Boolean

        'Iterate through all selected items
        For Each oTopicItem In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            'Evaluate if an item is a Topic
            If oTopicItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                'Check DataTable Status
                If oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    'Iterate through existing Table Fields to check if item is present
                    bCustPropItemExists = False
                    For Each oCustomProp As Mindjet.MindManager.Interop.CustomProperty In oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection
                        If oCustomProp.CustomPropertyName.Contains("#MCN") Then
                            bCustPropItemExists = True
                        End If
                    Next

                    If bCustPropItemExists = False Then
                        'Add Custom Property now its not present
                        oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Creator (#MCN)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                        ' This runs only after AddCustomProperty returns, so m_Main receives a
                        ' topic whose table already holds the new #MCN field.
                        m_Main.AddMindManagerCreatedBy(oTopicItem)
                    End If

                ElseIf oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                    'If no data Container currently exists 
                    oTopicItem.DataContainer.InsertCustomProperties()
                    ' This label differs from the one used in the other branch, but both contain
                    ' "#MCN". The scan therefore finds either one, and a second click adds
                    ' nothing.
                    oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Creator By (#MCN)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                    ' The order matches the other branch: the table is created and the field is
                    ' added before m_Main receives the topic.
                    m_Main.AddMindManagerCreatedBy(oTopicItem)

                Else
                    'Else the Data container is already in use by something else.
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                End If
            End If
        Next
    End Sub
#End Region


    '##########################
    '# Created by email = #MCE
    '##########################
#Region "Created by email= #MCE"
    ''' <summary>
    ''' Same topics-only enabling rule as the other UpdateState handlers, and pChecked is never set.
    ''' </summary>
    Public Shared Sub cmd_MapCreatedEmail_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCreatedEmail.UpdateState
        Dim bDisable As Boolean = True

        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection).Any(Function(oItem) oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                    bDisable = False
                End If
                If bDisable = True Then
                    pEnabled = True
                ElseIf bDisable = False Then
                    pEnabled = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same steps as the #MCN command, using the #MCE tag and m_Main.AddMindManagerCreatedByEmail.
    ''' The call happens only on a topic that just received the field.
    ''' </summary>
    Public Shared Sub cmd_MapCreatedEmail_Click() Handles cmd_MapCreatedEmail.Click

        'Declare and/or initialize variables
        Dim oTopicItem As Mindjet.MindManager.Interop.Topic
        ' This is reset inside the custom-properties branch for each topic, so one topic's match
        ' cannot suppress the field on the next.
        Dim bCustPropItemExists As Boolean

        'Iterate through all selected items
        For Each oTopicItem In OMapMm.ActiveDocument.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
            'Evaluate if an item is a Topic
            If oTopicItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                'Check DataTable Status
                If oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    'Iterate through existing Table Fields to check if item is present
                    bCustPropItemExists = False
                    For Each oCustomProp As Mindjet.MindManager.Interop.CustomProperty In oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection
                        If oCustomProp.CustomPropertyName.Contains("#MCE") Then
                            bCustPropItemExists = True
                        End If
                    Next

                    If bCustPropItemExists = False Then
                        'Add Custom Property now its not present
                        oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Creator Email (#MCE)", Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                        ' There is no error handling around these calls, so an exception from
                        ' AddCustomProperty or from this call leaves the loop, and the selected
                        ' topics after it are not processed.
                        m_Main.AddMindManagerCreatedByEmail(oTopicItem)
                    End If

                ElseIf oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then
                    'If no data Container currently exists 
                    oTopicItem.DataContainer.InsertCustomProperties()
                    ' This branch uses the same label as the other branch, so both paths create
                    ' identical #MCE fields before m_Main is called.
                    oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Creator Email (#MCE)", Mindjet.MindManager.Interop.MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                    m_Main.AddMindManagerCreatedByEmail(oTopicItem)
                Else
                    'Else the Data container is already in use by something else.
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                End If
            End If
        Next
    End Sub
#End Region


    '#######################################################################################################################
    '# Document Area
    '#######################################################################################################################

    '##########################
    '# Map Created Time/Date = #MCT
    '##########################
#Region "Map Created Time/Date= #MCT"

    ''' <summary>
    ''' Enables the command only when every selected object is a topic, using the same Any test as
    ''' the other commands.
    ''' </summary>
    Public Shared Sub cmd_MapCreatedTime_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCreatedTime.UpdateState
        Dim bDisable As Boolean = True

        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection).Any(Function(oItem) oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                    bDisable = False
                End If
                If bDisable = True Then
                    pEnabled = True
                ElseIf bDisable = False Then
                    pEnabled = False
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Adds a date-and-time field tagged #MCT and fills it with the active document's creation
    ''' time. The value is a snapshot taken at click time. A topic that already has #MCT keeps its
    ''' old value, because an existing field is neither read nor updated.
    ''' </summary>
    Public Shared Sub cmd_MapCreatedTime_Click() Handles cmd_MapCreatedTime.Click

        Dim oTopicItem As Topic
        Dim oCustPropertyItem As CustomProperty
        Dim bCustPropItemExists As Boolean

        For Each oTopicItem In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopicItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' If No data table for selection, add table.
                If oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    bCustPropItemExists = False
                    For Each oCustomProp As CustomProperty In oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection
                        ' oCustPropertyItem only aliases the loop variable here. After the loop it
                        ' holds the last property scanned, and it is replaced by the new property
                        ' before any value is written.
                        oCustPropertyItem = oCustomProp
                        If oCustPropertyItem.CustomPropertyName.Contains("#MCT") Then
                            bCustPropItemExists = True
                        End If
                    Next

                    If bCustPropItemExists = False Then
                        ' AddCustomProperty returns the new property, which is kept so its Value
                        ' can be set next. The field is created with the date-and-time format
                        ' before that value arrives.
                        oCustPropertyItem = oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Created date && Time (#MCT)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime)
                        ' ActiveDocument is read for each topic, so every topic handled in one
                        ' click gets the same document's creation time.
                        oCustPropertyItem.Value = OMapMm.ActiveDocument.Properties.CreatedTime
                    End If
                ElseIf oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then

                    ' The container is created before the property is added, in the same order as
                    ' the other commands use for topics with no table.
                    oTopicItem.DataContainer.InsertCustomProperties()
                    oCustPropertyItem = oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Created date && Time (#MCT)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime)
                    oCustPropertyItem.Value = OMapMm.ActiveDocument.Properties.CreatedTime

                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                End If
            End If
        Next

    End Sub
#End Region

    '##########################
    '# Map Modified Time/Date = #MMT
    '##########################
#Region "Map Modified Time/Date  = #MMT"
    ''' <summary>
    ''' Same enabling rule as the other commands: a non-empty selection of topics only enables the
    ''' button, and an empty selection leaves pEnabled as passed in.
    ''' </summary>
    Public Shared Sub cmd_MapModifedTime_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapModifedTime.UpdateState
        Dim bDisable As Boolean = True

        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection).Any(Function(oItem) oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                    bDisable = False
                End If
                If bDisable = True Then
                    pEnabled = True
                ElseIf bDisable = False Then
                    pEnabled = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same steps as the #MCT command, but the field is filled with the document's ModifiedTime.
    ''' The stored time is fixed at click time, so later edits to the map do not change it unless
    ''' the field is removed and the command is run again.
    ''' </summary>
    Public Shared Sub cmd_MapModifedTime_Click() Handles cmd_MapModifedTime.Click

        Dim oTopicItem As Topic
        Dim oCustPropertyItem As CustomProperty
        Dim bCustPropItemExists As Boolean

        For Each oTopicItem In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopicItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' If No data table for selection, add table.
                If oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    bCustPropItemExists = False
                    For Each oCustomProp As CustomProperty In oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection
                        oCustPropertyItem = oCustomProp
                        If oCustPropertyItem.CustomPropertyName.Contains("#MMT") Then
                            bCustPropItemExists = True
                        End If
                    Next

                    If bCustPropItemExists = False Then
                        oCustPropertyItem = oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Last Modified Date && Time (#MMT)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime)
                        ' ModifiedTime is read at the moment of the click, so a field added now
                        ' and a field added after a later save can differ on different topics.
                        oCustPropertyItem.Value = OMapMm.ActiveDocument.Properties.ModifiedTime

                    End If
                ElseIf oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then

                    oTopicItem.DataContainer.InsertCustomProperties()
                    oCustPropertyItem = oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Last Modified Date && Time (#MMT)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeDateAndTime)
                    oCustPropertyItem.Value = OMapMm.ActiveDocument.Properties.ModifiedTime
                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                End If
            End If
        Next

    End Sub
#End Region

    '##########################
    '# Map File Size = #MFS
    '##########################
#Region "Map File Size = #MFS"
    ''' <summary>
    ''' Same topics-only enabling rule, with pChecked never assigned.
    ''' </summary>
    Public Shared Sub cmd_MapFileSize_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapFileSize.UpdateState
        Dim bDisable As Boolean = True

        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection).Any(Function(oItem) oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                    bDisable = False
                End If
                If bDisable = True Then
                    pEnabled = True
                ElseIf bDisable = False Then
                    pEnabled = False
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds an integer field tagged #MFS that holds ActiveDocument.Properties.Size at click time.
    ''' The integer format is set when the property is created, before the value is stored.
    ''' </summary>
    Public Shared Sub cmd_MapFileSize_Click() Handles cmd_MapFileSize.Click

        Dim oTopicItem As Topic
        Dim oCustPropertyItem As CustomProperty
        Dim bCustPropItemExists As Boolean

        For Each oTopicItem In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopicItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' If No data table for selection, add table.
                If oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    bCustPropItemExists = False
                    For Each oCustomProp As CustomProperty In oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection
                        oCustPropertyItem = oCustomProp
                        If oCustPropertyItem.CustomPropertyName.Contains("#MFS") Then
                            bCustPropItemExists = True
                        End If
                    Next

                    If bCustPropItemExists = False Then
                        oCustPropertyItem = oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Map File Size (#MFS)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger)
                        ' Size is read once per new field and is not refreshed later. A topic that
                        ' already had #MFS keeps the size recorded when its field was first added.
                        oCustPropertyItem.Value = OMapMm.ActiveDocument.Properties.Size
                    End If
                ElseIf oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then

                    ' A topic without a container gets a custom-properties table first, so the
                    ' size field can be added in the same pass.
                    oTopicItem.DataContainer.InsertCustomProperties()
                    oCustPropertyItem = oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Map File Size (#MFS)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeInteger)
                    oCustPropertyItem.Value = OMapMm.ActiveDocument.Properties.Size
                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                End If
            End If
        Next
    End Sub
#End Region

    '##########################
    '# Map Author Name = #MAN
    '##########################
#Region "Map Author Name = #MAN"
    ''' <summary>
    ''' Same enabling rule as the other UpdateState handlers: any non-topic in the selection sets
    ''' pEnabled to False.
    ''' </summary>
    Public Shared Sub cmd_MapAuthorName_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapAuthorName.UpdateState
        Dim bDisable As Boolean = True

        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection).Any(Function(oItem) oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                    bDisable = False
                End If
                If bDisable = True Then
                    pEnabled = True
                ElseIf bDisable = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds a text field tagged #MAN set to the document's AuthorName. An existing #MAN field keeps
    ''' whatever text it already holds, because only a newly added field receives a value.
    ''' </summary>
    Public Shared Sub cmd_MapAuthorName_Click() Handles cmd_MapAuthorName.Click

        Dim oTopicItem As Topic
        Dim oCustPropertyItem As CustomProperty
        Dim bCustPropItemExists As Boolean

        For Each oTopicItem In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If oTopicItem.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' If No data table for selection, add table.
                If oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    bCustPropItemExists = False
                    For Each oCustomProp As CustomProperty In oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection
                        oCustPropertyItem = oCustomProp
                        If oCustPropertyItem.CustomPropertyName.Contains("#MAN") Then
                            bCustPropItemExists = True
                        End If
                    Next

                    If bCustPropItemExists = False Then
                        oCustPropertyItem = oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Map Author (#MAN)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                        ' AuthorName is copied as it stands at click time, so changing the map's
                        ' author afterwards leaves this field unchanged.
                        oCustPropertyItem.Value = OMapMm.ActiveDocument.Properties.AuthorName
                    End If
                ElseIf oTopicItem.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then

                    oTopicItem.DataContainer.InsertCustomProperties()
                    oCustPropertyItem = oTopicItem.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(Guid.NewGuid.ToString, "Map Author (#MAN)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                    oCustPropertyItem.Value = OMapMm.ActiveDocument.Properties.AuthorName

                Else
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")
                End If
            End If
        Next
    End Sub

#End Region

    '##########################
    '#  Map Company Name = #MCo
    '##########################
#Region "  Map Company Name = #MCo"

    ''' <summary>
    ''' Same enabling rule as the other commands: pEnabled becomes True only for a non-empty
    ''' selection made up entirely of topics, and nothing is assigned when no document is counted or
    ''' the selection is empty.
    ''' </summary>
    Public Shared Sub cmd_MapCompanyName_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapCompanyName.UpdateState
        Dim bDisable As Boolean = True

        If OMapMm(False).Count > 0 Then
            If OMapMm.ActiveDocument.Selection.Count > 0 Then
                If (From oItem As DocumentObject In OMapMm.ActiveDocument.Selection).Any(Function(oItem) oItem.Type <> Mindjet.MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic) Then
                    bDisable = False
                End If
                If bDisable = True Then
                    pEnabled = True
                ElseIf bDisable = False Then
                    pEnabled = False
                End If
            End If
        End If
    End Sub
#End Region
#End Region
End Class
