Module M_TopicPrefix


    'function used with the Prefix dialog in the level menu, for more details refer to that function
    'interate through the selection anme them in order of the prefix

    Public Sub InitiateTopicPrefix(ByVal sPrefixText As String, ByVal cboStyle As Integer, ByVal iNumberOfTopics As Integer, ByVal cbxSelection As CheckState)
        ' cboStyle picks the counter: 0 upper letters, 1 lower letters, 2 integers, 3 tenths, 4
        ' hundredths, 5 lower Roman, 6 upper Roman. Any other value changes nothing. Every "%%" in
        ' sPrefixText is replaced by the counter, and the counter restarts at its first value on
        ' each call.
        Dim MDoc As Mindjet.MindManager.Interop.Document = Connect.OMapMm.ActiveDocument
        Dim MTopic As Mindjet.MindManager.Interop.Topic
        Dim iStyleSelection As Integer
        Dim sNewTopicName As String
        Dim sOriginalTopicText As String

        iStyleSelection = cboStyle

        Select Case iStyleSelection
            Case 0
                Dim sCurrentChar As String = "A"
                Dim sTopicPrefixText As String
                'For Each topic In the selection
                If cbxSelection = CheckState.Unchecked Then
                    ' Unchecked: adds iNumberOfTopics new subtopics under the primary topic, each
                    ' named by the prefix alone. Zero or a negative count adds none.
                    MTopic = MDoc.Selection.PrimaryTopic
                    For i1 = 1 To iNumberOfTopics
                        sTopicPrefixText = sPrefixText.Replace("%%", sCurrentChar)
                        MTopic.AddSubTopic(sTopicPrefixText)
                        sCurrentChar = Chr(Asc(sCurrentChar) + 1)
                    Next
                Else
                    ' Checked: prepends the prefix to each selected topic in the order the
                    ' selection yields them, ignoring iNumberOfTopics. Indeterminate changes
                    ' nothing.
                    If cbxSelection = CheckState.Checked Then
                        For Each MTopic In MDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                            sTopicPrefixText = sPrefixText.Replace("%%", sCurrentChar)
                            sOriginalTopicText = MTopic.Text
                            MTopic.Text = sTopicPrefixText & sOriginalTopicText
                            sCurrentChar = Chr(Asc(sCurrentChar) + 1)
                        Next
                    End If
                End If

            Case 1
                Dim sCurrentChar As String = "a"
                Dim sTopicPrefixText As String
                'For Each topic In the selection
                If cbxSelection = CheckState.Unchecked Then
                    MTopic = MDoc.Selection.PrimaryTopic
                    For i1 = 1 To iNumberOfTopics
                        sTopicPrefixText = sPrefixText.Replace("%%", sCurrentChar)
                        MTopic.AddSubTopic(sTopicPrefixText)
                        sCurrentChar = Chr(Asc(sCurrentChar) + 1)
                    Next
                Else
                    If cbxSelection = CheckState.Checked Then
                        For Each MTopic In MDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                            sTopicPrefixText = sPrefixText.Replace("%%", sCurrentChar)
                            sOriginalTopicText = MTopic.Text
                            MTopic.Text = sTopicPrefixText & sOriginalTopicText
                            sCurrentChar = Chr(Asc(sCurrentChar) + 1)
                        Next
                    End If
                End If

            Case 2
                Dim iCurrentInt As Integer = 1
                Dim sTopicPrefixText As String
                'For Each topic In the selection
                If cbxSelection = CheckState.Unchecked Then
                    MTopic = MDoc.Selection.PrimaryTopic
                    For i1 = 1 To iNumberOfTopics
                        sTopicPrefixText = sPrefixText.Replace("%%", iCurrentInt.ToString)
                        MTopic.AddSubTopic(sTopicPrefixText)
                        iCurrentInt = iCurrentInt + 1
                    Next
                Else
                    If cbxSelection = CheckState.Checked Then
                        For Each MTopic In MDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                            sTopicPrefixText = sPrefixText.Replace("%%", iCurrentInt.ToString)
                            sOriginalTopicText = MTopic.Text
                            MTopic.Text = sTopicPrefixText & sOriginalTopicText
                            iCurrentInt = iCurrentInt + 1
                        Next
                    End If
                End If

            Case 3
                Dim dCurrentDoub As Double = 0.1
                Dim sTopicPrefixText As String
                'For Each topic In the selection
                If cbxSelection = CheckState.Unchecked Then
                    MTopic = MDoc.Selection.PrimaryTopic
                    For i1 = 1 To iNumberOfTopics
                        ' TrimStart drops the leading zero, so 0.1 gives ".1" and 0.2 gives
                        ' ".2". The separator follows the current culture. Repeated adding stores
                        ' 0.30000000000000004, but the default 15-digit formatting still shows
                        ' "0.3".
                        sTopicPrefixText = sPrefixText.Replace("%%", dCurrentDoub.ToString.TrimStart("0"c))
                        MTopic.AddSubTopic(sTopicPrefixText)
                        dCurrentDoub = dCurrentDoub + 0.1
                    Next
                Else
                    If cbxSelection = CheckState.Checked Then
                        For Each MTopic In MDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                            sTopicPrefixText = sPrefixText.Replace("%%", dCurrentDoub.ToString.TrimStart("0"c))
                            sOriginalTopicText = MTopic.Text
                            MTopic.Text = sTopicPrefixText & sOriginalTopicText
                            dCurrentDoub = dCurrentDoub + 0.1
                        Next
                    End If
                End If

            Case 4
                Dim dCurrentDoub As Double = 0.01
                Dim sTopicPrefixText As String
                'For Each topic In the selection
                If cbxSelection = CheckState.Unchecked Then
                    MTopic = MDoc.Selection.PrimaryTopic
                    For i1 = 1 To iNumberOfTopics
                        ' Same as the tenths case with a 0.01 step, so 0.01 gives ".01" and 0.02
                        ' gives ".02".
                        sTopicPrefixText = sPrefixText.Replace("%%", dCurrentDoub.ToString.TrimStart("0"c))
                        MTopic.AddSubTopic(sTopicPrefixText)
                        dCurrentDoub = dCurrentDoub + 0.01
                    Next
                Else
                    If cbxSelection = CheckState.Checked Then
                        For Each MTopic In MDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                            sTopicPrefixText = sPrefixText.Replace("%%", dCurrentDoub.ToString.TrimStart("0"c))
                            sOriginalTopicText = MTopic.Text
                            MTopic.Text = sTopicPrefixText & sOriginalTopicText
                            dCurrentDoub = dCurrentDoub + 0.01
                        Next
                    End If
                End If

            Case 5
                Dim iCurrentInt As Integer = 1
                Dim sTopicPrefixText As String
                'For Each topic In the selection
                If cbxSelection = CheckState.Unchecked Then
                    MTopic = MDoc.Selection.PrimaryTopic
                    For i1 = 1 To iNumberOfTopics
                        ' FormatRoman returns upper case, so lower-casing gives "i", "ii", "iii".
                        sTopicPrefixText = sPrefixText.Replace("%%", FormatRoman(iCurrentInt).ToLower)
                        MTopic.AddSubTopic(sTopicPrefixText)
                        iCurrentInt = iCurrentInt + 1
                    Next
                Else
                    If cbxSelection = CheckState.Checked Then
                        For Each MTopic In MDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                            sTopicPrefixText = sPrefixText.Replace("%%", FormatRoman(iCurrentInt).ToLower)
                            sOriginalTopicText = MTopic.Text
                            MTopic.Text = sTopicPrefixText & sOriginalTopicText
                            iCurrentInt = iCurrentInt + 1
                        Next
                    End If
                End If

            Case 6
                Dim iCurrentInt As Integer = 1
                Dim sTopicPrefixText As String
                'For Each topic In the selection
                If cbxSelection = CheckState.Unchecked Then
                    MTopic = MDoc.Selection.PrimaryTopic
                    For i1 = 1 To iNumberOfTopics
                        sTopicPrefixText = sPrefixText.Replace("%%", FormatRoman(iCurrentInt).ToUpper)
                        MTopic.AddSubTopic(sTopicPrefixText)
                        iCurrentInt = iCurrentInt + 1
                    Next
                Else
                    If cbxSelection = CheckState.Checked Then
                        For Each MTopic In MDoc.Selection.OfType(Of Mindjet.MindManager.Interop.Topic)()
                            sTopicPrefixText = sPrefixText.Replace("%%", FormatRoman(iCurrentInt).ToUpper)
                            sOriginalTopicText = MTopic.Text
                            MTopic.Text = sTopicPrefixText & sOriginalTopicText
                            iCurrentInt = iCurrentInt + 1
                        Next
                    End If
                End If
        End Select

    End Sub

    'this function simply was taken from online (link listed below) and simply converts the return int to a roman numeral
    'https://support.microsoft.com/en-us/kb/2947730
    Private Function FormatRoman(ByVal n As Integer) As String
        ' Builds the numeral from the lowest digit up, prepending each digit's letters. For 1994
        ' the units give IV, the tens XCIV, the hundreds CMXCIV, and the leftover 1 adds M for
        ' MCMXCIV. Zero returns "0" and a negative value gets a leading minus.
        Dim sn, tn, u As Integer
        Dim Roman As String

        'we have no Roman numeral for zero
        If n = 0 Then Return "0"

        'first, ignore any sign, just save it for later
        sn = Math.Abs(n)

        'we need a place to build the output
        Roman = ""
        'pick off the digits one by one, starting with the low-order one
        tn = 1 'position of the numeral for this power of ten
        ' tn is a 1-based position in "IVXLCDM": tn is the one of the current power, tn + 1 its
        ' five and tn + 2 the next power's one. The values 1, 3 and 5 cover units, tens and
        ' hundreds.
        Do
            u = sn Mod 10
            sn \= 10 'remove that digit

            Select Case u
                Case 0 To 3
                    'repeat the one of this digit
                    Roman = Roman.PadLeft(u + Len(Roman), Mid("IVXLCDM", tn, 1))
                Case 4
                    'need IV not IIII
                    Roman = Mid("IVXLCDM", tn, 2) & Roman
                Case 5 To 8
                    'the five of this digit followed by the ones
                    Roman = Mid("IVXLCDM", tn + 1, 1) _
                            & Roman.PadLeft(u - 5 + Len(Roman), Mid("IVXLCDM", tn, 1))
                Case 9
                    'one before the next power: IX, XC, CM
                    Roman = Mid("IVXLCDM", tn, 1) & Mid("IVXLCDM", tn + 2, 1) _
                            & Roman
            End Select

            ' After three passes sn holds the thousands, written only as repeated M with no upper
            ' limit, so 4000 becomes MMMM.
            tn += 2 'next higher power of 10
        Loop While tn <= 5

        'whatever is left are the thousands, written as M
        Roman = Roman.PadLeft(sn + Len(Roman), "M"c)
        'Return the Roman equivalent of the positive number
        'with a '-' sign before it.
        If n < 0 Then Roman = "-" & Roman

        'return our best work
        Return Roman

    End Function

End Module
