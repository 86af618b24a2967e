' Orders MindManager topics by one task attribute or by the topic text, for use by an
' IComparer-based sort. A TopicTaskComparer is built with one TopicTaskCompareType, and its
' Compare casts both arguments to Topic and compares the chosen attribute. Unlike the
' custom-property comparer, it has no placeholder for missing values; every value is read directly
' through the topic's Task object.
Imports System.Collections
Imports Microsoft.Office.Interop

Namespace Modules
Module MCompareTasks
    Public Enum TopicTaskCompareType
        Duration
        Priority
        Progress
        DueDate
        StartDate
        Effort
        TopicText
    End Enum
    Public Class TopicTaskComparer
        Implements IComparer

        Private _CompareType As TopicTaskCompareType

        Public ReadOnly Property CompareType() As TopicTaskCompareType
            Get
                Return _CompareType
            End Get
        End Property

        Public Sub New(ByVal compareType As TopicTaskCompareType)
            _CompareType = compareType
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
            Implements IComparer.Compare
            Dim retVal As Integer

            Dim tpx As Mindjet.MindManager.Interop.Topic
            Dim tpy As Mindjet.MindManager.Interop.Topic
            tpx = CType(x, Mindjet.MindManager.Interop.Topic)
            tpy = CType(y, Mindjet.MindManager.Interop.Topic)

            Select Case Me.CompareType
                Case TopicTaskCompareType.Priority
                    ' Priority is compared as the text of its ToString, so if that text is numeric
                    ' it sorts alphabetically, e.g. "10" before "2".
                    retVal = String.Compare(tpx.Task.Priority.ToString, tpy.Task.Priority.ToString)

                Case TopicTaskCompareType.Progress
                    ' Integer.Parse needs whole-number text; a fractional or empty completion
                    ' string throws FormatException and stops the sort.
                    Dim nX As Integer = Integer.Parse(tpx.Task.Complete.ToString)
                    Dim nY As Integer = Integer.Parse(tpy.Task.Complete.ToString)

                    retVal = nX.CompareTo(nY)

                Case TopicTaskCompareType.DueDate
                    ' Dates are compared as full values, so the time of day also breaks ties
                    ' between two dates on the same day.
                    retVal = Date.Compare(tpx.Task.DueDate, tpy.Task.DueDate)

                Case TopicTaskCompareType.StartDate
                    retVal = Date.Compare(tpx.Task.StartDate, tpy.Task.StartDate)

                Case TopicTaskCompareType.Duration
                    ' Duration and effort are both fetched in minutes so tasks entered in
                    ' different units compare on one scale; the minute count must parse as a whole
                    ' number.
                    Dim nX As Integer = Integer.Parse(tpx.Task.GetDuration(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute).ToString)
                    Dim nY As Integer = Integer.Parse(tpy.Task.GetDuration(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute).ToString)

                    retVal = nX.CompareTo(nY)

                Case TopicTaskCompareType.Effort
                    Dim nX As Integer = Integer.Parse(tpx.Task.GetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute).ToString)
                    Dim nY As Integer = Integer.Parse(tpy.Task.GetEffort(Mindjet.MindManager.Interop.MmDurationUnit.mmDurationUnitMinute).ToString)

                    retVal = nX.CompareTo(nY)

                Case TopicTaskCompareType.TopicText
                    ' Culture-aware string comparison of the visible topic text.
                    retVal = String.Compare(tpx.Text, tpy.Text)
            End Select

            Return retVal
        End Function
    End Class
End Module
End Namespace
