Option Strict Off
Option Explicit On

Imports System.Net
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json


Namespace Capabilities.GoogleSearchPlus
''' <summary>
''' Runs a Google custom search and writes the results into the active map under the selected topic.
''' Callers set the public option fields (search term, result count, date restriction, and the
''' topic, note and date-label switches) and then call s_StartSearch. It splits the requested count
''' into pages of at most ten, sends one request per page, and reads the "items" array from each
''' JSON reply. Results go under a child topic named "Google Results", which is created on first use
''' and reused after that. They appear either as one subtopic per result or as hyperlinks and note
''' entries on that single topic. Module-level fields carry all state between pages.
''' </summary>
Public Module m_GoogleWebSearch

    ''' <summary>
    ''' These defaults are replaced from My.Settings on every page of s_StartSearch, so only the
    ''' saved settings reach the request.
    ''' </summary>
    Public s_ApiKey As String = "YOUR_GOOGLE_API_KEY"
    Public s_SearchEngineId As String = "YOUR_SEARCH_ENGINE_ID"
    Public s_CustomAttributeUri As String = "http://www.addin-vendor.example/googlesearch"

    Public o_Topic As Mindjet.MindManager.Interop.Topic
    Public o_Map As Mindjet.MindManager.Interop.Document

    ''' <summary>
    ''' This must be set before each call. s_StartSearch overwrites it with the current page size,
    ''' so afterwards it holds the size of the last page, not the requested total.
    ''' </summary>
    Public i_NumberOfResultsToReturn As Integer
    Public s_SearchTerm As String
    Public bool_TopicForEachResult As Boolean = True
    Public bool_TopicNotes As Boolean = True
    Public bool_DateLabel As Boolean = False
    Public bool_TimeLabel As Boolean = True

    Dim wr_WebRequest As HttpWebRequest
    Dim wr_WebResponse As HttpWebResponse
    Dim sr_StreamReader As System.IO.StreamReader
    Dim s_JsonResponse As String
    Public d_TodaysDate As Date
    Public i_Quota As Integer

    ''' <summary>
    ''' This is appended unescaped between the num value and "&amp;q=", so it must be empty or begin
    ''' with "&amp;" followed by a complete query parameter.
    ''' </summary>
    Public s_DateRestrict As String = ""
    ''' <summary>
    ''' Zero-based offset of the current page. It advances by 10 per page, and the request sends it
    ''' as a one-based start value (i_Start + 1).
    ''' </summary>
    Public i_Start As Integer = 0

    ''' <summary>
    ''' Number of pages still to request. The Do loop ends when it reaches zero.
    ''' </summary>
    Public i_Multiplier As Integer

    ''' <summary>
    ''' Full ten-result pages still to request. While it is positive, each page asks for exactly 10
    ''' results.
    ''' </summary>
    Public i_NumberOfTens As Integer
    Public i_NumberRemaining As Integer
    ''' <summary>
    ''' Fixed count of full pages before the last one. The last page uses it to work out the
    ''' remainder.
    ''' </summary>
    Public i_TotalOfTens As Integer
    Public i_TotalNumberOfResults As Integer

    ''' <summary>
    ''' Pages through the search results and adds each page's items to the map before requesting the
    ''' next page. The map, the selected topic and the settings are re-read for every page.
    ''' </summary>
    Public Sub s_StartSearch()

        i_Start = 0

        i_TotalNumberOfResults = i_NumberOfResultsToReturn

        If i_NumberOfResultsToReturn > 10 Then
            ' Pages are ceil(n / 10). For example, 25 gives Fix(24 / 10) + 1 = 3 pages: two full
            ' tens, then 25 - 2 * 10 = 5. A count of exactly 20 gives 2 pages, with the last page
            ' being 20 - 10 = 10.
            i_Multiplier = CInt(Fix((i_NumberOfResultsToReturn - 1) / 10)) + 1
            i_TotalOfTens = i_Multiplier - 1
            i_NumberOfTens = i_Multiplier - 1

        Else
            i_Multiplier = 1
            i_NumberOfTens = 0

        End If


        Do Until i_Multiplier = 0


            ' Page size for this pass. Full pages come first, and then the last page takes
            ' whatever remains of the total.
            If i_NumberOfTens > 0 Then
                i_NumberOfResultsToReturn = 10
            Else
                If i_TotalNumberOfResults > 10 Then
                    i_NumberOfResultsToReturn = i_TotalNumberOfResults - (i_TotalOfTens * 10)
                Else
                    i_NumberOfResultsToReturn = i_TotalNumberOfResults
                End If
            End If

            Dim l_Child As JProperty

            Cursor.Current = Cursors.WaitCursor

            ' The results are attached to the primary selected topic of whichever map is active
            ' when each page is processed.
            o_Map = Connect.OMapMm.ActiveDocument

            o_Topic = o_Map.Selection.PrimaryTopic

            s_ApiKey = My.Settings.settGoogleApiKey
            s_SearchEngineId = My.Settings.settCustomSearchEngineId

            If i_Start = 0 Then
                ' The first page omits the start parameter, which leaves the service at its first
                ' result. Later pages pass i_Start + 1, giving 11, 21 and so on.
                wr_WebRequest = CType(HttpWebRequest.Create(My.Settings.settCustomSearchUrl & "key=" & s_ApiKey & "&cx=" & s_SearchEngineId & "&num=" & i_NumberOfResultsToReturn & s_DateRestrict & "&q=" & s_SearchTerm), HttpWebRequest)
            Else
                wr_WebRequest = CType(HttpWebRequest.Create(My.Settings.settCustomSearchUrl & "key=" & s_ApiKey & "&cx=" & s_SearchEngineId & "&start=" & i_Start + 1 & "&num=" & i_NumberOfResultsToReturn & s_DateRestrict & "&q=" & s_SearchTerm), HttpWebRequest)
            End If

            wr_WebResponse = CType(wr_WebRequest.GetResponse(), HttpWebResponse)

            If wr_WebResponse.StatusCode = HttpStatusCode.OK Then
                ' Counts successful requests in the saved settings. Once the stored value reaches
                ' 100, it stops rising.
                If My.Settings.settQuota < 100 Then
                    My.Settings.settQuota = My.Settings.settQuota + 1
                    My.Settings.Save()
                End If
            Else
                MsgBox("There was a problem accessing the Google API. Please check your quota has not been exhausted!", MsgBoxStyle.Exclamation, "Google Search Plus Error")
            End If

            sr_StreamReader = New System.IO.StreamReader(wr_WebResponse.GetResponseStream())

            s_JsonResponse = sr_StreamReader.ReadToEnd()

            ' The root object's children are its properties. Because Option Strict is off, each
            ' one is cast implicitly to JProperty in the loop below, and only the "items" property
            ' is acted on.
            Dim jto_RootToken As List(Of JToken) = JObject.Parse(s_JsonResponse).Children().ToList

            For Each l_Child In jto_RootToken

                l_Child.CreateReader()

                Select Case l_Child.Name
                    Case "items"

                        ' Chooses the layout. In one layout each result becomes its own subtopic
                        ' with a hyperlink. In the other, all links and notes collect on the
                        ' single "Google Results" topic.
                        If bool_TopicForEachResult = True Then

                            Dim subs As Mindjet.MindManager.Interop.Topic = Nothing
                            Dim subs2 As Mindjet.MindManager.Interop.Topic = Nothing

                            Dim b_GoogleStarter As Boolean = False

                            ' Finds an existing container by exact text match. The first matching
                            ' direct child wins, so results from later searches join the same
                            ' container.
                            If o_Topic.SubTopics(False).Count > 0 Then
                                For Each o_SubTopic As Mindjet.MindManager.Interop.Topic In o_Topic.SubTopics(False)
                                    If o_SubTopic.Text = "Google Results" Then
                                        b_GoogleStarter = True
                                        subs = o_SubTopic
                                        Exit For
                                    End If
                                Next
                            End If

                            If b_GoogleStarter = True Then

                                Dim p_List As New ArrayList

                                For Each x_Result As JObject In l_Child.Values()

                                    ' Skips results whose title already exists as a child of the
                                    ' container. The check covers only existing children, so two
                                    ' results in one reply with the same title are both added.
                                    If Not (From o_SubTopic As Mindjet.MindManager.Interop.Topic In subs.SubTopics(False) Where o_SubTopic.Text = CStr(x_Result("title"))).Any Then
                                        p_List.Add(x_Result)
                                    End If

                                Next

                                For Each result In p_List

                                    subs2 = subs.AddSubTopic(result("title"))
                                    subs2.Hyperlinks.AddHyperlink(result("link"))

                                    If bool_DateLabel = True Then
                                        Dim b_MarkerFound As Boolean = False

                                        ' The date label must exist as a marker in the shared
                                        ' marker group before topics use it. The check on existing
                                        ' labels stops a second marker being added for the same
                                        ' day. The label text uses the current culture's short
                                        ' date format.
                                        If Connect.mkrgr_GoogleMapMarkerGroup.Count > 0 Then
                                            If (From x_Marker As Mindjet.MindManager.Interop.MapMarker In Connect.mkrgr_GoogleMapMarkerGroup Where x_Marker.Label = "Returned on: " & Date.Now.ToShortDateString).Any Then
                                                b_MarkerFound = True
                                            End If
                                        End If

                                        If b_MarkerFound = False Then
                                            Connect.mkrgr_GoogleMapMarkerGroup.AddTextLabelMarker("Returned on: " & Date.Now.ToShortDateString)
                                        End If

                                        subs2.TextLabels.AddTextLabel("Returned on: " & Date.Now.ToShortDateString, True)

                                    End If

                                    If bool_TopicNotes = True Then
                                        Dim s_NoteText As String = result("snippet")
                                        ' Line feeds in the snippet become spaces, so the snippet
                                        ' sits on one line before the link that follows it.
                                        s_NoteText = s_NoteText.Replace(ControlChars.Lf, " ")

                                        subs2.Notes.Insert(s_NoteText & ControlChars.NewLine)

                                        subs2.Notes.InsertTextHyperlink(result("link"), result("link").ToString, "")
                                        subs2.Notes.Commit()
                                    End If

                                Next

                            Else

                                ' Creates the container on first use, with an icon from the
                                ' add-in's Images folder sized to 4.25 in both dimensions.
                                subs = o_Topic.AddSubTopic("Google Results")
                                subs.CreateImage(Connect.str_MapAppPath & "\Images\Google.ico")
                                subs.Image.Height = 4.25
                                subs.Image.Width = 4.25

                                For Each x_Result As JObject In l_Child.Values()

                                    subs2 = subs.AddSubTopic(CStr(x_Result("title")))
                                    subs2.Hyperlinks.AddHyperlink(CStr(x_Result("link")))

                                    If bool_DateLabel = True Then
                                        Dim b_MarkerFound As Boolean = False

                                        ' If reading the marker group fails, the exception text is
                                        ' shown and b_MarkerFound stays False, so a new marker is
                                        ' still added.
                                        Try
                                            If Connect.mkrgr_GoogleMapMarkerGroup.Count > 0 Then
                                                If (From x_Marker As Mindjet.MindManager.Interop.MapMarker In Connect.mkrgr_GoogleMapMarkerGroup Where x_Marker.Label = "Returned on: " & Date.Now.ToShortDateString).Any Then
                                                    b_MarkerFound = True
                                                End If
                                            End If
                                        Catch ex As Exception
                                            MsgBox(ex.ToString)
                                        End Try

                                        If b_MarkerFound = False Then
                                            Connect.mkrgr_GoogleMapMarkerGroup.AddTextLabelMarker("Returned on: " & Date.Now.ToShortDateString)
                                        End If

                                        subs2.TextLabels.AddTextLabel("Returned on: " & Date.Now.ToShortDateString, True)

                                    End If

                                    If bool_TopicNotes = True Then
                                        Dim s_NoteText As String = CStr(x_Result("snippet"))
                                        s_NoteText = s_NoteText.Replace(ControlChars.Lf, " ")

                                        subs2.Notes.Insert(s_NoteText & ControlChars.NewLine)

                                        subs2.Notes.InsertTextHyperlink(CStr(x_Result("link")), x_Result("link").ToString, "")
                                        subs2.Notes.Commit()
                                    End If

                                Next
                            End If

                        Else


                            Dim subs As Mindjet.MindManager.Interop.Topic = Nothing
                            Dim subs2 As Mindjet.MindManager.Interop.Topic = Nothing

                            Dim b_GoogleStarter As Boolean = False

                            If o_Topic.SubTopics(False).Count > 0 Then
                                For Each o_SubTopic As Mindjet.MindManager.Interop.Topic In o_Topic.SubTopics(False)
                                    If o_SubTopic.Text = "Google Results" Then
                                        b_GoogleStarter = True
                                        subs = o_SubTopic
                                        Exit For
                                    End If
                                Next
                            End If


                            If b_GoogleStarter = True Then

                                Dim p_List As New ArrayList

                                For Each x_Result As JObject In l_Child.Values()

                                    ' In single-topic mode, duplicates are detected by link
                                    ' address against the container's hyperlinks rather than by
                                    ' title.
                                    If (From o_HyperLink As Mindjet.MindManager.Interop.Hyperlink In subs.Hyperlinks Where o_HyperLink.Address = CStr(x_Result("link"))).Any Then

                                    Else
                                        p_List.Add(x_Result)
                                    End If

                                Next

                                For Each result In p_List
                                    subs.Hyperlinks.AddHyperlink(result("link"))

                                    If bool_TopicNotes = True Then


                                        Dim s_NoteText As String = result("snippet")
                                        s_NoteText = s_NoteText.Replace(ControlChars.Lf, " ")

                                        ' Each result's note entry runs: title, line break,
                                        ' snippet, link, line break, "<----- END ----->"
                                        ' separator, line break. Entries are appended in reply
                                        ' order.
                                        subs.Notes.Insert(result("title"))
                                        subs.Notes.Insert(vbNewLine)

                                        subs.Notes.Insert(s_NoteText & ControlChars.NewLine)
                                        subs.Notes.InsertTextHyperlink(result("link"), result("link").ToString, "")

                                        subs.Notes.Insert(vbNewLine)
                                        subs.Notes.Insert("<----- END ----->")
                                        subs.Notes.Insert(vbNewLine)


                                        subs.Notes.Commit()

                                    End If

                                Next

                                ' The date label goes on the container once per page, after the
                                ' results. It is added even when every result on the page was a
                                ' duplicate.
                                If bool_DateLabel = True Then
                                    Dim b_MarkerFound As Boolean = False

                                    Try
                                        If Connect.mkrgr_GoogleMapMarkerGroup.Count > 0 Then
                                            If (From x_Marker As Mindjet.MindManager.Interop.MapMarker In Connect.mkrgr_GoogleMapMarkerGroup Where x_Marker.Label = "Returned on: " & Date.Now.ToShortDateString).Any Then
                                                b_MarkerFound = True
                                            End If
                                        End If
                                    Catch ex As Exception
                                        MsgBox(ex.ToString)
                                    End Try

                                    If b_MarkerFound = False Then
                                        Connect.mkrgr_GoogleMapMarkerGroup.AddTextLabelMarker("Returned on: " & Date.Now.ToShortDateString)
                                    End If

                                    subs.TextLabels.AddTextLabel("Returned on: " & Date.Now.ToShortDateString, True)

                                End If


                            Else

                                ' A new container receives every result on the page without a
                                ' duplicate check, because it starts with no hyperlinks.
                                subs = o_Topic.AddSubTopic("Google Results")
                                subs.CreateImage(Connect.str_MapAppPath & "\Images\Google.ico")
                                subs.Image.Height = 4.25
                                subs.Image.Width = 4.25

                                For Each x_Result As JObject In l_Child.Values()

                                    subs.Hyperlinks.AddHyperlink(CStr(x_Result("link")))

                                    If bool_TopicNotes = True Then
                                        Dim s_NoteText As String = CStr(x_Result("snippet"))
                                        s_NoteText = s_NoteText.Replace(ControlChars.Lf, " ")

                                        subs.Notes.Insert(CStr(x_Result("title")))
                                        subs.Notes.Insert(vbNewLine)

                                        subs.Notes.Insert(s_NoteText & ControlChars.NewLine)
                                        subs.Notes.InsertTextHyperlink(CStr(x_Result("link")), x_Result("link").ToString, "")

                                        subs.Notes.Insert(vbNewLine)
                                        subs.Notes.Insert("<----- END ----->")
                                        subs.Notes.Insert(vbNewLine)

                                        subs.Notes.Commit()

                                    End If

                                Next

                                If bool_DateLabel = True Then
                                    Dim b_MarkerFound As Boolean = False

                                    Try
                                        If Connect.mkrgr_GoogleMapMarkerGroup.Count > 0 Then
                                            If (From x_Marker As Mindjet.MindManager.Interop.MapMarker In Connect.mkrgr_GoogleMapMarkerGroup Where x_Marker.Label = "Returned on: " & Date.Now.ToShortDateString).Any Then
                                                b_MarkerFound = True
                                            End If
                                        End If
                                    Catch ex As Exception
                                        MsgBox(ex.ToString)
                                    End Try

                                    If b_MarkerFound = False Then
                                        Connect.mkrgr_GoogleMapMarkerGroup.AddTextLabelMarker("Returned on: " & Date.Now.ToShortDateString)
                                    End If

                                    subs.TextLabels.AddTextLabel("Returned on: " & Date.Now.ToShortDateString, True)

                                End If

                            End If

                        End If


                End Select

            Next

            ' The references are cleared after each page and re-read at the start of the next one.
            o_Map = Nothing
            o_Topic = Nothing

            Cursor.Current = Cursors.Default


            ' All three counters move together. Paging ends when i_Multiplier hits zero, and
            ' i_Start moves to the next block of ten.
            i_Multiplier = i_Multiplier - 1
            i_NumberOfTens = i_NumberOfTens - 1
            i_Start = i_Start + 10

        Loop

    End Sub

End Module
End Namespace
