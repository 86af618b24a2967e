' Handles ribbon commands for an add-in built on the MindManager interop library: two check-style
' toggles kept in My.Settings, a command that adds a company-name custom property to selected
' topics, and a set of fixed-topic-width commands. Each width command passes a target width and a
' topic to CMapTopicLengthApply. That method calls AdjustTopicWidth, which subtracts an estimate
' of the topic's icon and marker space from the width and attaches a sized image file. It then
' rewrites the topic's XML so it carries a fresh ap:TopicLayout element. All handlers work on the
' document reached through OMapMm, and they read image files under str_MapAppPath.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports Microsoft.Win32
Imports Mindjet.MindManager.Interop
Imports System.IO.Stream

Imports System
Imports System.ComponentModel.Design

Imports MAPforMindManager.Messages
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Calendar
Imports System.Xml
Imports System.Xml.XPath
Imports System.Drawing
Imports MAPTaskPane
Imports System.Windows.Forms


Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses further down can bind each command's UpdateState
    ''' and Click events to the handlers in this class.
    ''' </summary>
    Private WithEvents cmd_MapAutoRemoveExtendedProperties As Mindjet.MindManager.Interop.Command
    Private WithEvents cmd_MapExtendedPropertiesReadOnly As Mindjet.MindManager.Interop.Command

    ''' <summary>
    ''' Adds a text property "Company (#MCo)", holding the document's company name, to each selected
    ''' topic. A topic is skipped if any existing property name contains "#MCo", so repeated clicks
    ''' do not add a second one. Each new property gets a fresh GUID as its key.
    ''' </summary>
    Public Shared Sub cmd_MapCompanyName_Click() Handles cmd_MapCompanyName.Click

        ' Adds custom property values for company name to the Extended Properties dialog in MindManager.

        Dim customprop As CustomProperty
        ' OfType(Of Topic) drops any selected object that is not a Topic, so boundaries or
        ' relationships in the selection are skipped without an error.
        For Each t As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
            If t.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                ' A topic that already holds a custom-properties container gets the new property
                ' in it; a topic with no container gets one created first (the ElseIf branch). Any
                ' other container type ends in the message box.
                If t.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    Dim custompropertyExists As Boolean = False

                    ' This scans every existing property name, so a topic with a property such as
                    ' "Old (#MCo)" also counts as already tagged.
                    For Each customprop In t.DataContainer.CustomProperties.CustomPropertyCollection

                        If customprop.CustomPropertyName.Contains("#MCo") Then custompropertyExists = True

                    Next

                    ' The value is copied from the document's CompanyName at click time. Later
                    ' changes to the document property do not update topics that were already
                    ' tagged.
                    If custompropertyExists = False Then

                        customprop = t.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(System.Guid.NewGuid.ToString, "Company (#MCo)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                        customprop.Value = OMapMm.ActiveDocument.Properties.CompanyName

                    End If
                ElseIf t.DataContainer.DataContainerType = MmDataContainerType.mmDataContainerTypeNone Then

                    ' InsertCustomProperties must run before CustomPropertyCollection is used
                    ' here, because a topic whose container type is None has no collection to add
                    ' to.
                    t.DataContainer.InsertCustomProperties()
                    customprop = t.DataContainer.CustomProperties.CustomPropertyCollection.AddCustomProperty(System.Guid.NewGuid.ToString, "Company (#MCo)", MmCustomPropertyFormatType.mmCustomPropertyFormatTypeText)
                    customprop.Value = OMapMm.ActiveDocument.Properties.CompanyName

                Else

                    ' This shows once for each selected topic that holds another data container
                    ' type. Selecting three such topics gives three dialogs, and those topics get
                    ' no property.
                    MsgBox("The Topic must not contain an existing Data Table type such as a Spreadsheet or Database table.", MsgBoxStyle.Critical, "Extended Properties - Data Table Detected")

                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' The command is always enabled, and its checked state mirrors the saved setting each time the
    ''' host asks for the command state.
    ''' </summary>
    Public Sub cMapExtendedPropertiesReadOnly_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapExtendedPropertiesReadOnly.UpdateState

        pEnabled = True
        If My.Settings.SettExtendedPropertiesReadOnly Then
            pChecked = True
        Else
            pChecked = False
        End If

    End Sub

    ''' <summary>
    ''' The click flips the setting and swaps the button image between Set_16.png and Not_Set_16.png
    ''' so the icon matches the new value. Save persists the flag across sessions.
    ''' </summary>
    Public Sub cMapExtendedPropertiesReadOnly_Click() Handles cmd_MapExtendedPropertiesReadOnly.Click

        If My.Settings.SettExtendedPropertiesReadOnly = False Then

            My.Settings.SettExtendedPropertiesReadOnly = True
            cmd_MapExtendedPropertiesReadOnly.ImagePath = str_MapAppPath & "\Images\Set_16.png"

        ElseIf My.Settings.SettExtendedPropertiesReadOnly = True Then

            My.Settings.SettExtendedPropertiesReadOnly = False
            cmd_MapExtendedPropertiesReadOnly.ImagePath = str_MapAppPath & "\Images\Not_Set_16.png"

        End If

        My.Settings.Save()

        ' This runs after the setting has been changed and saved, so it is called with the new
        ' flag already stored.
        m_Main.UpdateExtendedProperties()

    End Sub

    ''' <summary>
    ''' Works the same way as the read-only toggle's state handler, but reads
    ''' SettAutoRemoveExtendedProperties.
    ''' </summary>
    Public Sub cMapAutoRemoveExtendedProperties_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapAutoRemoveExtendedProperties.UpdateState

        pEnabled = True
        If My.Settings.SettAutoRemoveExtendedProperties Then
            pChecked = True
        Else
            pChecked = False
        End If

    End Sub

    ''' <summary>
    ''' Toggles SettAutoRemoveExtendedProperties with the same image swap as the read-only toggle,
    ''' then saves before calling UpdateExtendedProperties.
    ''' </summary>
    Public Sub cMapAutoRemoveExtendedProperties_Click() Handles cmd_MapAutoRemoveExtendedProperties.Click

        If My.Settings.SettAutoRemoveExtendedProperties = False Then

            My.Settings.SettAutoRemoveExtendedProperties = True
            cmd_MapAutoRemoveExtendedProperties.ImagePath = str_MapAppPath & "\Images\Set_16.png"

        ElseIf My.Settings.SettAutoRemoveExtendedProperties = True Then

            My.Settings.SettAutoRemoveExtendedProperties = False
            cmd_MapAutoRemoveExtendedProperties.ImagePath = str_MapAppPath & "\Images\Not_Set_16.png"

        End If

        With My.Settings
            .Save()
        End With

        m_Main.UpdateExtendedProperties()

    End Sub

    ''' <summary>
    ''' Sizes the topic through AdjustTopicWidth, then replaces any ap:TopicLayout child in the
    ''' topic XML with a new one holding alignment and image-position attributes. The XML is read
    ''' only after the width image is set, so the rewritten XML carries that image. Any exception is
    ''' shown in a message box. In that case earlier changes, such as the width image, stay in
    ''' place.
    ''' </summary>
    Public Shared Sub CMapTopicLengthApply(ByVal topicLength As Single, ByRef selectedTopic As Mindjet.MindManager.Interop.Topic)

        Dim doc As XmlDocument = New XmlDocument
        Dim selectedNodeList As XmlNodeList
        Dim mainTopic As XmlNode = Nothing
        Dim beforeOneTopicLayout As XmlNode = Nothing
        Dim topicLayout As XmlNode
        Dim beforeNode As XmlNode
        Dim hasSubTopics As Boolean = False
        Dim hasFloatingTopics As Boolean = False
        Dim hasOneBoundary As Boolean = False
        Dim hasOneImage As Boolean = False
        Dim hasTopicViewGroup As Boolean = False
        Dim hasText As Boolean = False
        Dim hasColor As Boolean = False
        Dim hasNotesGroup As Boolean = False
        Dim hasOffset As Boolean = False
        Dim hasIconsGroup As Boolean = False
        Dim hasSubTopicShape As Boolean = False
        Dim hasLabelFloatingTopicShape As Boolean = False
        Dim hasCalloutFloatingTopicShape As Boolean = False
        Dim hasTopicLayout As Boolean = False

        Dim uWidth As Single
        Dim uHeight As Single

        Try

            ' The main topic's offset is captured before anything changes, so it can be reapplied
            ' after the XML is written back.
            If selectedTopic.IsMainTopic Then
                selectedTopic.GetOffset(uWidth, uHeight)
            End If
            ' Work continues only when OMapMm(False).Count is positive; otherwise the topic is
            ' left untouched and no error is shown.
            If OMapMm(False).Count > 0 Then
                If selectedTopic.AllIcons.Count > 0 Then
                    Dim iTopicIcons As Integer = selectedTopic.AllIcons.Count
                End If
                If selectedTopic.Text.Contains(vbCr) = False Then
                    If selectedTopic.Text.Contains(vbLf) = False Then
                    Else
                    End If
                End If

                ' Only multiples of 25 from 50 to 400 reach AdjustTopicWidth. Any other value,
                ' such as 60, skips the width image, but the TopicLayout rewrite below still runs.
                Select Case topicLength

                    Case 50
                        AdjustTopicWidth(selectedTopic, 50)
                    Case 75
                        AdjustTopicWidth(selectedTopic, 75)
                    Case 100
                        AdjustTopicWidth(selectedTopic, 100)
                    Case 125
                        AdjustTopicWidth(selectedTopic, 125)
                    Case 150
                        AdjustTopicWidth(selectedTopic, 150)
                    Case 175
                        AdjustTopicWidth(selectedTopic, 175)
                    Case 200
                        AdjustTopicWidth(selectedTopic, 200)
                    Case 225
                        AdjustTopicWidth(selectedTopic, 225)
                    Case 250
                        AdjustTopicWidth(selectedTopic, 250)
                    Case 275
                        AdjustTopicWidth(selectedTopic, 275)
                    Case 300
                        AdjustTopicWidth(selectedTopic, 300)
                    Case 325
                        AdjustTopicWidth(selectedTopic, 325)
                    Case 350
                        AdjustTopicWidth(selectedTopic, 350)
                    Case 375
                        AdjustTopicWidth(selectedTopic, 375)
                    Case 400
                        AdjustTopicWidth(selectedTopic, 400)

                End Select

                ' doc.ChildNodes lists the document's top-level nodes, so the loop picks the
                ' ap:Topic root element. If the root has another name, mainTopic stays Nothing and
                ' the next line throws into the Catch.
                doc.LoadXml(selectedTopic.Xml)
                selectedNodeList = doc.ChildNodes

                For Each n As XmlNode In selectedNodeList

                    If n.Name = "ap:Topic" Then
                        mainTopic = n
                        Exit For
                    End If

                Next

                ' Each matching child overwrites beforeNode, so after the loop it is the last of
                ' the listed element types in document order. An ap:TopicLayout element never sets
                ' it.
                selectedNodeList = mainTopic.ChildNodes
                For Each n As XmlNode In selectedNodeList

                    If n.Name = "ap:SubTopics" Then
                        hasSubTopics = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:FloatingTopics" Then
                        hasFloatingTopics = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:OneBoundary" Then
                        hasOneBoundary = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:OneImage" Then
                        hasOneImage = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:TopicViewGroup" Then
                        hasTopicViewGroup = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:Text" Then
                        hasText = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:Color" Then
                        hasColor = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:NotesGroup" Then
                        hasNotesGroup = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:Offset" Then
                        hasOffset = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:IconsGroup" Then
                        hasIconsGroup = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:SubTopicShape" Then
                        hasSubTopicShape = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:LabelFloatingTopicShape" Then
                        hasLabelFloatingTopicShape = True
                        beforeNode = n
                    End If
                    If n.Name = "ap:CalloutFloatingTopicShape" Then
                        hasCalloutFloatingTopicShape = True
                        beforeNode = n
                    End If
                    ' The existing layout node is remembered so it can be removed. topicLayout is
                    ' read only when this flag is set.
                    If n.Name = "ap:TopicLayout" Then
                        hasTopicLayout = True
                        topicLayout = n
                    End If

                Next

                If hasTopicLayout = True Then

                    mainTopic.RemoveChild(topicLayout)

                End If
                ' Every branch assigns the same beforeNode. The net result is that the new layout
                ' goes right after the last listed child, or stays Nothing when the topic has none
                ' of those elements.
                If hasCalloutFloatingTopicShape = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasLabelFloatingTopicShape = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasSubTopicShape = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasIconsGroup = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasOffset = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasNotesGroup = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasColor = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasText = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasTopicViewGroup = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasOneImage = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasOneBoundary = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasFloatingTopics = True Then

                    beforeOneTopicLayout = beforeNode

                ElseIf hasSubTopics = True Then

                    beforeOneTopicLayout = beforeNode

                End If

                ' The element is created in the application's XML namespace with the "ap" prefix,
                ' so it serializes as ap:TopicLayout alongside its siblings.
                Dim newTopicLayout As XmlElement = doc.CreateElement("ap", "TopicLayout", "http://schemas.mindjet.com/MindManager/Application/2003")
                Dim topicLayoutHAlign As XmlAttribute = doc.CreateAttribute("TopicLayoutHorizontalAlignment")
                ' A topic on the left side of the map gets Right horizontal alignment; every other
                ' topic gets Left.
                If selectedTopic.IsOnLeftSide Then
                    topicLayoutHAlign.Value = "urn:mindjet:Right"
                Else
                    topicLayoutHAlign.Value = "urn:mindjet:Left"
                End If
                newTopicLayout.Attributes.SetNamedItem(topicLayoutHAlign)
                Dim textImageAlign As XmlAttribute = doc.CreateAttribute("TopicTextAndImagePosition")
                ' Only the exact setting text "Above Text" selects the image-on-top layout; any
                ' other value, including an empty one, gives text on top and image below.
                If My.Settings.settFixedTopicWidthImagePosition = "Above Text" Then

                    textImageAlign.Value = "urn:mindjet:TextBottomImageTop"

                Else

                    textImageAlign.Value = "urn:mindjet:TextTopImageBottom"

                End If

                newTopicLayout.Attributes.SetNamedItem(textImageAlign)
                Dim attDirty As XmlAttribute = doc.CreateAttribute("Dirty")
                attDirty.Value = "0000000000000001"
                newTopicLayout.Attributes.SetNamedItem(attDirty)
                ' XmlNode.InsertAfter with a Nothing reference node inserts at the start of the
                ' child list, so a topic with none of the tracked children gets the layout as its
                ' first child.
                mainTopic.InsertAfter(newTopicLayout, beforeOneTopicLayout)
                ' Assigning the whole serialized document back replaces the topic's content with
                ' the edited XML in one step.
                selectedTopic.Xml = doc.OuterXml

                ' The offset is reapplied from the values saved at the start, so the main topic
                ' ends where it was before the XML was replaced.
                If selectedTopic.IsMainTopic Then
                    selectedTopic.SetMainTopicOffset(uWidth, uHeight)
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds uIconWidth, an estimate of horizontal space taken by task icons, label, attachment,
    ''' notes and hyperlink markers, user icons, and level-based extras. It then attaches the image
    ''' file named after iWidth and narrows that image by the estimate. Example: progress only (28),
    ''' a label (+24), a hyperlink with only the label (+21), and two user icons with progress (+40)
    ''' total 113. A 100 width is refused, while 125 proceeds.
    ''' </summary>
    Public Shared Sub AdjustTopicWidth(ByRef selectedTopic As Mindjet.MindManager.Interop.Topic, ByVal iWidth As Integer)
        Dim uIconWidth As Integer = 0
        Dim uHasLabelWidth As Boolean = False
        Dim uHasAttachmentWidth As Boolean = False
        Dim uHasNotesWidth As Boolean = False
        Dim uHasMultiLineWidth As Boolean
        ' Text counts as multi-line if it holds either a carriage return or a line feed.
        Select Case selectedTopic.Text.Contains(vbCr)

            Case True
                uHasMultiLineWidth = True

            Case False
                If selectedTopic.Text.Contains(vbLf) Then
                    uHasMultiLineWidth = True
                End If

        End Select

        ' Having both task icons reserves 48; having exactly one reserves 28; having neither
        ' reserves 0.
        If TopicHasPriorityIcon(selectedTopic) Then
            If TopicHasProgressIcon(selectedTopic) Then
                uIconWidth = 48
            Else
                uIconWidth = 28
            End If
        Else
            If TopicHasProgressIcon(selectedTopic) Then
                uIconWidth = 28
            Else
                'Do nothing
            End If
        End If

        ' The label, attachment, notes and hyperlink markers each add less when an earlier marker
        ' is present. An attachment adds 19 after a label and 24 without one.
        If selectedTopic.TopicLabel <> "" Then
            uHasLabelWidth = True
            uIconWidth = uIconWidth + 24
        End If
        If selectedTopic.Attachments.Count > 0 Then
            uHasAttachmentWidth = True
            If uHasLabelWidth = True Then
                uIconWidth = uIconWidth + 19
            Else
                uIconWidth = uIconWidth + 24
            End If
        End If
        ' Notes add 15 after label and attachment, 21 after a label only, 19 after an attachment
        ' only, and 24 when alone.
        If selectedTopic.Notes.Text.Length > 0 Then
            uHasNotesWidth = True
            If uHasLabelWidth = True And uHasAttachmentWidth = True Then
                uIconWidth = uIconWidth + 15
            ElseIf uHasLabelWidth = True And uHasAttachmentWidth = False Then
                uIconWidth = uIconWidth + 21
            ElseIf uHasLabelWidth = False And uHasAttachmentWidth = True Then
                uIconWidth = uIconWidth + 19
            Else
                uIconWidth = uIconWidth + 24
            End If
        End If
        ' A hyperlink adds 18 when a label is present along with an attachment or notes. It adds
        ' 21 when exactly one other marker is present, or when attachment and notes are both
        ' present without a label. It adds 24 when it is the only marker.
        If selectedTopic.Hyperlinks.Count > 0 Then
            If uHasLabelWidth = True And uHasAttachmentWidth = True And uHasNotesWidth = True Then
                uIconWidth = uIconWidth + 18
            ElseIf uHasLabelWidth = True And uHasAttachmentWidth = True And uHasNotesWidth = False Then
                uIconWidth = uIconWidth + 18
            ElseIf uHasLabelWidth = True And uHasAttachmentWidth = False And uHasNotesWidth = True Then
                uIconWidth = uIconWidth + 18
            ElseIf uHasLabelWidth = False And uHasAttachmentWidth = True And uHasNotesWidth = True Then
                uIconWidth = uIconWidth + 21
            ElseIf uHasLabelWidth = False And uHasAttachmentWidth = False And uHasNotesWidth = True Then
                uIconWidth = uIconWidth + 21
            ElseIf uHasLabelWidth = False And uHasAttachmentWidth = True And uHasNotesWidth = False Then
                uIconWidth = uIconWidth + 21
            ElseIf uHasLabelWidth = True And uHasAttachmentWidth = False And uHasNotesWidth = False Then
                uIconWidth = uIconWidth + 21
            Else
                uIconWidth = uIconWidth + 24
            End If

        End If

        ' With no priority or progress icon, user icons add 28, 48, 69, 89 or 110 for counts 1 to
        ' 5, and 130 for six or more.
        If selectedTopic.UserIcons.Count > 0 Then
            If TopicHasPriorityIcon(selectedTopic) = False And TopicHasProgressIcon(selectedTopic) = False Then
                If selectedTopic.UserIcons.Count = 1 Then
                    uIconWidth = uIconWidth + 28
                End If
                If selectedTopic.UserIcons.Count = 2 Then
                    uIconWidth = uIconWidth + 48
                End If
                If selectedTopic.UserIcons.Count = 3 Then
                    uIconWidth = uIconWidth + 69
                End If
                If selectedTopic.UserIcons.Count = 4 Then
                    uIconWidth = uIconWidth + 89
                End If
                If selectedTopic.UserIcons.Count = 5 Then
                    uIconWidth = uIconWidth + 110
                End If
                If selectedTopic.UserIcons.Count >= 6 Then
                    uIconWidth = uIconWidth + 130
                End If
            End If

            ' When a priority or progress icon is present, user icons add 20, 40, 59, 69 or 90 for
            ' counts 1 to 5, and 110 for six or more. The three blocks from here on use the same
            ' table.
            If TopicHasPriorityIcon(selectedTopic) = True And TopicHasProgressIcon(selectedTopic) = False Then
                If selectedTopic.UserIcons.Count = 1 Then
                    uIconWidth = uIconWidth + 20
                End If
                If selectedTopic.UserIcons.Count = 2 Then
                    uIconWidth = uIconWidth + 40
                End If
                If selectedTopic.UserIcons.Count = 3 Then
                    uIconWidth = uIconWidth + 59
                End If
                If selectedTopic.UserIcons.Count = 4 Then
                    uIconWidth = uIconWidth + 69
                End If
                If selectedTopic.UserIcons.Count = 5 Then
                    uIconWidth = uIconWidth + 90
                End If
                If selectedTopic.UserIcons.Count >= 6 Then
                    uIconWidth = uIconWidth + 110
                End If
            End If

            If TopicHasPriorityIcon(selectedTopic) = False And TopicHasProgressIcon(selectedTopic) = True Then
                If selectedTopic.UserIcons.Count = 1 Then
                    uIconWidth = uIconWidth + 20
                End If
                If selectedTopic.UserIcons.Count = 2 Then
                    uIconWidth = uIconWidth + 40
                End If
                If selectedTopic.UserIcons.Count = 3 Then
                    uIconWidth = uIconWidth + 59
                End If
                If selectedTopic.UserIcons.Count = 4 Then
                    uIconWidth = uIconWidth + 69
                End If
                If selectedTopic.UserIcons.Count = 5 Then
                    uIconWidth = uIconWidth + 90
                End If
                If selectedTopic.UserIcons.Count >= 6 Then
                    uIconWidth = uIconWidth + 110
                End If
            End If

            If TopicHasPriorityIcon(selectedTopic) = True And TopicHasProgressIcon(selectedTopic) = True Then
                If selectedTopic.UserIcons.Count = 1 Then
                    uIconWidth = uIconWidth + 20
                End If
                If selectedTopic.UserIcons.Count = 2 Then
                    uIconWidth = uIconWidth + 40
                End If
                If selectedTopic.UserIcons.Count = 3 Then
                    uIconWidth = uIconWidth + 59
                End If
                If selectedTopic.UserIcons.Count = 4 Then
                    uIconWidth = uIconWidth + 69
                End If
                If selectedTopic.UserIcons.Count = 5 Then
                    uIconWidth = uIconWidth + 90
                End If
                If selectedTopic.UserIcons.Count >= 6 Then
                    uIconWidth = uIconWidth + 110
                End If
            End If

        End If

        ' Multi-line text adds 9 at level 1 and 7 at levels 2 to 4. Deeper levels add nothing.
        If uHasMultiLineWidth Then

            If selectedTopic.Level = 1 Then

                uIconWidth = uIconWidth + 9

            ElseIf selectedTopic.Level = 2 Then

                uIconWidth = uIconWidth + 7

            ElseIf selectedTopic.Level = 3 Then

                uIconWidth = uIconWidth + 7

            ElseIf selectedTopic.Level = 4 Then

                uIconWidth = uIconWidth + 7

            End If

        End If

        ' A topic with no icons, attachments or label gets a small level-based amount: 3 at level
        ' 2, 1 at level 3, 2 at level 4, and 0 at other levels.
        If selectedTopic.AllIcons.Count = 0 And selectedTopic.Attachments.Count = 0 And selectedTopic.TopicLabel = "" Then

            If selectedTopic.Level = 2 Then

                uIconWidth = uIconWidth + 3

            ElseIf selectedTopic.Level = 3 Then

                uIconWidth = uIconWidth + 1

            ElseIf selectedTopic.Level = 4 Then

                uIconWidth = uIconWidth + 2

            End If

        End If

        ' The requested width must be strictly greater than the estimate. With an estimate of
        ' exactly 100, a width of 100 is refused and only the message box appears.
        If iWidth > uIconWidth Then

            selectedTopic.CreateImage(str_MapAppPath & "\Images\" & iWidth & "px-Wide.png")
            ' The image width is converted with the 0.265 factor, reduced by the estimate, and
            ' converted back. Example: a width reading 26.5 gives 100; minus an estimate of 52
            ' gives 48, and the new width is 48 × 0.265 = 12.72.
            Dim iAdjustedWidth As Integer = CInt(selectedTopic.Image.Width / CDbl(0.265.ToString)) - uIconWidth
            selectedTopic.Image.Width = iAdjustedWidth * 0.265

        Else

            MsgBox("This Topic is too wide to apply the current width. Please try a larger width.", MsgBoxStyle.Information, "Fixed Topic Width - Topic Too Wide")

        End If

    End Sub

    ''' <summary>
    ''' Any Task.Priority other than 0 counts as showing a priority icon.
    ''' </summary>
    Public Shared Function TopicHasPriorityIcon(ByRef selectedTopic As Mindjet.MindManager.Interop.Topic) As Boolean
        Dim bHasPriority As Boolean = False
        Select Case selectedTopic.Task.Priority
            Case 0
            Case Else
                bHasPriority = True
        End Select
        TopicHasPriorityIcon = bHasPriority
    End Function

    Public Shared Function TopicHasProgressIcon(ByRef selectedTopic As Mindjet.MindManager.Interop.Topic) As Boolean
        Dim bHasProgress As Boolean = False
        ' Returns True only when Task.Complete is between 0 and 100 inclusive. A value such as -1
        ' returns False.
        Select Case selectedTopic.Task.Complete >= 0 And selectedTopic.Task.Complete <= 100
            Case False
            Case Else
                bHasProgress = True
        End Select
        TopicHasProgressIcon = bHasProgress
    End Function

    ''' <summary>
    ''' With a small topic image selected, this opens the custom fixed-width form prefilled from
    ''' that image. Otherwise it applies the saved default width to every non-central selected
    ''' topic.
    ''' </summary>
    Public Shared Sub cMapTopicLengthMain_Click() Handles cmd_MapTopicLengthMain.Click

        Dim customWidth As Boolean = True
        Dim hasImage As Boolean = False
        ' hasImage becomes True only when the primary selected object is a topic whose image
        ' height is below 3.773584905660377, which equals 1 divided by the 0.265 factor used for
        ' widths here.
        If OMapMm.ActiveDocument.Selection.Count > 0 Then
            If OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If OMapMm.ActiveDocument.Selection.PrimaryTopic.HasImage Then
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.Image.Height < 3.773584905660377 Then
                        hasImage = True
                    Else
                        hasImage = False
                    End If

                Else
                    hasImage = False
                End If
            End If
        Else
            hasImage = False
        End If
        If hasImage Then
            ' customWidth is set to True above, so the True branch runs.
            Select Case customWidth
                Case False
                Case True

                    Dim selectedTopics As Selection = OMapMm.ActiveDocument.Selection
                    Dim frmCFW As New FrmCustomFixedWidth
                    frmCFW.Location = Connect.NewFormScreenPosition(frmCFW)
                    ' With several topics selected, both fields start at 0. With one topic, they
                    ' are filled from that topic's image and shape.
                    If selectedTopics.Count > 1 Then
                        frmCFW.numUpDownPixels.Value = 0
                        frmCFW.numUpDownMargin.Value = 0
                    Else
                        With OMapMm.ActiveDocument.Selection.PrimaryTopic
                            ' Dividing the image width by 0.265 converts it back to the units
                            ' shown in numUpDownPixels, the inverse of the conversion in
                            ' AdjustTopicWidth.
                            Dim Width As Single = .Image.Width / 0.265
                            Dim y1 As Single
                            Dim y2 As Single
                            Dim y3 As Single
                            frmCFW.numUpDownPixels.Value = Width
                            ' GetBottomMargins returns three values, and only the first one fills
                            ' the margin field.
                            .Shape.GetBottomMargins(y1, y2, y3)
                            frmCFW.numUpDownMargin.Value = y1
                        End With
                    End If
                    ' Both dialog results close and dispose the form the same way.
                    If frmCFW.ShowDialog = Windows.Forms.DialogResult.OK Then
                        frmCFW.Close()
                        frmCFW.Dispose()
                    Else
                        frmCFW.Close()
                        frmCFW.Dispose()
                    End If
            End Select
        Else

            ' Margins are read once from settings before the loop and used for each topic.
            Dim tM As Single = My.Settings.settFixedTopicWidthTopMargin
            Dim bM As Single = My.Settings.settFixedTopicWidthBottomMargin
            Dim wM As Boolean = False
            Dim selectedTopics As Selection = OMapMm.ActiveDocument.Selection
            ' Margins are applied only when the selection holds at most one object, so a
            ' multi-topic apply changes widths but leaves margins as they are.
            If selectedTopics.Count > 1 Then
                wM = False
            Else
                wM = True
            End If
            For Each t As Topic In selectedTopics
                'top margins and bottom margins are reversed for Picture of Above or Text Below
                If t.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If t.IsCentralTopic = False Then
                        ' The default-width setting is passed straight through. A value that is
                        ' not a multiple of 25 from 50 to 400 gets only the layout rewrite, with
                        ' no width image.
                        CMapTopicLengthApply(My.Settings.settFixedTopicWidthDefaultWidth, t)
                        If wM = True Then
                            If My.Settings.settFixedWidthMarginAdjust Then
                                ' The setting value goes into the first margin slot, and the other
                                ' two slots are set to 0.
                                t.Shape.SetTopMargins(tM, 0, 0)
                                t.Shape.SetBottomMargins(bM, 0, 0)
                            End If
                        End If
                    End If

                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Applies a fixed width of 50 to each selected non-central topic. The saved top and bottom
    ''' margins are also set when exactly one object is selected and settFixedWidthMarginAdjust is
    ''' on.
    ''' </summary>
    Public Shared Sub _cMapTopicLength50_Click() Handles cmd_MapTopicLength50.Click
        Dim tM As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim bM As Single = My.Settings.settFixedTopicWidthBottomMargin
        Dim wM As Boolean = False
        Dim selectedTopics As Selection = OMapMm.ActiveDocument.Selection
        If selectedTopics.Count > 1 Then
            wM = False
        Else
            wM = True
        End If
        ' The central topic is skipped, so selecting it together with other topics sizes only the
        ' others. Its presence still counts toward the selection count that turns margins off.
        For Each t As Topic In selectedTopics
            'top margins and bottom margins are reversed for Picture of Above or Text Below
            If t.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If t.IsCentralTopic = False Then
                    CMapTopicLengthApply(50, t)
                    If wM = True Then
                        If My.Settings.settFixedWidthMarginAdjust Then
                            t.Shape.SetTopMargins(tM, 0, 0)
                            t.Shape.SetBottomMargins(bM, 0, 0)
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same flow as the 50 handler with width 75. Example: with two topics selected, wM is False,
    ''' so both get width 75 and neither gets its margins changed.
    ''' </summary>
    Public Shared Sub _cMapTopicLength75_Click() Handles cmd_MapTopicLength75.Click
        Dim tM As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim bM As Single = My.Settings.settFixedTopicWidthBottomMargin
        Dim wM As Boolean = False
        Dim selectedTopics As Selection = OMapMm.ActiveDocument.Selection
        If selectedTopics.Count > 1 Then
            wM = False
        Else
            wM = True
        End If

        For Each t As Topic In selectedTopics
            'top margins and bottom margins are reversed for Picture of Above or Text Below
            If t.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If t.IsCentralTopic = False Then
                    CMapTopicLengthApply(75, t)
                    If wM = True Then
                        If My.Settings.settFixedWidthMarginAdjust Then
                            t.Shape.SetTopMargins(tM, 0, 0)
                            t.Shape.SetBottomMargins(bM, 0, 0)
                        End If
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same flow with width 100. This is the first width where a topic with both task icons plus a
    ''' label (48 + 24 = 72) still passes the check in AdjustTopicWidth.
    ''' </summary>
    Public Shared Sub _cMapTopicLength100_Click() Handles cmd_MapTopicLength100.Click
        Dim tM As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim bM As Single = My.Settings.settFixedTopicWidthBottomMargin
        Dim wM As Boolean = False
        Dim selectedTopics As Selection = OMapMm.ActiveDocument.Selection
        If selectedTopics.Count > 1 Then
            wM = False
        Else
            wM = True
        End If
        For Each t As Topic In selectedTopics
            'top margins and bottom margins are reversed for Picture of Above or Text Below
            If t.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If t.IsCentralTopic = False Then
                    CMapTopicLengthApply(100, t)
                    If wM = True Then
                        If My.Settings.settFixedWidthMarginAdjust Then
                            t.Shape.SetTopMargins(tM, 0, 0)
                            t.Shape.SetBottomMargins(bM, 0, 0)
                        End If
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same flow with width 125. Each topic goes through CMapTopicLengthApply separately, so one
    ''' failing topic shows its error and the loop moves on to the next.
    ''' </summary>
    Public Shared Sub _cMapTopicLength125_Click() Handles cmd_MapTopicLength125.Click
        Dim tM As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim bM As Single = My.Settings.settFixedTopicWidthBottomMargin
        Dim wM As Boolean = False
        Dim selectedTopics As Selection = OMapMm.ActiveDocument.Selection
        If selectedTopics.Count > 1 Then
            wM = False
        Else
            wM = True
        End If
        For Each t As Topic In selectedTopics
            'top margins and bottom margins are reversed for Picture of Above or Text Below
            If t.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If t.IsCentralTopic = False Then
                    CMapTopicLengthApply(125, t)
                    If wM = True Then
                        If My.Settings.settFixedWidthMarginAdjust Then
                            t.Shape.SetTopMargins(tM, 0, 0)
                            t.Shape.SetBottomMargins(bM, 0, 0)
                        End If
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same flow with width 150, the widest fixed option that has its own click handler here.
    ''' </summary>
    Public Shared Sub _cMapTopicLength150_Click() Handles cmd_MapTopicLength150.Click
        Dim tM As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim bM As Single = My.Settings.settFixedTopicWidthBottomMargin
        Dim wM As Boolean = False
        Dim selectedTopics As Selection = OMapMm.ActiveDocument.Selection
        If selectedTopics.Count > 1 Then
            wM = False
        Else
            wM = True
        End If
        For Each t As Topic In selectedTopics
            'top margins and bottom margins are reversed for Picture of Above or Text Below
            If t.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                If t.IsCentralTopic = False Then
                    CMapTopicLengthApply(150, t)
                    If wM = True Then
                        If My.Settings.settFixedWidthMarginAdjust Then
                            t.Shape.SetTopMargins(tM, 0, 0)
                            t.Shape.SetBottomMargins(bM, 0, 0)
                        End If
                    End If
                End If
            End If
        Next

    End Sub

End Class
