' Ribbon command handlers for a MindManager add-in, all shared members of Connect that act on the
' host through OMapMm. Five link buttons dispatch a stored target by its type: to the embedded
' browser, the xdg-open launcher, the host's document opener or its macro runner. A favourites
' button fires the first link marked as default. UpdateState handlers set enablement and ribbon
' visibility from settings and the open documents. The topic shader stores a shade percentage and
' direction in shared fields, then starts a topic finder from each selected topic; the finder's
' TopicFound handler reads those fields to recolour topics. The sweep commands run per-topic
' routines over the selection inside a named transaction wrapper.
Imports System.Resources
Imports Mindjet.MindManager.Interop
Imports Microsoft.Win32
Imports System.IO
Imports MapLibrary.MapLibrary
Imports Syncfusion.Windows.Forms
Imports MAPforMindManager.Forms
Imports MAPforMindManager.Capabilities.OutMap
Imports System.Windows
Imports System.Windows.Forms


Partial Public Class Connect

#Region "Property Declarations"
    'Declare PUBLIC variables

#End Region


    ''' <summary>
    ''' Handles the second link button, using the myLink2Type, myLink2Target and myLink2external
    ''' settings. Any exception from the chosen branch is shown in a message box instead of reaching
    ''' the host.
    ''' </summary>
    Public Shared Sub _cmdMyLink2_Click() Handles cmd_MyLink2.Click
        Try
            ' Type values are matched exactly. Any other value, including an empty one, does
            ' nothing. A "url" link opens in the embedded browser window unless it is marked
            ' external, in which case it goes to the desktop opener like files; maps open in the host.
            Select Case My.Settings.myLink2Type
                Case "url"
                    If My.Settings.myLink2external = False Then
                        OpenBpLink(My.Settings.myLink2Target)
                    Else
                        ' The target is wrapped in literal double quotes so that a path or URL
                        ' containing spaces reaches xdg-open as one argument. For example, My
                        ' Map.pdf is passed as "My Map.pdf".
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink2Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink2Target & """")
                Case "map"
                    ' The target is handed to the host unchanged, so it must be a path the host
                    ' can open as a map.
                    OMapMm.Documents.Open(My.Settings.myLink2Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink2Target)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same dispatch as the second link button, but reads the myLink3 settings.
    ''' </summary>
    Public Shared Sub _cmdMyLink3_Click() Handles cmd_MyLink3.Click
        Try
            Select Case My.Settings.myLink3Type
                Case "url"
                    If My.Settings.myLink3external = False Then
                        OpenBpLink(My.Settings.myLink3Target)
                    Else
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink3Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink3Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.myLink3Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink3Target)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same dispatch as the second link button, but reads the myLink4 settings.
    ''' </summary>
    Public Shared Sub _cmdMyLink4_Click() Handles cmd_MyLink4.Click
        Try
            Select Case My.Settings.myLink4Type
                Case "url"
                    If My.Settings.myLink4external = False Then
                        OpenBpLink(My.Settings.myLink4Target)
                    Else
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink4Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink4Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.myLink4Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink4Target)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same dispatch as the second link button, but reads the myLink5 settings.
    ''' </summary>
    Public Shared Sub _cmdMyLink5_Click() Handles cmd_MyLink5.Click
        Try

            Select Case My.Settings.myLink5Type
                Case "url"
                    If My.Settings.myLink5external = False Then
                        OpenBpLink(My.Settings.myLink5Target)
                    Else
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink5Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink5Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.myLink5Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink5Target)
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the default flags of links 1 to 5 in order and dispatches only the first one that is
    ''' set. If links 2 and 4 are both marked, only link 2 runs. If none is marked, the click does
    ''' nothing. This method has no Try block, so an exception from any branch is not caught here.
    ''' </summary>
    Public Shared Sub _cmdMapFavsMain_Click() Handles cmd_MapFavsMain.Click
        If My.Settings.myLink1Default Then
            Select Case My.Settings.myLink1Type
                Case "url"
                    If My.Settings.myLink1external = False Then
                        OpenBpLink(My.Settings.myLink1Target)
                    Else
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink1Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink1Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.myLink1Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink1Target)
            End Select
            ' Leaving here keeps any later link that is also marked default from firing on the
            ' same click.
            Exit Sub
        End If
        If My.Settings.myLink2Default Then
            Select Case My.Settings.myLink2Type
                Case "url"
                    If My.Settings.myLink2external = False Then
                        OpenBpLink(My.Settings.myLink2Target)
                    Else
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink2Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink2Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.myLink2Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink2Target)
            End Select
            Exit Sub
        End If

        If My.Settings.myLink3Default Then
            Select Case My.Settings.myLink3Type
                Case "url"
                    If My.Settings.myLink3external = False Then
                        OpenBpLink(My.Settings.myLink3Target)
                    Else
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink3Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink3Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.myLink3Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink3Target)
            End Select
            Exit Sub
        End If
        If My.Settings.myLink4Default Then
            Select Case My.Settings.myLink4Type
                Case "url"
                    If My.Settings.myLink4external = False Then
                        OpenBpLink(My.Settings.myLink4Target)
                    Else
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink4Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink4Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.myLink4Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink4Target)
            End Select
            Exit Sub
        End If
        If My.Settings.myLink5Default Then
            Select Case My.Settings.myLink5Type
                Case "url"
                    If My.Settings.myLink5external = False Then
                        OpenBpLink(My.Settings.myLink5Target)
                    Else
                        System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink5Target & """")
                    End If
                Case "file"
                    System.Diagnostics.Process.Start("xdg-open", """" & My.Settings.myLink5Target & """")
                Case "map"
                    OMapMm.Documents.Open(My.Settings.myLink5Target)
                Case "macro"
                    OMapMm.RunMacro(My.Settings.myLink5Target)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Keeps every listed web and social command enabled at all times. pChecked is left as the host
    ''' passed it.
    ''' </summary>
    Private Shared Sub default_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_BiggerplateWeb.UpdateState, cmd_BiggerplateBusMaps.UpdateState, cmd_BiggerplateEduMaps.UpdateState, cmd_BiggerplateTwitter.UpdateState, cmd_BiggerplateFacebook.UpdateState, cmd_BiggerplateUpload.UpdateState, cmd_MapsForThatWeb.UpdateState, cmd_MapsForThatBusMaps.UpdateState, cmd_MapsForThatEduMaps.UpdateState, cmd_MapsForThatTwitter.UpdateState, cmd_MapsForThatFacebook.UpdateState, cmd_MapsForThatUpload.UpdateState
        pEnabled = True
    End Sub

    ''' <summary>
    ''' Keeps the five link commands enabled whatever the settings or documents are.
    ''' </summary>
    Public Shared Sub defaultMyLink_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MyLink1.UpdateState, cmd_MyLink2.UpdateState, cmd_MyLink3.UpdateState, cmd_MyLink4.UpdateState, cmd_MyLink5.UpdateState
        pEnabled = True
    End Sub

    ''' <summary>
    ''' Hides the favourites button when MAPFavouritesEnabled is off. In that case pEnabled is not
    ''' assigned, because the button is no longer shown in the ribbon.
    ''' </summary>
    Public Shared Sub _cmdMapFavsMain_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapFavsMain.UpdateState
        If My.Settings.MAPFavouritesEnabled Then
            cmd_MapFavsMain.VisibleInRibbon = True
            pEnabled = True
        Else
            cmd_MapFavsMain.VisibleInRibbon = False
        End If

    End Sub
    ''' <summary>
    ''' Reuses the custom MDI window titled "MAP Favourites" if the host already has one; otherwise
    ''' it adds a window that hosts brw_MapBrowser and keeps it in cmw_MapWindow. It then points the
    ''' browser at url. The title searched for must stay identical to the title passed to Add, or
    ''' each call would add another window.
    ''' </summary>
    Public Shared Sub OpenBpLink(ByRef url As String)
        Try
            ' With no custom windows there is nothing to search, so a window is added directly.
            ' Both paths end with the same Add and Activate.
            If OMapMm.CustomMdiWindows.Count > 0 Then
                Dim bFound As Boolean = False
                For Each window As CustomMdiWindow In OMapMm.CustomMdiWindows
                    ' The title is matched exactly, including case.
                    If window.Title.ToString() = "MAP Favourites" Then
                        window.Activate()
                        bFound = True
                        Exit For
                    End If
                Next
                If Not bFound Then
                    ' The browser form's window handle is passed as an Int32 so the host can embed
                    ' that form as the window's content.
                    cmw_MapWindow = OMapMm.CustomMdiWindows.Add("BPBrowserWindow", brw_MapBrowser.Handle.ToInt32, "", "MAP Favourites")
                    cmw_MapWindow.Activate()
                End If
            Else
                cmw_MapWindow = OMapMm.CustomMdiWindows.Add("BPBrowserWindow", brw_MapBrowser.Handle.ToInt32, "", "MAP Favourites")
                cmw_MapWindow.Activate()
            End If

            ' Suppressing script errors stops the browser control from raising dialogs for faulty
            ' page scripts. It is set before Navigate, so it already applies to the page being
            ' loaded.
            brw_MapBrowser.WebBrowser1.ScriptErrorsSuppressed = True
            brw_MapBrowser.WebBrowser1.Navigate(url)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This line is outside the Try, so the flag is set even when finding the window or
        ' navigating threw.
        bool_MapWindowUsed = True
    End Sub
