' A dialog that edits the web search settings of the primary selected topic in the active
' MindManager map. The constructor stores the active document and topic in shared fields of
' m_GoogleWebSearch. It then fills the controls either from attributes saved earlier under
' s_CustomAttributeUri or from the topic's own text. Clicking the search button writes each
' setting back to those topic attributes and copies it into the shared fields, including a
' dateRestrict query fragment built from the period controls. The constructor must run first,
' because the click handler writes to the topic it stored.
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Mindjet.MindManager.Interop


Namespace Capabilities.GoogleSearchPlus
Public Class frm_GoogleWebSearch

#Region "Form Open & Close Animation"
    Private _myAnimator As New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, FormAnimator.AnimationDirection.Up, 250)
#End Region

    Public Sub New()

        InitializeComponent()

        ' The map and topic are kept in shared fields so the click handler writes to this topic
        ' even if the selection changes while the dialog is open.
        m_GoogleWebSearch.o_Map = Connect.OMapMm.ActiveDocument
        m_GoogleWebSearch.o_Topic = m_GoogleWebSearch.o_Map.Selection.PrimaryTopic

        ' A present namespace means settings were saved before, for example by btnSearch_Click, so
        ' they are restored and the button reads Update.
        If m_GoogleWebSearch.o_Topic.HasAttributesNamespace(m_GoogleWebSearch.s_CustomAttributeUri) = True Then

            ' Attributes are stored as strings and converted back here, so a saved value that
            ' isn't numeric or boolean makes CInt or CBool throw.
            txtSearchTerm.Text = CStr(m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).GetAttributeValue("GoogleSearchQuery"))
            NoOfResults.Value = CInt(m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).GetAttributeValue("GoogleSearchResultsNumber"))
            cbxTopicResult.Checked = CBool(m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).GetAttributeValue("GoogleSearchNewTopics"))
            cbxTextNotes.Checked = CBool(m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).GetAttributeValue("GoogleSearchTextNotes"))
            cbxDateResult.Checked = CBool(m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).GetAttributeValue("GoogleSearchDateLabel"))
            NudNoOf.Value = CInt(m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).GetAttributeValue("GoogleSearchPast"))

            ' The period unit only matters when the count is nonzero, matching
            ' NudNoOf_ValueChanged.
            If NudNoOf.Value = 0 Then
                cboResultsFrom.Enabled = False
            Else
                cboResultsFrom.Enabled = True
            End If

            cboResultsFrom.Text = CStr(m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).GetAttributeValue("GoogleSearchPastType"))
            btnSearch.Text = "Update"
        Else

            btnSearch.Text = "Search"
            ' Without saved settings, the topic text becomes the default query.
            txtSearchTerm.Text = CStr(m_GoogleWebSearch.o_Topic.Text)

            NudNoOf.Value = 0
            cboResultsFrom.Enabled = False

        End If

        progBar1.Value = My.Settings.settQuota

    End Sub

    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click

        'Add custom attributes about these search paramters
        m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchQuery", CStr(txtSearchTerm.Text))
        ' The shared term is escaped for URL use, so "a b" becomes "a%20b". This replaces the
        ' unescaped value that txtSearchTerm_TextChanged set on each keystroke.
        m_GoogleWebSearch.s_SearchTerm = Uri.EscapeDataString(txtSearchTerm.Text)

        'Number of results
        m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchResultsNumber", CStr(NoOfResults.Value))
        ' The attribute keeps the count as text, while the shared field gets an integer converted
        ' from the control's Decimal value.
        m_GoogleWebSearch.i_NumberOfResultsToReturn = Convert.ToInt32(NoOfResults.Value)

        'New topic for each result 
        If cbxTopicResult.CheckState = CheckState.Checked Then
            m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchNewTopics", "True")
            m_GoogleWebSearch.bool_TopicForEachResult = True
        Else
            m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchNewTopics", "False")
            m_GoogleWebSearch.bool_TopicForEachResult = False
        End If

        'Include Text Notes
        If cbxTextNotes.CheckState = CheckState.Checked Then
            m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchTextNotes", "True")
            m_GoogleWebSearch.bool_TopicNotes = True
        Else
            m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchTextNotes", "False")
            m_GoogleWebSearch.bool_TopicNotes = False
        End If

        'Include Date Label
        If cbxDateResult.CheckState = CheckState.Checked Then
            m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchDateLabel", "True")
            m_GoogleWebSearch.bool_DateLabel = True
        Else
            m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchDateLabel", "False")
            m_GoogleWebSearch.bool_DateLabel = False
        End If

        'Show results from past
        m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchPast", CStr(NudNoOf.Value))
        ' The unit text is saved even when the count is zero, so a later reopen restores the last
        ' chosen unit.
        m_GoogleWebSearch.o_Topic(m_GoogleWebSearch.s_CustomAttributeUri).SetAttributeValue("GoogleSearchPastType", cboResultsFrom.Text)

        If NudNoOf.Value > 0 Then

            ' For example, a count of 3 with "Week(s)" gives "&dateRestrict=w3". If the text
            ' matches none of the four cases, s_DateRestrict keeps whatever value it already had.
            Select Case cboResultsFrom.Text

                Case "Day(s)"
                    m_GoogleWebSearch.s_DateRestrict = "&dateRestrict=d" & CStr(NudNoOf.Value)

                Case "Month(s)"
                    m_GoogleWebSearch.s_DateRestrict = "&dateRestrict=m" & CStr(NudNoOf.Value)

                Case "Week(s)"
                    m_GoogleWebSearch.s_DateRestrict = "&dateRestrict=w" & CStr(NudNoOf.Value)

                Case "Year(s)"
                    m_GoogleWebSearch.s_DateRestrict = "&dateRestrict=y" & CStr(NudNoOf.Value)

            End Select

        Else
            ' A zero count clears the restriction, so no date fragment is added.
            m_GoogleWebSearch.s_DateRestrict = ""
        End If

    End Sub

    Private Sub txtSearchTerm_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSearchTerm.TextChanged
        ' This sets the raw, unescaped text, and the click handler later overwrites it with the
        ' escaped form.
        m_GoogleWebSearch.s_SearchTerm = CStr(txtSearchTerm.Text)
    End Sub

    Private Sub NudNoOf_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NudNoOf.ValueChanged
        If NudNoOf.Value = 0 Then
            cboResultsFrom.Enabled = False
        Else
            cboResultsFrom.Enabled = True
        End If
    End Sub

    Private Sub llSettings_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llSettings.LinkClicked
        ' Using disposes the settings dialog once ShowDialog returns.
        Using frm_Settings As New frm_GoogleWebSearchSettings
            frm_Settings.ShowDialog()
        End Using
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' This dialog is closed and disposed before the bundled map is opened from the Maps folder
        ' under str_MapAppPath.
        Me.Close()
        Me.Dispose()
        Connect.OMapMm.Documents.Open(String.Format("{0}\Maps\Google Search Plus.mmap", Connect.str_MapAppPath), "", True)
    End Sub

End Class
End Namespace
