' Runs a background sync between mind-map topics' custom properties and cells in Excel workbooks,
' showing progress in a dialog. Loading the form starts BackgroundWorker1. The worker queues
' either every Excel-linked topic or only the selected primary topic, depending on
' Connect.bool_UpdateMap. For each linked property it either pulls a numeric cell into the
' property or pushes the property into the cell, depending on Connect.bool_UpdateMapFromExcel.
' Progress updates go through Invoke, COM objects are released after use, and finishing or closing
' the form sets the dialog result.
Imports System.Runtime.InteropServices.Marshal
Imports System.ComponentModel
Imports Microsoft.Office

Namespace Forms
Partial Public Class FrmExcelSyncProgress

    ''' <summary>
    ''' Repeats ReleaseComObject until the returned reference count reaches zero, so Excel can exit
    ''' once every wrapper is gone. A non-COM object leaves the count at 0 and ends the loop after
    ''' one pass. GC.Collect runs whether or not an error was shown.
    ''' </summary>
    Private Sub ReleaseObject(obj As Object)
        Try
            Dim intReferenceCount As Integer = 0
            Do
                If Runtime.InteropServices.Marshal.IsComObject(obj) Then intReferenceCount = Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            Loop While intReferenceCount > 0
        Catch ex As Exception
            MsgBox("Error releasing object" & ex.ToString)
            obj = Nothing
        Finally
            GC.Collect() ' force final cleanup!
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, so every progress bar change is marshalled to the UI thread with
    ''' Me.Invoke.
    ''' </summary>
    Private Sub bgw_DoWOrk(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim int_count As Integer = 0
        Dim alist_topics As New ArrayList

        Dim oDoc As Mindjet.MindManager.Interop.Document = Connect.OMapMm.ActiveDocument
        Dim e_topic As Mindjet.MindManager.Interop.Topic

        ' When True, a topic is queued only if its data container holds custom properties and it
        ' carries the "cs_ExcelTopic" control strip. For example, a map of 40 topics with 3 linked
        ' ones gives a count of 3.
        If Connect.bool_UpdateMap = True Then
            For Each e_topic In oDoc.Range(Mindjet.MindManager.Interop.MmRange.mmRangeAllTopics)
                If e_topic.DataContainer.DataContainerType = Mindjet.MindManager.Interop.MmDataContainerType.mmDataContainerTypeCustomProperties Then
                    If e_topic.ContainsControlStripType("cs_ExcelTopic") = True Then
                        int_count += 1
                        alist_topics.Add(e_topic)
                    End If
                End If
            Next e_topic
        ElseIf Connect.bool_UpdateMap = False Then
            e_topic = oDoc.Selection.PrimaryTopic
            int_count += 1
            alist_topics.Add(e_topic)
        End If

        Me.Invoke(Sub() ProgressBar1.Value = 0)
        ' The maximum is the topic count, and the bar advances once per topic, not once per
        ' property.
        Me.Invoke(Sub() ProgressBar1.Maximum = int_count)

        ' One hidden Excel instance serves the whole run, but each property opens and closes its
        ' own workbook.
        Dim obj_Excel As New Microsoft.Office.Interop.Excel.Application
        obj_Excel.Visible = False
        For Each m_topic As Mindjet.MindManager.Interop.Topic In alist_topics
            Dim obj_workbook As Microsoft.Office.Interop.Excel.Workbook
            Dim obj_wsheet As Microsoft.Office.Interop.Excel.Worksheet
            For Each m_cp As Mindjet.MindManager.Interop.CustomProperty In m_topic.DataContainer.CustomProperties.CustomPropertyCollection
                ' Only properties with a matching attribute namespace (the fixed prefix plus the
                ' property's Uri) are synced; others are skipped silently.
                If m_topic.ContainsAttributesNamespace("http://www.brimevia.co.uk/MAP/ExcelProperty/" & m_cp.Uri) = True Then
                    Dim str_ExcelFilePath As String = m_topic.Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" & m_cp.Uri).GetAttributeValue("ExcelPropertyFile")
                    Dim str_ExcelSheetName As String = m_topic.Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" & m_cp.Uri).GetAttributeValue("ExcelPropertySheet")
                    Dim str_ExcelRangeName As String = m_topic.Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" & m_cp.Uri).GetAttributeValue("ExcelPropertyRange")
                    Dim str_ExcelType As String = m_topic.Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" & m_cp.Uri).GetAttributeValue("ExcelPropertyType")
                    Dim str_CurrencyType As String = m_topic.Attributes("http://www.brimevia.co.uk/MAP/ExcelProperty/" & m_cp.Uri).GetAttributeValue("ExcelCurrencyType")
                    Dim str_CurrencySymbol As String = ""

                    ' Captured before any import and used as the value written to the cell in
                    ' export mode.
                    Dim obj_Val As Object = m_cp.Value

                    If IO.File.Exists(str_ExcelFilePath) Then
                        ' Import copies a numeric cell as a Double and leaves the property alone
                        ' for non-numeric cells. A formula cell showing 10 makes the property 10
                        ' and read-only, which keeps a later export from overwriting the formula.
                        If Connect.bool_UpdateMapFromExcel = True Then
                            obj_workbook = obj_Excel.Workbooks.Open(str_ExcelFilePath)
                            obj_wsheet = obj_workbook.Worksheets(str_ExcelSheetName)
                            Dim obj_range As Microsoft.Office.Interop.Excel.Range
                            obj_range = obj_wsheet.Range(str_ExcelRangeName)
                            If IsNumeric(obj_range.Value) = True Then
                                m_cp.Value = CDbl(obj_range.Value)
                                If obj_range.HasFormula = True Then
                                    m_cp.ReadOnly = True
                                Else
                                    m_cp.ReadOnly = False
                                End If
                            End If
                            ' Releases range, sheet and workbook, inner objects first, after
                            ' closing without saving.
                            obj_workbook.Close()
                            ReleaseObject(obj_range)
                            ReleaseObject(obj_wsheet)
                            ReleaseObject(obj_workbook)
                        ElseIf Connect.bool_UpdateMapFromExcel = False Then
                            ' Export skips properties that an earlier import marked read-only.
                            If m_cp.ReadOnly = False Then
                                obj_workbook = obj_Excel.Workbooks.Open(str_ExcelFilePath)
                                obj_wsheet = obj_workbook.Worksheets(str_ExcelSheetName)
                                Dim obj_range As Microsoft.Office.Interop.Excel.Range
                                obj_range = obj_wsheet.Range(str_ExcelRangeName)
                                ' The cell is replaced only if it already holds a numeric value,
                                ' yet the workbook is saved in either case.
                                If IsNumeric(obj_range.Value) = True Then
                                    obj_range.Value = obj_Val
                                End If
                                obj_workbook.Save()
                                obj_workbook.Close()
                                ReleaseObject(obj_range)
                                ReleaseObject(obj_wsheet)
                                ReleaseObject(obj_workbook)
                            End If
                        End If
                    Else
                        ' The Contains check keeps repeated syncs from stacking the " - Err."
                        ' suffix.
                        If Not m_cp.CustomPropertyName.Contains("- Err.") Then
                            m_cp.CustomPropertyName = m_cp.CustomPropertyName & " - Err."
                        End If
                    End If
                End If
            Next
            Me.Invoke(Sub() ProgressBar1.Value += 1)
        Next m_topic
        obj_Excel.Quit()
        ReleaseObject(obj_Excel)
        ' Resets to import mode, so a caller wanting export must set the flag to False before each
        ' run.
        Connect.bool_UpdateMapFromExcel = True
    End Sub

    Private Sub bgw_Completed(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Lets ShowDialog return OK once the worker has finished.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Runs on FormClosing; it requests cancellation and returns Cancel only if the worker is still
    ''' busy.
    ''' </summary>
    Private Sub cancelAsyncButton_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.FormClosing
        If Me.BackgroundWorker1.WorkerSupportsCancellation AndAlso Me.BackgroundWorker1.IsBusy Then
            ' Cancel the asynchronous operation.  
            Me.BackgroundWorker1.CancelAsync()
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Passes the form, slide style, Down and Up directions and 250 to FormAnimator.
    ''' </summary>
    Private _myAnimator As New FormAnimator(Me, _
                FormAnimator.AnimationMethod.Slide, _
                FormAnimator.AnimationDirection.Down, _
                FormAnimator.AnimationDirection.Up, _
                250)

    Public Sub New()
        InitializeComponent()
        ' CancelAsync throws InvalidOperationException unless cancellation support is enabled.
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
    End Sub

    ' The sync starts when the dialog loads, after the caller has set the flag pair.
    Private Sub FrmExcelSyncProgress_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Guards against calling RunWorkerAsync on a busy worker, which throws
        ' InvalidOperationException.
        If BackgroundWorker1.IsBusy <> True Then
            ' Start the asynchronous operation.  
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
End Class
End Namespace