#Region "Map Shader"
    ''' <summary>
    ''' Shows the shader dialog at the position from NewFormScreenPosition. On OK, it stores the
    ''' shade value and direction in the shared fields, then starts a finder from each selected
    ''' topic. The finder's TopicFound event drives TSTF_TopicFound, which reads those fields. For
    ''' that reason the fields must be set before Start. The form is closed and disposed on both the
    ''' OK and the cancel paths.
    ''' </summary>
    Public Shared Sub cMapMapShader_Click() Handles cmd_MapMapShader.Click
        Dim frm_TopicShader As New frmTopicShader
        frm_TopicShader.Location = Connect.NewFormScreenPosition(frm_TopicShader)

        If frm_TopicShader.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' An empty text box falls back to a shade of 20 percent.
            If frm_TopicShader.TextBox1.Text.Length = 0 Then
                dbl_topicShadeValue = 20
            Else
                ' This conversion is outside the Try, so text that is not a number throws out of
                ' the click handler instead of showing a message box.
                dbl_topicShadeValue = CType(frm_TopicShader.TextBox1.Text, Double)
            End If
            ' If neither radio button is checked, bool_topicLightDark keeps its value from the
            ' previous run.
            If frm_TopicShader.RadioButton1.Checked = True Then
                bool_topicLightDark = True
            ElseIf frm_TopicShader.RadioButton2.Checked = True Then
                bool_topicLightDark = False
            End If
            frm_TopicShader.Close()
            frm_TopicShader.Dispose()
            Try
                ' OfType keeps only Topic objects, so other objects in the selection are skipped
                ' without a cast error.
                For Each tTopicObj As Topic In OMapMm.ActiveDocument.Selection.OfType(Of Topic)()
                    ' Assigning to tf_TsTopicFinder attaches TSTF_TopicFound through its Handles
                    ' clause. Clearing the field after Stop detaches the finder before the next
                    ' selected topic gets its own.
                    tf_TsTopicFinder = tTopicObj.NewTopicFinder
                    tf_TsTopicFinder.IncludeTopicTypes = 0
                    tf_TsTopicFinder.PassCriteria = MmIteratorPassCriteria.mmIteratorPassCriteriaAll
                    tf_TsTopicFinder.IncludeHiddenTopics = False
                    tf_TsTopicFinder.Start()
                    tf_TsTopicFinder.Stop()
                    tf_TsTopicFinder = Nothing
                Next tTopicObj
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            frm_TopicShader.Close()
            frm_TopicShader.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Recolours each topic the finder reports, except selected topics, so the topic the shader
    ''' started from keeps its colour. The new fill is derived from the parent topic's fill. Only
    ''' the red component changes; alpha, green and blue are copied from the parent. A topic with no
    ''' parent makes the ParentTopic access fail, and the Catch shows that error.
    ''' </summary>
    Public Shared Sub TSTF_TopicFound(ByVal topic As Mindjet.MindManager.Interop.Topic) Handles tf_TsTopicFinder.TopicFound
        Try
            If Not (topic.IsSelected) Then
                Dim bTSColR1 As Byte
                Dim bTSColG1 As Byte
                Dim bTSColB1 As Byte
                Dim bTSColA1 As Byte
                ' True means darken relative to the parent; False means lighten.
                If bool_topicLightDark = True Then
                    ' A shade above 100 makes the darkened value negative. For example, 200 at 150
                    ' gives -100, and the conversion to Byte then throws an OverflowException,
                    ' which the Catch reports.
                    topic.ParentTopic.FillColor.GetARGB(bTSColA1, bTSColR1, bTSColG1, bTSColB1)
                    ' Darkening scales the red component down by the shade percentage of the
                    ' parent's value. For example, 200 at a shade of 20 gives 200 - (200 / 100) *
                    ' 20 = 160. The Double result is converted back to Byte on assignment.
                    bTSColR1 = bTSColR1 - ((bTSColR1 / 100) * dbl_topicShadeValue)
                    topic.FillColor.SetARGB(bTSColA1, bTSColR1, bTSColG1, bTSColB1)
                Else
                    topic.ParentTopic.FillColor.GetARGB(bTSColA1, bTSColR1, bTSColG1, bTSColB1)
                    ' Lightening scales up only while the parent's red component is more than 50
                    ' below 255. For example, 100 at 20 gives 120, while 220 fails the test and is
                    ' set to a flat 50 instead.
                    If 255 - bTSColR1 > 50 Then
                        ' Math.Min caps the result at 255 for large shades. For example, a red
                        ' value of 200 at a shade of 100 gives 400, which is capped to 255.
                        bTSColR1 = Math.Min(255, bTSColR1 + ((bTSColR1 / 100) * dbl_topicShadeValue))
                        topic.FillColor.SetARGB(bTSColA1, bTSColR1, bTSColG1, bTSColB1)
                    Else
                        bTSColR1 = 50
                        topic.FillColor.SetARGB(bTSColA1, bTSColR1, bTSColG1, bTSColB1)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Enables the shader only when a document is open and exactly one object is selected, and
    ''' hides it when TopicShaderEnabled is off. Documents.Count is tested first, so ActiveDocument
    ''' is never read while no document is open.
    ''' </summary>
    Public Shared Sub cMapMapShader_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapMapShader.UpdateState
        If My.Settings.TopicShaderEnabled Then
            cmd_MapMapShader.VisibleInRibbon = True
            If OMapMm.Documents.Count > 0 Then
                If OMapMm.ActiveDocument.Selection.Count = 1 Then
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
            cmd_MapMapShader.VisibleInRibbon = False
        End If

    End Sub
