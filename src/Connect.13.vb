Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Collections
Imports System.Windows.Forms
Imports System
Imports Mindjet
Imports Mindjet.MindManager.Interop
Imports Newtonsoft
Imports MAPforMindManager.Modules

Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2

#Region " Centralized Correct Code"
#Region " Fix and Manage FixedTopicWidth"

#Region " Set Fixed Width of the Topic SubMenu"
    ''' <summary>
    ''' Sets each selected non-central topic to a width of 175. The other _cMapTopicLengthNNN_Click
    ''' routines differ only in the width passed to CMapTopicLengthApply, so a change to one needs
    ''' the same change in all nine.
    ''' </summary>
    Public Shared Sub _cMapTopicLength175_Click() Handles cmd_MapTopicLength175.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        ' Both margins are read once, before the loop, so every topic in one run gets the same
        ' values.
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            ' With several topics selected, only the width is applied and the margins are left
            ' alone.
            fMarginAdjust = False
        Else
            ' This branch is also taken when nothing is selected, but then the loop below has
            ' nothing to visit.
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            ' The central topic is never resized. Selected objects that are not topics are passed
            ' over.
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(175, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        ' Margins are changed only when exactly one topic is selected and the user
                        ' setting allows it. The second and third arguments are always 0 here.
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength200_Click() Handles cmd_MapTopicLength200.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(200, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength225_Click() Handles cmd_MapTopicLength225.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(225, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength250_Click() Handles cmd_MapTopicLength250.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(250, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength275_Click() Handles cmd_MapTopicLength275.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(275, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength300_Click() Handles cmd_MapTopicLength300.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(300, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength325_Click() Handles cmd_MapTopicLength325.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(325, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength350_Click() Handles cmd_MapTopicLength350.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(350, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength375_Click() Handles cmd_MapTopicLength375.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(375, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Public Shared Sub _cMapTopicLength400_Click() Handles cmd_MapTopicLength400.Click
        'Top and Bottom margin adjust - default to user settings
        'Get user settings in case of repeat loop and variable reset
        Dim fTopMargin As Single = My.Settings.settFixedTopicWidthTopMargin
        Dim fBottomMargin As Single = My.Settings.settFixedTopicWidthBottomMargin

        'Default to false but will be tested
        Dim fMarginAdjust As Boolean = False
        Dim oSelection As MindManager.Interop.Selection = OMapMm.ActiveDocument.Selection
        'Just in case too many topics are selected, we don't want to apply the top and bottom margin delta due to performance concerns if multiple selections
        'Only apply when one is selected

        If oSelection.Count > 1 Then
            fMarginAdjust = False
        Else
            fMarginAdjust = True
        End If

        For Each oTopic As MindManager.Interop.Topic In oSelection.OfType(Of MindManager.Interop.Topic)()
            If oTopic.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic AndAlso oTopic.IsCentralTopic = False Then
                'call to function 
                CMapTopicLengthApply(400, oTopic)
                If fMarginAdjust = True Then
                    If My.Settings.settFixedWidthMarginAdjust = True Then
                        oTopic.Shape.SetTopMargins(fTopMargin, 0, 0)
                        oTopic.Shape.SetBottomMargins(fBottomMargin, 0, 0)
                    End If
                End If
            End If
        Next
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' When the feature is off in settings, the button is hidden and pEnabled is not touched. With
    ''' no document or an empty selection, pEnabled also keeps whatever value it had.
    ''' </summary>
    Public Shared Sub cMapTopicLengths_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapTopicLengthMain.UpdateState, cmd_MapTopicLength50.UpdateState, cmd_MapTopicLength75.UpdateState, cmd_MapTopicLength100.UpdateState, cmd_MapTopicLength125.UpdateState, cmd_MapTopicLength150.UpdateState, cmd_MapTopicLength175.UpdateState, cmd_MapTopicLength200.UpdateState, cmd_MapTopicLength225.UpdateState, cmd_MapTopicLength250.UpdateState, cmd_MapTopicLength275.UpdateState, cmd_MapTopicLength300.UpdateState, cmd_MapTopicLength325.UpdateState, cmd_MapTopicLength350.UpdateState, cmd_MapTopicLength375.UpdateState, cmd_MapTopicLength400.UpdateState
        Try
            If My.Settings.FixedWidthTopicEnabled = True Then
                cmd_MapTopicLengthMain.VisibleInRibbon = True
                ' The tooltip reads the default width from settings each time, so a changed
                ' setting appears without a restart.
                cmd_MapTopicLengthMain.ToolTip = "Set the width of the selected Topic to a fixed width between 50-400 pixels. Select drop-down to access other widths." & vbLf & "Set Topic to a fixed width (default " & My.Settings.settFixedTopicWidthDefaultWidth & "px)"
                pChecked = False
                If OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then
                    With OMapMm.ActiveDocument
                        If Not .Selection.IsEmpty Then
                            If .Selection.PrimaryObject.Type <> MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                                pEnabled = False
                            Else
                                pEnabled = True
                            End If
                        End If
                    End With
                End If
            Else
                cmd_MapTopicLengthMain.VisibleInRibbon = False
            End If
        Catch ex As Exception
            ' Any error while updating the state is shown to the user in a message box instead of
            ' being passed to the host.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Selected items that are not topics, and topics without an image, are passed over. The update
    ''' state below checks only the primary object's type and image.
    ''' </summary>
    Public Shared Sub cMapDeleteFixedTopicWidthImage_Click() Handles cmd_MapDeleteFixedTopicWidthImage.Click
        Dim sel As Selection
        sel = OMapMm.ActiveDocument.Selection
        Dim oTopic As Topic

        If sel.Count > 0 Then
            For Each oTopic In sel.OfType(Of Topic)()
                If oTopic.HasImage Then oTopic.Image.Delete()
            Next
        End If

    End Sub

    ''' <summary>
    ''' Every path sets pEnabled. It is true only for an open document whose primary selected object
    ''' is a topic that has an image.
    ''' </summary>
    Public Shared Sub cMapDeleteFixedTopicWidthImage_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapDeleteFixedTopicWidthImage.UpdateState
        If OMapMm.Documents.Count > 0 Then
            If OMapMm.ActiveDocument.Selection IsNot Nothing Then
                If OMapMm.ActiveDocument.Selection.PrimaryObject IsNot Nothing AndAlso OMapMm.ActiveDocument.Selection.PrimaryObject.Type = MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    If OMapMm.ActiveDocument.Selection.PrimaryTopic.HasImage Then
                        pEnabled = True
                    Else
                        pEnabled = False
                    End If
                Else
                    pEnabled = False
                End If
            Else
                pEnabled = False
            End If
        Else
            pEnabled = False
        End If
    End Sub

#Region "Home Topic"

    ''' <summary>
    ''' One button does two jobs. If a home topic is stored, it opens that map and selects the
    ''' topic. If not, it stores the current topic, the same way cMapHomeTopicSet_Click does.
    ''' </summary>
    Public Shared Sub cMapHomeTopicMain_Click() Handles cmd_MapHomeTopicMain.Click
        Dim bTopicExists = True
        Dim oTopic As MindManager.Interop.Topic

        Select Case My.Settings.settTopicHomeSet
            Case True
                If bTopicExists = True Then
                    ' open home map & then select home topic
                    If My.Settings.settTopicHomeMapPath.Contains("connect.mindjet.com") Then
                        OMapMm.Documents.OpenExternalFromPath(My.Settings.settTopicHomeMapPath, True)
                        Dim Msg As String = "The Home Map is a Mindjet Connect Map. Please wait until the Map loads fully before clearing this notification"
                        ' The message box waits for the user, so the Connect map has time to load
                        ' before the topic search below runs.
                        MsgBox(Msg, vbInformation, "Home Topic - Mindjet Connect Home Map...Please Wait!")
                    Else
                        OMapMm.Documents.Open(My.Settings.settTopicHomeMapPath, , True)
                    End If
                    With OMapMm.ActiveDocument
                        ' Every topic is scanned for the stored GUID. Exit For leaves oTopic
                        ' pointing at the match; with no match it holds the last topic, so the
                        ' GUID is tested again before selecting.
                        For Each oTopic In .Range(MmRange.mmRangeAllTopics, True)
                            If oTopic.Guid = My.Settings.settTopicHomeTopicGUID Then
                                Exit For
                            End If
                        Next
                    End With

                    If oTopic.Guid = My.Settings.settTopicHomeTopicGUID Then
                        oTopic.SelectOnly()
                        oTopic.CenterInView()
                    End If
                End If
            Case False
                If OMapMm.AllDocuments.Count > 0 Then
                    With OMapMm.ActiveDocument
                        ' A path shorter than 3 characters is treated as a map that was never
                        ' saved. For example, "C:\" is already 3 characters.
                        If .Path.Length >= 3 Then
                            If .Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                                Dim oSelTopic As MindManager.Interop.Topic
                                oSelTopic = .Selection.PrimaryTopic
                                If .Path.Contains("connect.mindjet.com") Then
                                    My.Settings.settTopicHomeMapPath = .Path
                                Else
                                    My.Settings.settTopicHomeMapPath = .FullName
                                End If
                                ' The GUID is the only value used to find the topic again. The map
                                ' name and topic text are used only for tooltips.
                                My.Settings.settTopicHomeTopicGUID = oSelTopic.Guid
                                My.Settings.settTopicHomeMapName = .Name
                                My.Settings.settTopicHomeTopicText = oSelTopic.Text
                                My.Settings.settTopicHomeSet = True
                                My.Settings.Save()
                                FrmTaskPaneMap2.btnHomeTopic.BackColor = Color.Khaki
                            End If
                        Else
                            MsgBox("This Map needs to be saved!", vbInformation, "Home Topic - Map Not Saved")
                        End If
                    End With
                Else
                    MsgBox("There is no Map open!", vbInformation, "Home Topic - Map Not Found")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Unlike its neighbours this routine is an instance method. With no document or an empty
    ''' selection, pEnabled is left unchanged.
    ''' </summary>
    Public Shared Sub cMapHomeTopicSet_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapHomeTopicSet.UpdateState
        pChecked = False
        If OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then
            With OMapMm.ActiveDocument
                If Not .Selection.IsEmpty Then
                    If .Selection.PrimaryObject.Type <> MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        pEnabled = False
                    Else
                        pEnabled = True
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' This is the same logic as the False branch of cMapHomeTopicMain_Click, so keep the two in
    ''' step.
    ''' </summary>
    Public Shared Sub cMapHomeTopicSet_Click() Handles cmd_MapHomeTopicSet.Click
        If OMapMm.AllDocuments.Count > 0 Then
            With OMapMm.ActiveDocument
                If .Path.Length >= 3 Then
                    If .Selection.PrimaryObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                        Dim oSelTopic As MindManager.Interop.Topic
                        oSelTopic = .Selection.PrimaryTopic
                        If .Path.Contains("connect.mindjet.com") Then
                            My.Settings.settTopicHomeMapPath = .Path
                        Else
                            My.Settings.settTopicHomeMapPath = .FullName
                        End If
                        My.Settings.settTopicHomeTopicGUID = oSelTopic.Guid
                        My.Settings.settTopicHomeMapName = .Name
                        My.Settings.settTopicHomeTopicText = oSelTopic.Text
                        My.Settings.settTopicHomeSet = True
                        My.Settings.Save()
                        FrmTaskPaneMap2.btnHomeTopic.BackColor = Color.Khaki
                    End If
                Else
                    MsgBox("This Map needs to be saved!", vbInformation, "Home Topic - Map Not Saved")
                End If
            End With
        Else
            MsgBox("There is no Map open!", vbInformation, "Home Topic - Map Not Found")
        End If
    End Sub

    Public Shared Sub c_HomeTopic_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapHomeTopicMain.UpdateState
        If My.Settings.HomeTopicEnabled = True Then
            cmd_MapHomeTopicMain.VisibleInRibbon = True
            ' A cleared home topic has an empty map name, so the default help text is shown
            ' instead.
            If My.Settings.settTopicHomeMapName.Length > 1 Then
                cmd_MapHomeTopicMain.ToolTip = "Topic: " & My.Settings.settTopicHomeTopicText & vbLf & "Map: " & My.Settings.settTopicHomeMapName
                ' The ribbon tooltip uses vbLf while the task pane tooltip uses vbCrLf.
                FrmTaskPaneMap2.ToolTip1.SetToolTip(FrmTaskPaneMap2.btnHomeTopic, "Topic: " & My.Settings.settTopicHomeTopicText & vbCrLf & "Map: " & My.Settings.settTopicHomeMapName)
            Else
                cmd_MapHomeTopicMain.ToolTip = "Sets the current Topic as the Home Topic for quick navigation" & vbLf & "Set Home Topic"
                FrmTaskPaneMap2.ToolTip1.SetToolTip(FrmTaskPaneMap2.btnHomeTopic, "Home Topic:" & vbCrLf & vbCrLf & "Sets the current Topic as the Home Topic for quick navigation")
            End If

            ' While a home topic is stored, the button is always enabled and checked, so a click
            ' always navigates.
            If My.Settings.settTopicHomeSet Then
                pChecked = True
                pEnabled = True
            ElseIf My.Settings.settTopicHomeSet = False Then
                pChecked = False
                If OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then
                    With OMapMm.ActiveDocument
                        If Not .Selection.IsEmpty Then
                            If .Selection.PrimaryObject.Type <> MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                                pEnabled = False
                            Else
                                pEnabled = True
                            End If
                        End If
                    End With
                End If
            End If
        Else
            cmd_MapHomeTopicMain.VisibleInRibbon = False
        End If
    End Sub

    ''' <summary>
    ''' All five home settings are reset together. With settTopicHomeSet False, the next main click
    ''' stores a new home topic instead of navigating.
    ''' </summary>
    Public Shared Sub cMapHomeTopicClear_Click() Handles cmd_MapHomeTopicClear.Click
        My.Settings.settTopicHomeSet = False
        My.Settings.settTopicHomeMapPath = ""
        My.Settings.settTopicHomeTopicGUID = ""
        My.Settings.settTopicHomeMapName = ""
        My.Settings.settTopicHomeTopicText = ""
        My.Settings.Save()
        FrmTaskPaneMap2.btnHomeTopic.BackColor = Color.FromName("ControlLightLight")
    End Sub

    ''' <summary>
    ''' The clear command is enabled only while a home topic is stored.
    ''' </summary>
    Public Shared Sub cMapHomeTopicClear_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapHomeTopicClear.UpdateState
        If My.Settings.settTopicHomeSet Then
            pChecked = True
            pEnabled = True
        ElseIf My.Settings.settTopicHomeSet = False Then
            pChecked = False
            pEnabled = False
        End If
    End Sub

