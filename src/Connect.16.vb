Imports Mindjet.MindManager.Interop
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Imports MfM = MAPforMindManager


Partial Public Class Connect

#Region "Sweep Menu"

  Public Shared Sub p_Callback_Icons(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        ' Non-topic objects in the selection are skipped silently.
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
          SweepIcons(CType(mmDocumentObject, Topic))
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  ''' <summary>
  ''' The command is always enabled; pChecked is never set, so it keeps the caller's value.
  ''' </summary>
  Public Shared Sub cMapSweepIcons_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepIcons.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepImages_Click() Handles cmd_MapSweepImages.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepImages")
    ' execute until time to detroy the transaction wrapper
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Images), False, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Images(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
          SweepImages(CType(mmDocumentObject, Topic))
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Public Shared Sub cMapSweepImages_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepImages.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepNotes_Click() Handles cmd_MapSweepNotes.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepNotes")
    ' execute until time to detroy the transaction wrapper
    ' (True = sweep approved)
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Notes), True, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Notes(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
          SweepNotes(CType(mmDocumentObject, Topic))
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Public Shared Sub cMapSweepNotes_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepNotes.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepProperties_Click() Handles cmd_MapSweepProperties.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepProperties")
    ' execute until time to detroy the transaction wrapper
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Properties), False, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Properties(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
          SweepProperties(CType(mmDocumentObject, Topic))
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Public Shared Sub cMapSweepProperties_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepProperties.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepRelationships_Click() Handles cmd_MapSweepRelationships.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepRelationships")
    ' execute until time to detroy the transaction wrapper
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Relationships), False, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Relationships(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
          SweepRelationships(CType(mmDocumentObject, Topic))
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Public Shared Sub cMapSweepRelationships_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepRelationships.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepResources_Click() Handles cmd_MapSweepResources.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepResources")
    ' execute until time to detroy the transaction wrapper
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Resources), False, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Resources(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
          SweepResources(CType(mmDocumentObject, Topic))
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Public Shared Sub cMapSweepResources_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepResources.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepReviews_Click() Handles cmd_MapSweepReviews.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepReviews")
    ' execute until time to detroy the transaction wrapper
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Reviews), False, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Reviews(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
          SweepReviews(CType(mmDocumentObject, Topic))
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Public Shared Sub cMapSweepReviews_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepReviews.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepTasks_Click() Handles cmd_MapSweepTasks.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepTasks")
    ' execute until time to detroy the transaction wrapper
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Tasks), False, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Tasks(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
          SweepTasks(CType(mmDocumentObject, Topic))
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Public Shared Sub cMapSweepTasks_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepTasks.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepBoundary_Click() Handles cmd_MapSweepBoundary.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepBoundary")
    ' execute until time to detroy the transaction wrapper
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Boundary), False, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Boundary(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    Try
      ' cycle thru the selected topics and sweep the current stuff
      For Each mmDocumentObject As DocumentObject In oDocument.Selection
        ' Boundaren können derzeit nur zusammen mit Topics selected werden
        If mmDocumentObject.Type = MmDocumentObjectType.mmDocumentObjectTypeBoundary Then
          ' Only boundary objects are deleted here; selected topics are left as they are.
          mmDocumentObject.Delete()
        End If
      Next
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try

  End Sub

  Public Shared Sub cMapSweepBoundary_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepBoundary.UpdateState

    pEnabled = True

  End Sub

  Public Shared Sub cMapSweepBullets_Click() Handles cmd_MapSweepBullets.Click

    ' create an instance of the wrapper object
    Dim oTW As clsTransactionWrapper = New clsTransactionWrapper("SweepBullets")
    ' execute until time to detroy the transaction wrapper
    oTW.Execute(Capabilities.OutMap.M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Bullets), False, "", "")
    ' execute this to destroy the transaction wrapper
    oTW.Destroy()

  End Sub

  Public Shared Sub p_Callback_Bullets(ByVal oDocument As Mindjet.MindManager.Interop.Document)

    ' An empty selection skips the loop and the message box entirely.
    If oDocument.Selection.IsEmpty = False Then

      Try
        ' cycle thru the selected topics and sweep the current stuff
        For Each mmTopic As Topic In oDocument.Selection.OfType(Of Topic)()

          'Bullets oder doppelte Bullets entfernen:
          mmTopic.Text = System.Text.RegularExpressions.Regex.Replace(mmTopic.Text, "[\u2022\u00B7]", "")
          mmTopic.Text = Trim(mmTopic.Text)

        Next
      Catch ex As Exception
        MsgBox(ex.Message)
      End Try

    End If

  End Sub

  Public Shared Sub cMapSweepBullets_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepBullets.UpdateState

    pEnabled = True

  End Sub


  ''' <summary>
  ''' Runs each sweep whose setting is True, in a fixed order. The callout check comes before the
  ''' other steps because it can delete the topic.
  ''' </summary>
  Public Shared Sub SweepMap(ByVal oTopic As Topic)
    Dim bPropertySet As Boolean = True
    Try
      'Attachments
      If My.Settings.MsAttachments = bPropertySet Then
        If oTopic.Attachments.Count > 0 Then
          ' Always removing index 1 works because the collection closes up after each removal and
          ' Count is read again on every pass, so the loop ends only when it is empty.
          While oTopic.Attachments.Count > 0
            oTopic.Attachments.Remove(1)
          End While
        End If
      End If


      'Callouts
      If My.Settings.MsCallOuts = bPropertySet Then
        If oTopic.IsCalloutTopic Then
          oTopic.Delete()
          ' The topic no longer exists after Delete, so the later settings are skipped for it; a
          ' callout is only deleted, never partly swept.
          Exit Sub
        End If
      End If


      'Hyperlinks
      If My.Settings.MsHyperlinks = bPropertySet Then
        While oTopic.Hyperlinks.Count > 0
          oTopic.Hyperlinks.Remove(1)
        End While
      End If

      'Icons
      If My.Settings.MsIcons = bPropertySet Then
        If oTopic.UserIcons.Count > 0 Then
          oTopic.UserIcons.RemoveAll()
        End If
      End If

      'Images
      If My.Settings.MsImages = bPropertySet Then
        If oTopic.HasImage Then
          oTopic.Image.Delete()
        End If
      End If

      'Notes
      If My.Settings.MsNotes = bPropertySet Then
        ' The note is only touched when its text is not empty.
        If oTopic.Notes.ToString.Length > 0 Then
          oTopic.Notes.Delete()
          ' Commit is needed after Delete for the note removal to take effect on the topic.
          oTopic.Notes.Commit()
        End If
      End If

      'Properties
      If My.Settings.MsProperties = bPropertySet Then
        SweepProperties(oTopic)
      End If

      'Relationship
      If My.Settings.MsRelationships = bPropertySet Then
        While oTopic.Relationships.Count > 0
          oTopic.AllRelationships(1).Delete()
        End While
      End If

      'Resources
      If My.Settings.MsResources = bPropertySet Then
        If oTopic.Task.Resources.ToString.Length > 0 Then
          oTopic.Task.Resources = ""
        End If
      End If

      'Reviews
      If My.Settings.MsReviews = bPropertySet Then
        While oTopic.ReviewComments.Count > 0
          oTopic.ReviewComments(1).Delete()
        End While
      End If

      'Tasks
      If My.Settings.MsTasks = bPropertySet Then
        'Nothing setzen kann nur bei einem markierten Topic funktionieren!
        If oTopic.Task.IsValid Then

          With oTopic.Task
            .Priority = MmTaskPriority.mmTaskPriorityNone
            .Complete = -1
            .Milestone = False
            .StartDate = Nothing
            .DueDate = Nothing
            .DurationUnit = MmDurationUnit.mmDurationUnitMinutes
          End With
        End If
      End If

      'Selected Boundaries
      If My.Settings.MsBoundary = bPropertySet Then
        ' And evaluates both operands, so Type is read even when the topic has no boundary.
        If oTopic.HasBoundary And oTopic.Type <> MmDocumentObjectType.mmDocumentObjectTypeBoundary Then
          oTopic.Boundary.Delete()
        End If
      End If

      'Bullets
      If My.Settings.MsBullets = bPropertySet Then
        ' Has its own catch, so a text failure still lets the Formulas step run for this topic.
        Try
          ' Every U+2022 and U+00B7 is removed, not just leading ones. Trim then drops the spaces
          ' left at the ends: "• • Item" becomes "  Item" and then "Item".
          oTopic.Text = System.Text.RegularExpressions.Regex.Replace(oTopic.Text, "[\u2022\u00B7]", "")
          oTopic.Text = Trim(oTopic.Text)
        Catch ex As Exception
          MsgBox(ex.Message)
        End Try
      End If

      'Formulas
      If My.Settings.MsFormulas = bPropertySet Then
        ' Unlike SweepFormulas, this does not check the data container type first.
        If oTopic.Formulas.Count > 0 Then
          oTopic.Formulas.RemoveAll()
        End If
      End If

    Catch ex As Exception
      ' Any other failure skips the remaining steps for this topic only; the caller goes on with
      ' the next topic.
      MsgBox(ex.Message)
    End Try
  End Sub


  Public Shared Sub p_Callback_SweepMap(ByVal oDocument As Document)

    Try

      ' With more than one object selected only the selection is swept; with one or none the whole
      ' map is swept. This reads OMapMm.ActiveDocument, not the oDocument parameter.
      If OMapMm.ActiveDocument.Selection.Count > 1 Then
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' cycle thru the selected topics and sweep the current stuff
        For Each oTopic As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
          SweepMap(oTopic)
        Next

        ' Reached only when the loop finishes; the catch below does not change the cursor.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
      Else
        ' brute force method used to ensure a full sweep

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' -------------------------------------------------
        '  Relationships
        ' -------------------------------------------------
        Dim oTopicRelations As New ArrayList
        ' Topics with relationships are collected into a list first, so their relationships are
        ' deleted by code that is not inside the Range enumeration.
        For Each oTopic As Topic In OMapMm.ActiveDocument.Range(MmRange.mmRangeAllTopics)
          If oTopic.AllRelationships.Count > 0 Then
            oTopicRelations.Add(oTopic)
          End If
        Next
        If oTopicRelations.Count > 0 Then
          For Each oTopic As Topic In oTopicRelations
            SweepMap(oTopic)
          Next
        End If
        oTopicRelations.Clear()

        ' This second pass covers every topic, including those already swept in the relationship
        ' pass.
        For Each oTopic As Topic In OMapMm.ActiveDocument.Range(MmRange.mmRangeAllTopics)
          SweepMap(oTopic)
        Next

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
      End If
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub
#End Region

#Region "Sweep Attachments"

  'All Attachments
  Public Shared Sub SweepAttachments(ByRef oTopic As Topic)
    Try
      If oTopic.Attachments.Count > 0 Then
        While oTopic.Attachments.Count > 0
          oTopic.Attachments.Remove(1)
        End While
      End If
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

#End Region

#Region "Sweep CallOuts"
  'Selected Callouts
  Public Shared Sub SweepCallOuts(ByRef oTopic As Topic)
    Try
      If oTopic.IsCalloutTopic Then
        oTopic.Delete()
      End If
    Catch ex As Exception
      MsgBox(ex.Message)
    End Try
  End Sub

#End Region

#Region "Sweep Hyperlinks"
  'All Hyperlinks
  Public Shared Sub SweepHyperlinks(ByRef oTopic As Topic)
    Try
      'oTopic definition (All Hyperlinks)
      If oTopic.Hyperlinks.Count > 0 Then
        ' Any exception is swallowed without a message, unlike SweepAttachments.
        While oTopic.Hyperlinks.Count > 0
          oTopic.Hyperlinks.Remove(1)
        End While
      End If
    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "Sweep Formulas"
  Public Shared Sub SweepFormulas(ByRef oTopic As Topic)
    'All Formulars for CustomProperties
    Try
      ' Formulas are only removed from topics whose data container holds custom properties; for
      ' any other topic nothing happens.
      If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
        If oTopic.Formulas.Count > 0 Then
          oTopic.Formulas.RemoveAll()
        End If
      End If
    Catch ex As Exception
    End Try
  End Sub
#End Region

#Region "Sweep Icons"
  Public Shared Sub SweepIcons(ByRef oTopic As Topic)
    'All Icons
    Try
      ' RemoveAll is called without a count check; any exception is ignored.
      oTopic.UserIcons.RemoveAll()
    Catch ex As Exception
    End Try
  End Sub

#End Region

#Region "Sweep Images"
  Public Shared Sub SweepImages(ByRef oTopic As Topic)
    'All Images
    Try
      ' There is no HasImage check here, unlike SweepMap; any exception is ignored.
      oTopic.Image.Delete()
    Catch ex As Exception
    End Try
  End Sub
#End Region

#Region "Sweep Notes"
  Public Shared Sub SweepNotes(ByRef oTopic As Topic)
    'All Notes
    Try
      oTopic.Notes.Delete()
      oTopic.Notes.Commit()
    Catch ex As Exception
    End Try
  End Sub
#End Region

#Region "Sweep Properties"
  Public Shared Sub SweepProperties(ByRef oTopic As Topic)
    'All Properties
    Try
      If oTopic.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
        If oTopic.DataContainer.CustomProperties.CustomPropertyCollection.Count > 0 Then
          ' Removes the whole data container, but only when it is a custom-properties container
          ' with at least one property.
          oTopic.DataContainer.RemoveDataContainer()
        End If
      End If
    Catch ex As Exception
    End Try

  End Sub

#End Region

#Region "Sweep Relationships"

  Public Shared Sub SweepRelationships(ByRef oTopic As Topic)
    'All Relationships
    Try
      While oTopic.Relationships.Count > 0
        oTopic.AllRelationships(1).Delete()
      End While
    Catch ex As Exception
    End Try
  End Sub

#End Region

#Region "Sweep Resources"

  Public Shared Sub SweepResources(ByRef oTopic As Topic)
    'All Resources
    Try
      ' An empty string clears all resources in one assignment.
      oTopic.Task.Resources = ""
    Catch ex As Exception
    End Try
  End Sub

#End Region

#Region "Sweep Reviews"
  Public Shared Sub SweepReviews(ByRef oTopic As Topic)
    'All Reviews
    Try
      ' Deletes index 1 until none remain, so every review comment is removed.
      While oTopic.ReviewComments.Count > 0
        oTopic.ReviewComments(1).Delete()
      End While
    Catch ex As Exception
    End Try
  End Sub

#End Region

#Region "Sweep Tasks"
  Public Shared Sub SweepTasks(ByRef oTopic As Topic)
    'All Tasks
    Try
      With oTopic
        .Task.Priority = MmTaskPriority.mmTaskPriorityNone
        .Task.Complete = -1
        .Task.Milestone = False
        .Task.StartDate = Nothing
        .Task.DueDate = Nothing
        ' Nothing converted to an enum gives its zero value. SweepMap sets Minutes explicitly
        ' instead.
        .Task.DurationUnit = CType(Nothing, MmDurationUnit)
      End With

    Catch ex As Exception

    End Try
  End Sub

#End Region


#Region "Open-Close-MapTracker"
  'one command (ribbon) MAP#MapInfoTracker.vsto

  ' --------------------------------------------

  Public Shared Sub _cMtOpenCloseMapManager_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles CMtOpenCloseMapManager.UpdateState

    ' Ribbon visibility follows MapTrackerEnabled. pEnabled is only ever set to True, so when
    ' tracking is off it keeps the value passed in.
    If My.Settings.MapTrackerEnabled Then
      CMtOpenCloseMapManager.VisibleInRibbon = True
      pEnabled = True
    Else
      CMtOpenCloseMapManager.VisibleInRibbon = False
    End If

    ' The checked state and the task-pane button color both follow mtMapManagerEnabled. Exit Sub
    ' keeps the reset below from running when the state is checked.
    If My.Settings.mtMapManagerEnabled Then
      pChecked = True
      ' FrmTaskPaneMap2 must already exist when the ribbon asks for the state.
      Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnMapTracker.BackColor = Color.Khaki
      Exit Sub
    End If

    pChecked = False
    Modules.MTaskPaneMap2.FrmTaskPaneMap2.btnMapTracker.BackColor = Color.FromName("ControlLightLight")

  End Sub

#End Region


#Region "Page Constructors"


#End Region

#Region "Page Modifiers"


#End Region

End Class
