' Stands in for the host API's topic model (Mindjet.MindManager.Interop): a topic tree held in memory with its
' text, notes, task, icons, labels, links, attachments, image, properties, attributes, formulas and relations.
Imports System.IO
Imports System.Text.RegularExpressions

Namespace Mindjet.MindManager.Interop
    Public Interface IDocumentObject
        ReadOnly Property Type As MmDocumentObjectType
        Sub SnapIntoView()
    End Interface

    Public MustInherit Class DocumentObject
        Implements IDocumentObject
        Public MustOverride ReadOnly Property Type As MmDocumentObjectType Implements IDocumentObject.Type
        Public MustOverride Sub Delete()
        ' Bringing a topic into view opens its collapsed ancestors.
        Public Sub SnapIntoView() Implements IDocumentObject.SnapIntoView
            Dim p = TryCast(Me, Topic)?.Parent
            While p IsNot Nothing
                p.Collapsed = False : p = p.Parent
            End While
        End Sub
    End Class

    Public Class Topic
        Inherits DocumentObject
        Friend Doc As Document
        Friend Parent As Topic
        Friend Kids As New List(Of Topic)
        Friend Callouts As New List(Of Topic)
        Friend IsCallout As Boolean
        Friend Attrs As New Dictionary(Of String, Dictionary(Of String, String))
        Friend Strips As New List(Of String)
        Friend Extra As New List(Of String)
        Friend OffX As Single, OffY As Single
        Friend TextValue As String = ""
        Friend ImageFile As String, ImgW As Single, ImgH As Single
        Friend BoundaryObj As Boundary
        Public Property Guid As String = System.Guid.NewGuid().ToString("B").ToUpper()
        Public ReadOnly Property DataContainer As DataContainer
        Public ReadOnly Property Task As TopicTask
        Public ReadOnly Property Notes As Notes
        Public ReadOnly Property Title As TopicTitle
        Public ReadOnly Property Hyperlinks As New Hyperlinks
        Public ReadOnly Property Attachments As Attachments
        Public ReadOnly Property ReviewComments As New ReviewComments
        Public ReadOnly Property UserIcons As New Icons
        Public ReadOnly Property TextLabels As New TextLabels
        Public ReadOnly Property Formulas As Formulas
        Public ReadOnly Property Shape As New TopicShape
        Public ReadOnly Property SubTopicsLayout As New SubTopicsLayout
        Public ReadOnly Property FillColor As New ArgbColor With {.Value = Drawing.Color.White.ToArgb()}
        Public ReadOnly Property TextColor As New ArgbColor
        Public ReadOnly Property Font As New TextFont
        Public Property Collapsed As Boolean
        Public Property Filtered As Boolean
        Public Property TopicLabel As String = ""
        Public Property IsTaskRollupTopic As Boolean

        Friend Sub New(d As Document, p As Topic)
            Doc = d
            Parent = p
            DataContainer = New DataContainer(Me)
            Task = New TopicTask(Me)
            Notes = New Notes(Me)
            Title = New TopicTitle(Me)
            Attachments = New Attachments(Me)
            Formulas = New Formulas(Me)
        End Sub
        Public Overrides ReadOnly Property Type As MmDocumentObjectType
            Get
                Return MmDocumentObjectType.mmDocumentObjectTypeTopic
            End Get
        End Property
        Public Property Text As String
            Get
                Return TextValue
            End Get
            Set(value As String)
                TextValue = If(value, "")
                Changed()
            End Set
        End Property
        Friend Sub Changed()
            Doc?.Modified(Me)
        End Sub
        Public Property Xml As String
            Get
                Return MapFile.TopicXml(Me)
            End Get
            Set(value As String)
                Dim f = Doc IsNot Nothing AndAlso Doc.Firing
                If Doc IsNot Nothing Then Doc.Firing = True
                Try
                    MapFile.SetTopicXml(Me, value)
                Finally
                    If Doc IsNot Nothing Then Doc.Firing = f
                End Try
                Changed()
            End Set
        End Property
        Default Public ReadOnly Property Item(uri As String) As CustomAttributes
            Get
                Return New CustomAttributes(Attrs, uri, Me)
            End Get
        End Property
        Public ReadOnly Property Custom(uri As String) As CustomAttributes
            Get
                Return Item(uri)
            End Get
        End Property
        Public ReadOnly Property Attributes(uri As String) As CustomAttributes
            Get
                Return Item(uri)
            End Get
        End Property
        Public Function HasAttributesNamespace(uri As String) As Boolean
            Return Attrs.ContainsKey(uri)
        End Function
        Public Function ContainsAttributesNamespace(uri As String) As Boolean
            Return Attrs.ContainsKey(uri)
        End Function
        Public ReadOnly Property SubTopics(Optional floatingToo As Boolean = False) As Topics
            Get
                Return New Topics(Me, Kids)
            End Get
        End Property
        Public ReadOnly Property CalloutTopics(Optional floatingToo As Boolean = False) As Topics
            Get
                Return New Topics(Me, Callouts, True)
            End Get
        End Property
        Friend Function Descendants() As List(Of Topic)
            Dim l As New List(Of Topic)
            For Each k In Kids.Concat(Callouts)
                l.Add(k)
                l.AddRange(k.Descendants)
            Next
            Return l
        End Function
        Public ReadOnly Property AllSubTopics As Topics
            Get
                Return New Topics(Me, Descendants.Where(Function(t) Not t.IsCallout).ToList())
            End Get
        End Property
        Public ReadOnly Property AllCalloutTopics As Topics
            Get
                Return New Topics(Me, Descendants.Where(Function(t) t.IsCallout).ToList(), True)
            End Get
        End Property
        Public Function AddSubTopic(text As String) As Topic
            Return SubTopics.Add(text)
        End Function
        Public ReadOnly Property ParentTopic As Topic
            Get
                Return Parent
            End Get
        End Property
        Public ReadOnly Property IsCentralTopic As Boolean
            Get
                Return Doc IsNot Nothing AndAlso Doc.CentralTopic Is Me
            End Get
        End Property
        Public ReadOnly Property IsFloatingTopic As Boolean
            Get
                Return Doc IsNot Nothing AndAlso Doc.FloatingTopics.L.Contains(Me)
            End Get
        End Property
        Public ReadOnly Property IsMainTopic As Boolean
            Get
                Return Parent IsNot Nothing AndAlso Parent.IsCentralTopic AndAlso Not IsCallout
            End Get
        End Property
        Public ReadOnly Property IsSubTopic As Boolean
            Get
                Return Parent IsNot Nothing AndAlso Not IsCallout
            End Get
        End Property
        Public ReadOnly Property IsCalloutTopic As Boolean
            Get
                Return IsCallout
            End Get
        End Property
        Public ReadOnly Property Level As Integer
            Get
                Return If(Parent Is Nothing, 0, Parent.Level + 1)
            End Get
        End Property
        Public ReadOnly Property IsOnLeftSide As Boolean
            Get
                Return OffX < 0
            End Get
        End Property
        Public ReadOnly Property IsSelected As Boolean
            Get
                Return Doc IsNot Nothing AndAlso Doc.Selection.L.Contains(Me)
            End Get
        End Property
        Public Sub SelectOnly()
            Doc.Selection.L.Clear()
            Doc.Selection.Add(Me)
        End Sub
        ''' <summary>
        ''' Does nothing in this stub, unlike the host, which scrolls the map view so that the topic
        ''' sits in its centre.
        ''' </summary>
        Public Sub CenterInView()
        End Sub
        Public Sub Focus()
            SelectOnly()
        End Sub
        Public Sub SetLevelOfDetail(level As Integer)
            Collapsed = level = 0
        End Sub
        Friend Sub Detach()
            If Parent IsNot Nothing Then
                Parent.Kids.Remove(Me)
                Parent.Callouts.Remove(Me)
                Parent.Changed()
            ElseIf Doc IsNot Nothing Then
                Doc.FloatingTopics.L.Remove(Me)
            End If
        End Sub
        Public Overrides Sub Delete()
            Detach()
            If Doc IsNot Nothing Then
                Doc.Selection.L.Remove(Me)
                Doc.Rels.RemoveAll(Function(r) r.ConnectedObject1 Is Me OrElse r.ConnectedObject2 Is Me)
            End If
        End Sub
        Public ReadOnly Property AllIcons As Icons
            Get
                Return Icons(True)
            End Get
        End Property
        ' With automatic icons, the task's complete and priority icons are listed after the user's.
        Public ReadOnly Property Icons(Optional withAutomatic As Boolean = False) As Icons
            Get
                If Not withAutomatic Then Return UserIcons
                Dim i As New Icons With {.L = UserIcons.L, .Auto = New List(Of Icon)}
                If Task.Complete > 0 Then i.Auto.Add(New Icon With {.Type = MmIconType.mmIconTypeAutomaticTaskComplete, .Name = "TaskCompleteIcon-" & Array.FindLastIndex({0, 10, 25, 35, 50, 65, 75, 90, 100}, Function(v) v <= Task.Complete)})
                If Task.Priority > 0 Then i.Auto.Add(New Icon With {.Type = MmIconType.mmIconTypeAutomaticTaskPriority, .Name = "TaskPriorityIcon-" & CInt(Task.Priority)})
                Return i
            End Get
        End Property
        Public ReadOnly Property HasImage As Boolean
            Get
                Return ImageFile IsNot Nothing
            End Get
        End Property
        Public ReadOnly Property Image As Image
            Get
                Return If(HasImage, New Image(Me), Nothing)
            End Get
        End Property
        ' The picture is kept in the topic as a copy of the file (loaded now, so the source may go).
        Public Function CreateImage(fileName As String) As Image
            Dim f = Path.Combine(Path.GetTempPath(), "maphost-images")
            Directory.CreateDirectory(f)
            ImgW = 0 : ImgH = 0
            ImageFile = Path.Combine(f, System.Guid.NewGuid().ToString("N") & Path.GetExtension(Application.Fs(fileName)))
            File.Copy(Application.Fs(fileName), ImageFile)
            Changed()
            Return Image
        End Function
        Public ReadOnly Property Hyperlink As Hyperlink
            Get
                Return Hyperlinks.L.FirstOrDefault()
            End Get
        End Property
        Public ReadOnly Property HasHyperlink As Boolean
            Get
                Return Hyperlinks.Count > 0
            End Get
        End Property
        Public Function CreateHyperlink(address As String) As Hyperlink
            Return Hyperlinks.AddHyperlink(address)
        End Function
        Public Function CreateHyperlinkToTopicByGuid(guid As String, Optional documentPath As String = "") As Hyperlink
            Dim h = CreateHyperlink(documentPath)
            h.TopicBookmarkGuid = guid
            Return h
        End Function
        Public Function AddControlStripType(name As String) As Boolean
            If Not Strips.Contains(name) Then Strips.Add(name)
            Return True
        End Function
        Public Function ContainsControlStripType(name As String) As Boolean
            Return Strips.Contains(name)
        End Function
        Public Sub RemoveControlStripType(name As String)
            Strips.Remove(name)
        End Sub
        Public Function SetDependency(other As Topic, type As MmDependencyType) As Relationship
            Dim r As New Relationship With {.Doc = Doc, .ConnectedObject1 = Me, .ConnectedObject2 = other, .DependencyType = type}
            Doc.Rels.Add(r)
            Return r
        End Function
        Public ReadOnly Property Relationships As Relationships
            Get
                Return New Relationships With {.L = Doc.Rels.Where(Function(r) r.ConnectedObject1 Is Me).ToList()}
            End Get
        End Property
        Public ReadOnly Property AllRelationships As Relationships
            Get
                Return New Relationships With {.L = Doc.Rels.Where(Function(r) r.ConnectedObject1 Is Me OrElse r.ConnectedObject2 Is Me).ToList()}
            End Get
        End Property
        Public ReadOnly Property HasBoundary As Boolean
            Get
                Return BoundaryObj IsNot Nothing
            End Get
        End Property
        Public ReadOnly Property Boundary As Boundary
            Get
                Return BoundaryObj
            End Get
        End Property
        Public Function CreateBoundary() As Boundary
            BoundaryObj = New Boundary With {.Owner = Me}
            Return BoundaryObj
        End Function
        Public Function NewTopicFinder() As TopicFinder
            Return New TopicFinder With {.Root = Me}
        End Function
        Public Sub GetOffset(ByRef x As Single, ByRef y As Single)
            x = OffX : y = OffY
        End Sub
        Public Sub SetOffset(x As Single, y As Single)
            OffX = x : OffY = y
        End Sub
        Public Sub SetMainTopicOffset(x As Single, y As Single)
            SetOffset(x, y)
        End Sub
    End Class

    Public Class Topics
        Inherits Coll(Of Topic)
        Private ReadOnly Owner As Topic, AsCallout As Boolean
        Friend D As Document
        Friend Sub New(o As Topic, list As List(Of Topic), Optional callout As Boolean = False)
            Owner = o : L = list : AsCallout = callout
        End Sub
        Public Function Add(Optional text As String = "") As Topic
            Dim t As New Topic(If(Owner?.Doc, D), Owner) With {.IsCallout = AsCallout, .TextValue = If(text, "")}
            If Owner Is Nothing Then L.Add(t) Else Call If(AsCallout, Owner.Callouts, Owner.Kids).Add(t)
            Owner?.Changed()
            Return t
        End Function
        ' Moves an existing topic (from wherever it is) under the owner, at the index counted from 0 (at the end when left out).
        Public Function Insert(t As Topic, Optional index As Integer = -1) As Topic
            t.Detach()
            t.Parent = Owner : t.IsCallout = AsCallout
            For Each x In {t}.Concat(t.Descendants)
                x.Doc = Owner.Doc
            Next
            Dim k = If(AsCallout, Owner.Callouts, Owner.Kids)
            If index < 0 OrElse index > k.Count Then k.Add(t) Else k.Insert(index, t)
            Owner.Changed()
            Return t
        End Function
    End Class

    Public Class TopicTitle
        Private ReadOnly T As Topic
        Friend Sub New(o As Topic)
            T = o
        End Sub
        Public Property [ReadOnly] As Boolean
        Public Property Text As String
            Get
                Return T.Text
            End Get
            Set(value As String)
                T.Text = value
            End Set
        End Property
        Public ReadOnly Property TextRTF As String
            Get
                Return "{\rtf1\ansi " & T.Text.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}").Replace(vbLf, "\par ") & "}"
            End Get
        End Property
        Public Sub InsertTextRTF(position As Integer, rtf As String)
            Dim s = Regex.Replace(rtf, "\{\\\*[^{}]*\}|\{\\(fonttbl|colortbl|stylesheet)[^}]*(\}[^}]*)*?\}\}?", "")
            s = Regex.Replace(s, "\\par[d]?\b ?", vbLf)
            s = Regex.Replace(Regex.Replace(s, "\\'([0-9a-f]{2})", Function(m) ChrW(Convert.ToInt32(m.Groups(1).Value, 16))), "\\[a-z]+-?\d* ?|[{}]", "").Trim()
            T.Text = T.Text.Insert(Math.Max(0, Math.Min(position - 1, T.Text.Length)), s)
        End Sub
    End Class

    Public Class TopicShape
        Friend M(3, 2) As Single
        Public Property Types As Integer()
        Public Sub SetTypes(standard As MmStandardTopicShape, floating As MmFloatingTopicShape, callout As MmCalloutTopicShape)
            Types = {standard, floating, callout}
        End Sub
        Private Sub SetM(i As Integer, a As Single, b As Single, c As Single)
            M(i, 0) = a : M(i, 1) = b : M(i, 2) = c
        End Sub
        Public Sub SetTopMargins(a As Single, b As Single, c As Single)
            SetM(0, a, b, c)
        End Sub
        Public Sub SetBottomMargins(a As Single, b As Single, c As Single)
            SetM(1, a, b, c)
        End Sub
        Public Sub SetLeftMargins(a As Single, b As Single, c As Single)
            SetM(2, a, b, c)
        End Sub
        Public Sub SetRightMargins(a As Single, b As Single, c As Single)
            SetM(3, a, b, c)
        End Sub
        Public Sub GetBottomMargins(ByRef a As Single, ByRef b As Single, ByRef c As Single)
            a = M(1, 0) : b = M(1, 1) : c = M(1, 2)
        End Sub
    End Class

    ' The central topic's growth direction is kept as its XML gives it (ap:SubTopicsShape SubTopicsGrowthDirection);
    ' a direction with no member here (urn:mindjet:Left) reads as the plain map.
    Public Class SubTopicsLayout
        Friend Shared ReadOnly Dirs As String() = {"urn:mindjet:Map", "urn:mindjet:Right", "urn:mindjet:Tree"}
        Friend Growth As String = Dirs(0)
        Public Property CentralTopicGrowthDirection As MmCentralTopicGrowthDirection
            Get
                Return CType(Math.Max(0, Array.IndexOf(Dirs, Growth)), MmCentralTopicGrowthDirection)
            End Get
            Set(value As MmCentralTopicGrowthDirection)
                Growth = Dirs(value)
            End Set
        End Property
        Public Property TopicGrowthDirection As MmTopicGrowthDirection
    End Class

    Public Class TextFont
        Public Property Name As String = "Segoe UI"
        Public Property Size As Single = 10
    End Class

    Public Class TopicFinder
        Public Event TopicFound(topic As Topic)
        Friend Root As Topic
        Public Property IncludeTopicTypes As Integer
        Public Property PassCriteria As MmIteratorPassCriteria
        Public Property IncludeHiddenTopics As Boolean = True
        Public Property IsRunning As Boolean
        ' Raises TopicFound for the start topic and each topic below it, in tree order, until Stop.
        Public Sub Start()
            IsRunning = True
            For Each t In {Root}.Concat(Root.Descendants)
                If Not IsRunning Then Exit For
                RaiseEvent TopicFound(t)
            Next
            IsRunning = False
        End Sub
        Public Sub [Stop]()
            IsRunning = False
        End Sub
    End Class

    Public Class Boundary
        Inherits DocumentObject
        Friend Owner As Topic
        Public Property Shape As MmBoundaryShape
        Public Overrides ReadOnly Property Type As MmDocumentObjectType
            Get
                Return MmDocumentObjectType.mmDocumentObjectTypeBoundary
            End Get
        End Property
        Public Overrides Sub Delete()
            Owner.BoundaryObj = Nothing
        End Sub
    End Class

    Public Class Relationships
        Inherits Coll(Of Relationship)
    End Class
    Public Class Relationship
        Friend Doc As Document
        Public Property ConnectedObject1 As Topic
        Public Property ConnectedObject2 As Topic
        Public Property DependencyType As MmDependencyType
        Public Sub Delete()
            Doc.Rels.Remove(Me)
        End Sub
    End Class

    Public Class TopicTask
        Private ReadOnly T As Topic
        ' No date is the host's zero date, 30 December 1899 (setting it, or Nothing, clears the date); no progress is -1.
        Private Shared ReadOnly NoDate As New Date(1899, 12, 30)
        Private S As Date = NoDate, D As Date = NoDate, Pc As Integer = -1, Pr As MmTaskPriority, Res As String = "", Ms As Boolean
        Friend DurMin, EffMin As Double
        Friend Sub New(o As Topic)
            T = o
        End Sub
        Private Function Chg(Of V)(ByRef f As V, value As V) As V
            f = value
            T.Changed()
            Return value
        End Function
        Public Property StartDate As Date
            Get
                Return S
            End Get
            Set(value As Date)
                Chg(S, If(value = Date.MinValue, NoDate, value))
            End Set
        End Property
        Public Property DueDate As Date
            Get
                Return D
            End Get
            Set(value As Date)
                Chg(D, If(value = Date.MinValue, NoDate, value))
            End Set
        End Property
        Public Property Complete As Integer
            Get
                Return Pc
            End Get
            Set(value As Integer)
                Chg(Pc, value)
            End Set
        End Property
        Public Property Priority As MmTaskPriority
            Get
                Return Pr
            End Get
            Set(value As MmTaskPriority)
                Chg(Pr, value)
            End Set
        End Property
        Public Property Resources As String
            Get
                Return Res
            End Get
            Set(value As String)
                Chg(Res, If(value, ""))
            End Set
        End Property
        Public Property Milestone As Boolean
            Get
                Return Ms
            End Get
            Set(value As Boolean)
                Chg(Ms, value)
            End Set
        End Property
        Public Property DurationUnit As MmDurationUnit = MmDurationUnit.mmDurationUnitDay
        Public Property EffortUnit As MmDurationUnit = MmDurationUnit.mmDurationUnitHour
        Public ReadOnly Property HasStartDate As Boolean
            Get
                Return S <> NoDate
            End Get
        End Property
        Public ReadOnly Property HasDueDate As Boolean
            Get
                Return D <> NoDate
            End Get
        End Property
        Public ReadOnly Property HasEffort As Boolean
            Get
                Return EffMin > 0
            End Get
        End Property
        Public ReadOnly Property IsValid As Boolean
            Get
                Return Not (HasStartDate AndAlso HasDueDate AndAlso D < S)
            End Get
        End Property
        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return Not HasStartDate AndAlso Not HasDueDate AndAlso Pc = -1 AndAlso Pr = 0 AndAlso Res = "" AndAlso DurMin = 0 AndAlso EffMin = 0 AndAlso Not Ms
            End Get
        End Property
        Public ReadOnly Property DurationInHours As Double
            Get
                Return DurMin / 60
            End Get
        End Property
        ' Minutes in one unit, with the map calendar's working day (5 days a week, 20 a month).
        Private Function Per(u As MmDurationUnit) As Double
            Dim day = If(T.Doc?.Calendar.WorkHours, 8) * 60
            Select Case u
                Case MmDurationUnit.mmDurationUnitHour : Return 60
                Case MmDurationUnit.mmDurationUnitDay : Return day
                Case MmDurationUnit.mmDurationUnitWeek : Return day * 5
                Case MmDurationUnit.mmDurationUnitMonth : Return day * 20
            End Select
            Return 1
        End Function
        Public Function GetDuration(unit As MmDurationUnit) As Double
            Return DurMin / Per(unit)
        End Function
        Public Sub SetDuration(unit As MmDurationUnit, value As Double)
            DurationUnit = unit
            Chg(DurMin, value * Per(unit))
        End Sub
        Public Function GetEffort(unit As MmDurationUnit) As Double
            Return EffMin / Per(unit)
        End Function
        Public Sub SetEffort(unit As MmDurationUnit, value As Double)
            EffortUnit = unit
            Chg(EffMin, value * Per(unit))
        End Sub
    End Class

    Public Class Notes
        Private ReadOnly T As Topic
        Private Sel As Integer = -1
        Friend Sub New(o As Topic)
            T = o
        End Sub
        Public Property Text As String = ""
        Public Property Font As New TextFont
        Public Property [ReadOnly] As Boolean
        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return Text = ""
            End Get
        End Property
        Public Sub Commit()
            T.Changed()
        End Sub
        Public Sub SetSelection(startPosition As Integer, endPosition As Integer)
            Sel = startPosition
        End Sub
        Public Sub Delete()
            Text = ""
        End Sub
        ' Inserts at the position set with SetSelection, else at the end.
        Public Sub Insert(pText As String)
            Dim p = If(Sel < 0 OrElse Sel > Text.Length, Text.Length, Sel)
            Text = Text.Insert(p, pText)
            Sel = p + pText.Length
        End Sub
        Public Sub InsertTextHyperlink(pUrl As String, pText As String, Optional pTarget As String = "")
            Insert(If(pText = "" OrElse pText = pUrl, pUrl, pText & " <" & pUrl & ">"))
        End Sub
    End Class

    Public Class Hyperlinks
        Inherits Coll(Of Hyperlink)
        Public Function AddHyperlink(address As String) As Hyperlink
            Dim h As New Hyperlink With {.Owner = Me, .Address = address}
            L.Add(h)
            Return h
        End Function
        Public Sub Remove(index As Integer)
            L.RemoveAt(index - 1)
        End Sub
        Public Sub MoveToTop(index As Integer)
            Dim h = L(index - 1)
            L.RemoveAt(index - 1)
            L.Insert(0, h)
        End Sub
    End Class
    Public Class Hyperlink
        Friend Owner As Hyperlinks
        Public Property Address As String = ""
        Public Property Absolute As Boolean
        Public Property Arguments As String = ""
        Public Property Bookmark As String = ""
        Public Property Target As String = ""
        Public Property TextToDisplay As String = ""
        Public Property Title As String = ""
        Public Property TopicBookmarkGuid As String = ""
        Public Property TopicBookmarkName As String = ""
        Public Property TopicLabel As String = ""
        Public Property TopicLabelGuid As String = ""
        Public Property TopicLabelName As String = ""
        Public Property MapLinkType As Integer
        Public Property SourceFileHandling As Integer
        Public Sub Delete()
            Owner.L.Remove(Me)
        End Sub
    End Class

    ' Attached files are copied into a folder kept for the topic's attachments and read back from there.
    Public Class Attachments
        Inherits Coll(Of Attachment)
        Private ReadOnly T As Topic
        Friend Sub New(o As Topic)
            T = o
        End Sub
        Public Function Add(fileName As String) As Attachment
            Dim src = Application.Fs(fileName)
            Dim dir = Path.Combine(Path.GetTempPath(), "maphost-attachments", System.Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(dir)
            Dim a As New Attachment With {.FileName = Path.GetFileName(src), .Stored = Path.Combine(dir, Path.GetFileName(src))}
            File.Copy(src, a.Stored)
            L.Add(a)
            T.Changed()
            Return a
        End Function
        Public Sub Remove(index As Integer)
            L.RemoveAt(index - 1)
            T.Changed()
        End Sub
    End Class
    Public Class Attachment
        Friend Stored As String
        Public Property FileName As String
        Public Sub SaveAs(fileName As String)
            File.Copy(Stored, Application.Fs(fileName), True)
        End Sub
    End Class

    Public Class Icons
        Inherits Coll(Of Icon)
        Friend Auto As List(Of Icon)
        Public Overrides ReadOnly Property Count As Integer
            Get
                Return L.Count + If(Auto?.Count, 0)
            End Get
        End Property
        Public Overrides Function GetEnumerator() As IEnumerator(Of Icon)
            Return L.Concat(If(Auto, New List(Of Icon))).ToList().GetEnumerator()
        End Function
        Public ReadOnly Property HasStockIcon(type As MmStockIcon) As Boolean
            Get
                Return L.Any(Function(i) i.Type = MmIconType.mmIconTypeStock AndAlso i.StockIcon = type)
            End Get
        End Property
        Public ReadOnly Property HasCustomIcon(pSignature As String) As Boolean
            Get
                Return CustomIcon(pSignature) IsNot Nothing
            End Get
        End Property
        Public ReadOnly Property CustomIcon(pSignature As String) As Icon
            Get
                Return L.FirstOrDefault(Function(i) i.Type = MmIconType.mmIconTypeCustom AndAlso i.CustomIconSignature = pSignature)
            End Get
        End Property
        Public Function AddStockIcon(type As MmStockIcon, Optional toggleIfMapMarker As Boolean = True) As Icon
            Dim i As New Icon With {.Owner = Me, .Type = MmIconType.mmIconTypeStock, .StockIcon = type, .Name = type.ToString()}
            L.Add(i)
            Return i
        End Function
        Public Sub RemoveStockIcon(type As MmStockIcon)
            L.RemoveAll(Function(i) i.Type = MmIconType.mmIconTypeStock AndAlso i.StockIcon = type)
        End Sub
        Public Sub RemoveAll()
            L.Clear()
        End Sub
        Public Function AddCustomIconFromMap(pSignature As String, Optional toggleIfMapMarker As Boolean = True) As Icon
            Dim i As New Icon With {.Owner = Me, .Type = MmIconType.mmIconTypeCustom, .CustomIconSignature = pSignature, .Name = pSignature}
            L.Add(i)
            Return i
        End Function
    End Class
    Public Class Icon
        Friend Owner As Icons
        Public Property Type As MmIconType
        Public Property StockIcon As MmStockIcon
        Public Property CustomIconSignature As String = ""
        Public Property Name As String = ""
        Public Sub Delete()
            Owner?.L.Remove(Me)
        End Sub
        ' No icon art here: the saved picture is a blank placeholder.
        Public Sub Save(fileName As String, type As MmGraphicType)
            Using b As New Drawing.Bitmap(16, 16)
                b.Save(Application.Fs(fileName), If(type = MmGraphicType.mmGraphicTypeBmp, Drawing.Imaging.ImageFormat.Bmp, Drawing.Imaging.ImageFormat.Png))
            End Using
        End Sub
    End Class

    Public Class Image
        Private ReadOnly T As Topic
        Friend Sub New(o As Topic)
            T = o
        End Sub
        ' Size in millimetres: as set, else the picture's own at 96 dpi.
        Public Property Width As Single
            Get
                Return If(T.ImgW > 0, T.ImgW, Measure().Width * 25.4F / 96)
            End Get
            Set(value As Single)
                T.ImgW = value
            End Set
        End Property
        Public Property Height As Single
            Get
                Return If(T.ImgH > 0, T.ImgH, Measure().Height * 25.4F / 96)
            End Get
            Set(value As Single)
                T.ImgH = value
            End Set
        End Property
        Private Function Measure() As Drawing.Size
            Using b = Drawing.Image.FromFile(T.ImageFile)
                Return b.Size
            End Using
        End Function
        Public Sub Delete()
            T.ImageFile = Nothing
            T.Changed()
        End Sub
        Public Sub Save(fileName As String, type As MmGraphicType)
            Using b = Drawing.Image.FromFile(T.ImageFile)
                b.Save(Application.Fs(fileName), If(type = MmGraphicType.mmGraphicTypeBmp, Drawing.Imaging.ImageFormat.Bmp, Drawing.Imaging.ImageFormat.Png))
            End Using
        End Sub
    End Class

    Public Class TextLabels
        Inherits Coll(Of TextLabel)
        Public Function AddTextLabel(pName As String, Optional toggleIfMapMarker As Boolean = True) As TextLabel
            Dim x = L.FirstOrDefault(Function(t) t.Name = pName)
            If x IsNot Nothing Then
                If toggleIfMapMarker Then L.Remove(x)
                Return x
            End If
            x = New TextLabel With {.Name = pName}
            L.Add(x)
            Return x
        End Function
    End Class
    Public Class TextLabel
        Public Property Name As String
    End Class

    Public Class ReviewComments
        Inherits Coll(Of ReviewComment)
        Public Function Add(pText As String, Optional pAuthorName As String = "", Optional [Date] As Date = Nothing) As ReviewComment
            Dim c As New ReviewComment With {.Owner = Me, .Text = pText, .AuthorName = pAuthorName, .Date = [Date]}
            L.Add(c)
            Return c
        End Function
        Public Sub RemoveAll()
            L.Clear()
        End Sub
    End Class
    Public Class ReviewComment
        Friend Owner As ReviewComments
        Public Property Text As String
        Public Property AuthorName As String
        Public Property [Date] As Date
        Public Sub Delete()
            Owner.L.Remove(Me)
        End Sub
    End Class
End Namespace