#End Region

#Region " Map Hyperlinks to Attachments"
    ''' <summary>
    ''' Copies each local file hyperlink of the selected topics into an attachment and can then
    ''' remove the hyperlinks. The first web link or missing file stops the whole run. Attachments
    ''' already added to earlier topics stay in place.
    ''' </summary>
    Public Shared Sub cMapHyperlinksToAttachments_Click() Handles cmd_MapHyperlinksToAttachments.Click

        Dim oDoc As MindManager.Interop.Document
        Dim oTopic As MindManager.Interop.Topic
        Dim strFile As String
        Dim MsgString As String
        Dim b As Boolean = True
        Dim objRemoveTopic As New ArrayList

        Try

            oDoc = OMapMm.ActiveDocument
            strFile = ""


            MsgString = "Would you like to keep the existing Hyperlink(s)?"

            ' The question is asked before the selection is checked, so it also appears when
            ' nothing is selected.
            If MsgBox(MsgString, vbYesNo, "Hyperlink to Attachment - Keep Existing Links") = vbYes Then
                b = True
            Else
                b = False
            End If

            If oDoc.Selection.IsEmpty Then
                MsgBox("You have not selected a valid Topic.", vbExclamation + vbOKOnly, "Hyperlink to Attachment - No Topic Selected")
                Exit Sub
            End If

            For Each oTopic In oDoc.Selection.OfType(Of MindManager.Interop.Topic)()
                If oTopic.HasHyperlink Then
                    For Each oHyperlink As MindManager.Interop.Hyperlink In oTopic.Hyperlinks
                        ' The test looks for these markers anywhere in the address, not only at
                        ' its start.
                        If oHyperlink.Address.ToString.Contains("http://") Or oHyperlink.Address.ToString.Contains("https://") Or oHyperlink.Address.ToString.Contains("ftp.") Then
                            MsgBox("You must select a local file. Web server files are not supported.", vbExclamation + vbOKOnly, "Hyperlink to Attachment - Web Based File Detected")
                            Exit Sub
                        Else
                            ' Absolute is set before Address is read, so the path handed to
                            ' FileInfo is the absolute form.
                            oHyperlink.Absolute = True
                            strFile = oHyperlink.Address
                        End If
                        ' see if the file exists
                        Dim fInfo As New IO.FileInfo(strFile)
                        If fInfo.Exists Then
                            oTopic.Attachments.Add(strFile)
                            If b = False Then
                                ' A topic with several links is added once per link. The
                                ' duplicates do no harm, because the removal loop stops as soon as
                                ' Count reaches 0.
                                objRemoveTopic.Add(oTopic)
                            End If
                        Else
                            MsgBox("The file cannot be found. Check that the file exists.", vbExclamation + vbOKOnly, "Hyperlink to Attachment - File Not Found")
                            Exit Sub
                        End If
                    Next

                    ' Links are removed only after the loop over this topic's Hyperlinks has
                    ' finished, so that collection is not changed while it is being enumerated.
                    ' objRemoveTopic is never cleared, so topics from earlier passes are visited
                    ' again, but they have no links left.
                    For Each otopic2 As MindManager.Interop.Topic In objRemoveTopic
                        While otopic2.Hyperlinks.Count > 0
                            ' The collection is 1-based. Deleting item 1 again and again empties
                            ' it.
                            otopic2.Hyperlinks.Item(1).Delete()
                        End While
                    Next

                End If
            Next

        Catch ex As Exception
            ' An error ends the run with a message. Changes made before it are not undone.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The command is enabled only when the primary selected topic has a hyperlink. The hyperlinks
    ''' of other selected topics are not checked here.
    ''' </summary>
    Public Shared Sub cMapHyperlinksToAttachments_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapHyperlinksToAttachments.UpdateState
        If My.Settings.Link2AttachmentEnabled Then
            cmd_MapHyperlinksToAttachments.VisibleInRibbon = True
            pChecked = False
            If OMapMm.Documents.Count > 0 And OMapMm.ActiveDocument IsNot Nothing Then
                With OMapMm.ActiveDocument
                    Dim sel As MindManager.Interop.Topic
                    sel = .Selection.PrimaryTopic
                    If Not .Selection.IsEmpty Then
                        If .Selection.PrimaryObject.Type <> MindManager.Interop.MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                            pEnabled = False
                        Else
                            If sel.HasHyperlink Then
                                pEnabled = True
                            Else
                                pEnabled = False
                            End If
                        End If
                    End If
                End With
            End If
        Else
            cmd_MapHyperlinksToAttachments.VisibleInRibbon = False
        End If
    End Sub
#End Region

#End Region

End Class