#End Region
#Region "_MaspSweep"
    ''' <summary>
    ''' Runs p_Callback_SweepMap against M_OutMap.oMap inside a transaction named "SweepMap", then
    ''' releases the wrapper with Destroy. This is the only sweep here that passes True as the third
    ''' argument to Execute; every other sweep passes False.
    ''' </summary>
    Public Shared Sub cMaspSweepMain_Click() Handles cmd_MaspSweepMain.Click
        Dim cTransactionWrapper As clsTransactionWrapper = New clsTransactionWrapper("SweepMap")
        cTransactionWrapper.Execute(M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_SweepMap), True, "", "")
        cTransactionWrapper.Destroy()
    End Sub
    ''' <summary>
    ''' Enables the map sweep whenever any document is open, with no check on the selection. It
    ''' hides the button when MapSweepEnabled is off.
    ''' </summary>
    Public Shared Sub cMaspSweepMain_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MaspSweepMain.UpdateState
        If My.Settings.MapSweepEnabled Then
            cmd_MaspSweepMain.VisibleInRibbon = True
            If OMapMm.Documents.Count > 0 Then
                pChecked = False
                pEnabled = True
            Else
                pChecked = False
                pEnabled = False
            End If
        Else
            cmd_MaspSweepMain.VisibleInRibbon = False
        End If

    End Sub
    ''' <summary>
    ''' Runs the attachment sweep on M_OutMap.oMap through the same wrapper pattern, under the
    ''' transaction name "SweepAttachments".
    ''' </summary>
    Public Shared Sub cMapSweepAttachments_Click() Handles cmd_MapSweepAttachments.Click
        Dim cTransactionWrapper As clsTransactionWrapper = New clsTransactionWrapper("SweepAttachments")
        cTransactionWrapper.Execute(M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Attachments), False, "", "")
        cTransactionWrapper.Destroy()
    End Sub
    ''' <summary>
    ''' Passes each selected topic to SweepAttachments and skips selected objects of other types.
    ''' Because the Try wraps the whole loop, the first failure stops the remaining topics and shows
    ''' its message.
    ''' </summary>
    Public Shared Sub p_Callback_Attachments(ByVal oDocument As Document)
        Try
            For Each oDocObject As DocumentObject In oDocument.Selection
                ' The type is checked before the CType, so the cast only runs on objects that
                ' really are topics.
                If oDocObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Dim oTopic As Topic = CType(oDocObject, Topic)
                    SweepAttachments(oTopic)
                End If
            Next oDocObject
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Always enabled, even with no document open, unlike the main sweep button.
    ''' </summary>
    Public Shared Sub cMapSweepAttachments_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepAttachments.UpdateState
        pEnabled = True
    End Sub

    ''' <summary>
    ''' Runs p_Callback_CallOuts under the transaction name "SweepCallOuts", using the same wrapper
    ''' pattern as the other sweeps.
    ''' </summary>
    Public Shared Sub cMapSweepCallOuts_Click() Handles cmd_MapSweepCallOuts.Click
        Dim cTransactionWrapper As clsTransactionWrapper = New clsTransactionWrapper("SweepCallOuts")
        cTransactionWrapper.Execute(M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_CallOuts), False, "", "")
        cTransactionWrapper.Destroy()
    End Sub
    ''' <summary>
    ''' Passes each selected topic to SweepCallOuts. As in the attachments callback, an exception
    ''' ends the loop early.
    ''' </summary>
    Public Shared Sub p_Callback_CallOuts(ByVal oDocument As Document)
        Try
            For Each oDocObject As DocumentObject In oDocument.Selection
                If oDocObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Dim oTopic As Topic = CType(oDocObject, Topic)
                    SweepCallOuts(oTopic)
                End If
            Next oDocObject
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Always enabled, whatever the settings or documents are.
    ''' </summary>
    Public Shared Sub cMapSweepCallOuts_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepCallOuts.UpdateState
        pEnabled = True
    End Sub

    ''' <summary>
    ''' Runs p_Callback_Formulas under the transaction name "SweepFormulas".
    ''' </summary>
    Public Shared Sub cMapSweepFormulas_Click() Handles cmd_MapSweepFormulas.Click
        Dim cTransactionWrapper As clsTransactionWrapper = New clsTransactionWrapper("SweepFormulas")
        cTransactionWrapper.Execute(M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Formulas), False, "", "")
        cTransactionWrapper.Destroy()
    End Sub
    ''' <summary>
    ''' Passes each selected topic to SweepFormulas and skips objects that are not topics. One
    ''' failure ends the loop.
    ''' </summary>
    Public Shared Sub p_Callback_Formulas(ByVal oDocument As Document)
        Try
            For Each oDocObject As DocumentObject In oDocument.Selection
                If oDocObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Dim oTopic As Topic = CType(oDocObject, Topic)
                    SweepFormulas(oTopic)
                End If
            Next oDocObject
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Always enabled, whatever the settings or documents are.
    ''' </summary>
    Public Shared Sub cMapSweepFormulas_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepFormulas.UpdateState
        pEnabled = True
    End Sub
    ''' <summary>
    ''' Runs p_Callback_Hyperlinks under the transaction name "SweepHyperlinks".
    ''' </summary>
    Public Shared Sub cMapSweepHyperlinks_Click() Handles cmd_MapSweepHyperlinks.Click
        Dim cTransactionWrapper As clsTransactionWrapper = New clsTransactionWrapper("SweepHyperlinks")
        cTransactionWrapper.Execute(M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Hyperlinks), False, "", "")
        cTransactionWrapper.Destroy()
    End Sub
    ''' <summary>
    ''' Passes each selected topic to SweepHyperlinks and skips objects that are not topics. One
    ''' failure ends the loop.
    ''' </summary>
    Public Shared Sub p_Callback_Hyperlinks(ByVal oDocument As Document)
        Try
            For Each oDocObject As DocumentObject In oDocument.Selection
                If oDocObject.Type = MmDocumentObjectType.mmDocumentObjectTypeTopic Then
                    Dim oTopic As Topic = CType(oDocObject, Topic)
                    SweepHyperlinks(oTopic)
                End If
            Next oDocObject
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Always enabled, whatever the settings or documents are.
    ''' </summary>
    Public Shared Sub cMapSweepHyperlinks_UpdateState(ByRef pEnabled As Boolean, ByRef pChecked As Boolean) Handles cmd_MapSweepHyperlinks.UpdateState
        pEnabled = True
    End Sub

    ''' <summary>
    ''' Runs p_Callback_Icons under the transaction name "SweepIcons", passing False as the third
    ''' argument like the other selection sweeps.
    ''' </summary>
    Public Shared Sub cMapSweepIcons_click() Handles cmd_MapSweepIcons.Click
        Dim cTransactionWrapper As clsTransactionWrapper = New clsTransactionWrapper("SweepIcons")
        cTransactionWrapper.Execute(M_OutMap.oMap, New clsTransactionWrapper.TransactionHandler(AddressOf p_Callback_Icons), False, "", "")
        cTransactionWrapper.Destroy()
    End Sub

#End Region
End Class
