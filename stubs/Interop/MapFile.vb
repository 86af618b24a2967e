' Stands in for the host's map files and its topic XML (Mindjet.MindManager.Interop): Documents.Open, Document.Save/SaveAs
' and Topic.Xml. The map file is plain XML of this stand-in's own (any file name, e.g. .mmap):
'   <map subject="..." authorName="...">                       document properties as attributes (names as in DocumentProperties)
'     <attr ns="uri" name="n" value="v"/>                      map attributes; <markers name="G"><marker label="L" icon="file"/></markers>
'     <topic text="Central" guid="{...}" label="" collapsed="true" x="0" y="0">   the central topic; only text is needed
'       <task startDate="2024-05-01" dueDate="2024-05-03" complete="50" priority="3" resources="Ann" duration="480" effort="60"/>
'       <notes text="..."/>  <icon stock="mmStockIconPadlockLocked"/> <icon custom="signature"/>  <label name="L"/>
'       <link address="http://..." title="..."/>  <attach path="file relative to the map or absolute"/>  <image path="pic.png"/>
'       <data type="mmDataContainerTypeCustomProperties"/>  <table>xml</table>
'       <prop uri="u" name="Cost" value="12" formatType="mmCustomPropertyFormatTypeReal" options="a|b"/>
'       <attr ns="uri" name="n" value="v"/>  <formula text="Total = ..." output="u"/>  <comment text="" authorName="" date=""/>
'       <strip name="cs_X"/>  <boundary shape="..."/>  <xml>host-topic XML kept as it was given</xml>
'       <topic text="A"/> ...  subtopics in order;  <callout text="..."/> call-outs
'     </topic>
'     <floating text="..."/>  <relation from="{guid}" to="{guid}" dependencyType="..."/>  <slide topic="{guid}"/>
'   </map>
' Durations and efforts are in minutes; enums by name or number; dates in ISO form.
' Topic.Xml gives <ap:Topic OId=".."><ap:SubTopics>..</ap:SubTopics><ap:Callouts>..</ap:Callouts><ap:SubTopicsShape SubTopicsGrowthDirection=".."/>
' (central topic)<ap:Text PlainText=".."/><cor:Custom Uri="ns" cst0:name="v"/>..kept elements..<ap:Data><topic ../></ap:Data></ap:Topic>;
' setting it reads the same back, keeping the subtopics and call-outs whose OId it already has.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq

Namespace Mindjet.MindManager.Interop
    Friend Module MapFile
        Private ReadOnly Ap As XNamespace = "urn:maphost:ap", Cor As XNamespace = "urn:maphost:cor"
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Friend Sub Load(d As Document, f As String)
            Dim m = XElement.Load(f)
            Dim dir = Path.GetDirectoryName(f)
            d.Firing = True
            Try
                ReadProps(d.Properties, m)
                ReadAttrs(d.Attrs, m)
                For Each g In m.Elements("markers")
                    Dim mg = d.MapMarkerGroups.AddIconMarkerGroup(At(g, "name"))
                    mg.MutuallyExclusive = At(g, "exclusive") = "true"
                    For Each k In g.Elements("marker")
                        mg.AddCustomIconMarker(At(k, "label"), At(k, "icon"))
                    Next
                Next
                Dim c = m.Element("topic")
                If c IsNot Nothing Then ReadTopic(d.CentralTopic, c, dir, True)
                For Each e In m.Elements("floating")
                    Dim t As New Topic(d, Nothing)
                    d.FloatingTopics.L.Add(t)
                    ReadTopic(t, e, dir, True)
                Next
                For Each e In m.Elements("relation")
                    Dim r As New Relationship With {.Doc = d, .ConnectedObject1 = d.FindGuid(At(e, "from")), .ConnectedObject2 = d.FindGuid(At(e, "to"))}
                    ReadProps(r, e)
                    If r.ConnectedObject1 IsNot Nothing AndAlso r.ConnectedObject2 IsNot Nothing Then d.Rels.Add(r)
                Next
                For Each e In m.Elements("slide")
                    d.Slides.L.Add(New Slide With {.RootTopic = d.FindGuid(At(e, "topic"))})
                Next
            Finally
                d.Firing = False
            End Try
        End Sub

        Friend Sub Save(d As Document, f As String)
            Dim m As New XElement("map", Props(d.Properties, New DocumentProperties), WriteAttrs(d.Attrs),
                d.MapMarkerGroups.L.Select(Function(g) New XElement("markers", New XAttribute("name", g.Name), New XAttribute("exclusive", g.MutuallyExclusive),
                    g.L.Select(Function(k) New XElement("marker", New XAttribute("label", k.Label), New XAttribute("icon", If(k.IconPath, "")))))),
                WriteTopic(d.CentralTopic, "topic", True),
                d.FloatingTopics.L.Select(Function(t) WriteTopic(t, "floating", True)),
                d.Rels.Select(Function(r) New XElement("relation", New XAttribute("from", r.ConnectedObject1.Guid), New XAttribute("to", r.ConnectedObject2.Guid), Props(r, New Relationship))),
                d.Slides.L.Select(Function(s) New XElement("slide", New XAttribute("topic", If(s.RootTopic?.Guid, "")))))
            Directory.CreateDirectory(Path.GetDirectoryName(f))
            ' The map is written as one plain XML file here, whereas the host's .mmap files are
            ' zip packages that hold the document XML together with its other parts.
            m.Save(f)
            d.Properties.Size = CInt(New FileInfo(f).Length)
        End Sub

        Private Function At(e As XElement, n As String) As String
            Return If(e.Attribute(n)?.Value, "")
        End Function

        ' Simple settable properties (text, numbers, flags, dates, enums) of o as attributes, where they differ from dflt.
        Private Function Props(o As Object, dflt As Object) As IEnumerable(Of XAttribute)
            Dim l As New List(Of XAttribute)
            For Each p In Simple(o)
                Dim v = p.GetValue(o), dv = p.GetValue(dflt)
                If v IsNot Nothing AndAlso Not v.Equals(dv) Then l.Add(New XAttribute(Camel(p.Name), If(TypeOf v Is Date, CDate(v).ToString("s"), Convert.ToString(v, Inv))))
            Next
            Return l
        End Function
        Private Sub ReadProps(o As Object, e As XElement)
            For Each p In Simple(o)
                Dim a = e.Attribute(Camel(p.Name))
                If a Is Nothing Then Continue For
                Dim t = p.PropertyType
                p.SetValue(o, If(t.IsEnum, [Enum].Parse(t, a.Value, True), If(t Is GetType(Date), Date.Parse(a.Value, Inv), Convert.ChangeType(a.Value, t, Inv))))
            Next
        End Sub
        Private Function Simple(o As Object) As IEnumerable(Of PropertyInfo)
            Return o.GetType().GetProperties().Where(Function(p) p.Name <> "Xml" AndAlso Not (TypeOf o Is Topic AndAlso (p.Name = "Text" OrElse p.Name = "Guid")) AndAlso p.CanWrite AndAlso p.CanRead AndAlso p.GetIndexParameters().Length = 0 AndAlso
                (p.PropertyType.IsPrimitive OrElse p.PropertyType.IsEnum OrElse p.PropertyType Is GetType(String) OrElse p.PropertyType Is GetType(Date)))
        End Function
        Private Function Camel(n As String) As String
            Return Char.ToLower(n(0)) & n.Substring(1)
        End Function

        Private Function WriteAttrs(d As Dictionary(Of String, Dictionary(Of String, String))) As IEnumerable(Of XElement)
            Return d.SelectMany(Function(ns) ns.Value.Select(Function(kv) New XElement("attr", New XAttribute("ns", ns.Key), New XAttribute("name", kv.Key), New XAttribute("value", kv.Value))))
        End Function
        Private Sub ReadAttrs(d As Dictionary(Of String, Dictionary(Of String, String)), e As XElement)
            For Each a In e.Elements("attr")
                If Not d.ContainsKey(At(a, "ns")) Then d(At(a, "ns")) = New Dictionary(Of String, String)
                d(At(a, "ns"))(At(a, "name")) = At(a, "value")
            Next
        End Sub

        Private Function WriteTopic(t As Topic, name As String, full As Boolean) As XElement
            Dim dc = t.DataContainer
            Dim e As New XElement(name, New XAttribute("text", t.Text), New XAttribute("guid", t.Guid), Props(t, New Topic(Nothing, Nothing) With {.Guid = t.Guid}))
            If t.OffX <> 0 OrElse t.OffY <> 0 Then e.Add(New XAttribute("x", t.OffX.ToString(Inv)), New XAttribute("y", t.OffY.ToString(Inv)))
            If t.FillColor.Value <> Drawing.Color.White.ToArgb() Then e.Add(New XAttribute("fill", t.FillColor.Value))
            If t.TextColor.Value <> Drawing.Color.Black.ToArgb() Then e.Add(New XAttribute("color", t.TextColor.Value))
            If Not t.Task.IsEmpty Then e.Add(New XElement("task", Props(t.Task, New TopicTask(t)), If(t.Task.DurMin <> 0, New XAttribute("duration", t.Task.DurMin.ToString(Inv)), Nothing), If(t.Task.EffMin <> 0, New XAttribute("effort", t.Task.EffMin.ToString(Inv)), Nothing)))
            If Not t.Notes.IsEmpty Then e.Add(New XElement("notes", New XAttribute("text", t.Notes.Text)))
            For Each i In t.UserIcons.L
                e.Add(New XElement("icon", If(i.Type = MmIconType.mmIconTypeStock, New XAttribute("stock", i.StockIcon), New XAttribute("custom", i.CustomIconSignature))))
            Next
            e.Add(t.TextLabels.L.Select(Function(x) New XElement("label", New XAttribute("name", x.Name))),
                  t.Hyperlinks.L.Select(Function(h) New XElement("link", Props(h, New Hyperlink))),
                  t.Attachments.L.Select(Function(x) New XElement("attach", New XAttribute("name", x.FileName), New XAttribute("path", x.Stored))),
                  If(t.HasImage, New XElement("image", New XAttribute("path", t.ImageFile), New XAttribute("w", t.ImgW), New XAttribute("h", t.ImgH)), Nothing),
                  If(dc.DataContainerType <> 0, New XElement("data", New XAttribute("type", dc.DataContainerType)), Nothing),
                  If(dc.Table.Xml <> "", New XElement("table", dc.Table.Xml), Nothing),
                  dc.CustomProperties.CustomPropertyCollection.L.Select(Function(p) New XElement("prop", New XAttribute("uri", p.Uri), New XAttribute("name", p.CustomPropertyName), New XAttribute("value", If(p.Value, "")),
                      Props(p.CustomPropertyFormat, New CustomPropertyFormat), If(p.ReadOnly, New XAttribute("readOnly", True), Nothing), If(p.CustomPropertyFormat.Options.Count > 0, New XAttribute("options", String.Join("|", p.CustomPropertyFormat.Options)), Nothing))),
                  t.Formulas.L.Select(Function(f) New XElement("formula", New XAttribute("text", f.Text), New XAttribute("output", f.OutputProperty.Uri))),
                  t.ReviewComments.L.Select(Function(c) New XElement("comment", Props(c, New ReviewComment))),
                  t.Strips.Select(Function(s) New XElement("strip", New XAttribute("name", s))),
                  If(t.HasBoundary, New XElement("boundary", New XAttribute("shape", t.Boundary.Shape)), Nothing))
            If full Then e.Add(WriteAttrs(t.Attrs), t.Extra.Select(Function(x) New XElement("xml", x)), t.Kids.Select(Function(k) WriteTopic(k, "topic", True)), t.Callouts.Select(Function(k) WriteTopic(k, "callout", True)))
            If full AndAlso t.IsCentralTopic AndAlso t.SubTopicsLayout.Growth <> SubTopicsLayout.Dirs(0) Then e.Add(New XElement("xml", Growth(t).ToString()))
            Return e
        End Function

        Private Sub ReadTopic(t As Topic, e As XElement, dir As String, full As Boolean)
            If e.Attribute("text") IsNot Nothing Then t.TextValue = At(e, "text")
            If full AndAlso e.Attribute("guid") IsNot Nothing Then t.Guid = At(e, "guid")
            ReadProps(t, e)
            Single.TryParse(At(e, "x"), NumberStyles.Float, Inv, t.OffX)
            Single.TryParse(At(e, "y"), NumberStyles.Float, Inv, t.OffY)
            If e.Attribute("fill") IsNot Nothing Then t.FillColor.Value = CInt(At(e, "fill"))
            If e.Attribute("color") IsNot Nothing Then t.TextColor.Value = CInt(At(e, "color"))
            Dim fp = Function(p As String) If(p = "" OrElse Path.IsPathRooted(p), p, Path.GetFullPath(Path.Combine(If(dir, ""), Application.Fs(p))))
            Dim dc = t.DataContainer
            For Each x In e.Elements()
                Select Case x.Name.LocalName
                    Case "task"
                        ReadProps(t.Task, x)
                        Double.TryParse(At(x, "duration"), NumberStyles.Float, Inv, t.Task.DurMin)
                        Double.TryParse(At(x, "effort"), NumberStyles.Float, Inv, t.Task.EffMin)
                    Case "notes" : t.Notes.Text = If(x.Attribute("text")?.Value, x.Value)
                    Case "icon"
                        If x.Attribute("stock") IsNot Nothing Then t.UserIcons.AddStockIcon([Enum].Parse(GetType(MmStockIcon), At(x, "stock"), True)) Else t.UserIcons.AddCustomIconFromMap(At(x, "custom"))
                    Case "label" : t.TextLabels.AddTextLabel(At(x, "name"))
                    Case "link" : ReadProps(t.Hyperlinks.AddHyperlink(""), x)
                    Case "attach"
                        Dim p = fp(At(x, "path"))
                        t.Attachments.L.Add(New Attachment With {.Stored = p, .FileName = If(At(x, "name") = "", Path.GetFileName(p), At(x, "name"))})
                    Case "image"
                        t.ImageFile = fp(At(x, "path"))
                        Single.TryParse(At(x, "w"), NumberStyles.Float, Inv, t.ImgW)
                        Single.TryParse(At(x, "h"), NumberStyles.Float, Inv, t.ImgH)
                    Case "data" : dc.DataContainerType = [Enum].Parse(GetType(MmDataContainerType), At(x, "type"), True)
                    Case "table" : dc.Table.Xml = x.Value
                    Case "prop"
                        Dim p As New CustomProperty With {.T = t, .Uri = If(At(x, "uri") = "", At(x, "name"), At(x, "uri")), .CustomPropertyName = At(x, "name"), .ReadOnly = At(x, "readOnly") = "true"}
                        ReadProps(p.CustomPropertyFormat, x)
                        If At(x, "options") <> "" Then p.CustomPropertyFormat.Options.AddRange(At(x, "options").Split("|"c))
                        Dim d As Double
                        If {MmCustomPropertyFormatType.mmCustomPropertyFormatTypeReal, MmCustomPropertyFormatType.mmCustomPropertyFormatTypeCurrency, MmCustomPropertyFormatType.mmCustomPropertyFormatTypePercentage}.Contains(p.CustomPropertyFormat.FormatType) AndAlso
                            Double.TryParse(At(x, "value"), NumberStyles.Float, Inv, d) Then p.Value = d Else p.Value = At(x, "value")
                        dc.CustomProperties.CustomPropertyCollection.L.Add(p)
                        If dc.DataContainerType = 0 Then dc.DataContainerType = MmDataContainerType.mmDataContainerTypeCustomProperties
                    Case "formula"
                        t.Formulas.L.Add(New Formula With {.Text = At(x, "text"), .OutputProperty = dc.CustomProperties.CustomPropertyCollection.L.FirstOrDefault(Function(p) p.Uri = At(x, "output"))})
                    Case "comment" : ReadProps(t.ReviewComments.Add(""), x)
                    Case "strip" : t.Strips.Add(At(x, "name"))
                    Case "boundary" : t.CreateBoundary().Shape = [Enum].Parse(GetType(MmBoundaryShape), At(x, "shape"), True)
                    Case "xml" : Keep(t, XElement.Parse(x.Value))
                    Case "topic", "callout"
                        If Not full Then Continue For
                        Dim k As New Topic(t.Doc, t) With {.IsCallout = x.Name.LocalName = "callout"}
                        If k.IsCallout Then t.Callouts.Add(k) Else t.Kids.Add(k)
                        ReadTopic(k, x, dir, True)
                End Select
            Next
            If full Then ReadAttrs(t.Attrs, e)
        End Sub

        ' The topic in the host's XML form (ap:/cor: elements that callers look for).
        Friend Function TopicXml(t As Topic) As String
            ' The ap and cor prefixes are bound to this stub's own URNs rather than to the host's
            ' schema namespaces, so element names match the host's only by local name.
            Dim e As New XElement(Ap + "Topic", New XAttribute(XNamespace.Xmlns + "ap", Ap), New XAttribute(XNamespace.Xmlns + "cor", Cor), New XAttribute("OId", t.Guid))
            AddApBody(e, t)
            Return e.ToString(SaveOptions.DisableFormatting)
        End Function
        Private Sub AddApBody(e As XElement, t As Topic)
            If t.Kids.Count > 0 Then e.Add(New XElement(Ap + "SubTopics", t.Kids.Select(AddressOf ApTopic)))
            If t.Callouts.Count > 0 Then e.Add(New XElement(Ap + "Callouts", t.Callouts.Select(AddressOf ApTopic)))
            If t.IsCentralTopic Then e.Add(Growth(t))
            e.Add(New XElement(Ap + "Text", New XAttribute("PlainText", t.Text)))
            For Each ns In t.Attrs
                e.Add(New XElement(Cor + "Custom", New XAttribute(XNamespace.Xmlns + "cst0", ns.Key), New XAttribute("Uri", ns.Key),
                    ns.Value.Select(Function(kv) New XAttribute(XNamespace.Get(ns.Key) + Xml.XmlConvert.EncodeLocalName(kv.Key), kv.Value))))
            Next
            For Each x In t.Extra
                e.Add(XElement.Parse(x))
            Next
            e.Add(New XElement(Ap + "Data", WriteTopic(t, "topic", False)))
        End Sub
        Private Function ApTopic(k As Topic) As XElement
            Dim x As New XElement(Ap + "Topic", New XAttribute("OId", k.Guid))
            AddApBody(x, k)
            Return x
        End Function
        Private Function Growth(t As Topic) As XElement
            Return New XElement(Ap + "SubTopicsShape", New XAttribute("SubTopicsGrowthDirection", t.SubTopicsLayout.Growth))
        End Function
        ' A kept element of the host's topic XML; the central topic's ap:SubTopicsShape gives its growth direction.
        Private Sub Keep(t As Topic, x As XElement)
            If x.Name = Ap + "SubTopicsShape" AndAlso t.IsCentralTopic Then t.SubTopicsLayout.Growth = At(x, "SubTopicsGrowthDirection") Else t.Extra.Add(x.ToString(SaveOptions.DisableFormatting))
        End Sub

        ' Replaces the topic's content (text, attributes, subtopics, data, kept elements) with what the XML holds.
        Friend Sub SetTopicXml(t As Topic, s As String)
            Dim e = XElement.Parse(s)
            If e.Name.LocalName <> "Topic" Then e = e.Descendants().First(Function(x) x.Name.LocalName = "Topic")
            Dim dt = e.Element(Ap + "Data")?.Element("topic")
            Dim dc = t.DataContainer, old = t.Kids.Concat(t.Callouts).ToList()
            t.Kids.Clear() : t.Callouts.Clear() : t.Attrs.Clear() : t.Extra.Clear() : t.UserIcons.L.Clear() : t.TextLabels.L.Clear() : t.Hyperlinks.L.Clear()
            t.Attachments.L.Clear() : t.Formulas.L.Clear() : t.ReviewComments.L.Clear() : t.Strips.Clear() : t.ImageFile = Nothing
            dc.CustomProperties.CustomPropertyCollection.L.Clear() : dc.DataContainerType = 0 : dc.Table.Xml = ""
            If dt IsNot Nothing Then ReadTopic(t, dt, Nothing, False)
            t.TextValue = If(e.Element(Ap + "Text")?.Attribute("PlainText")?.Value, t.TextValue)
            For Each c In e.Elements(Cor + "Custom")
                Dim ns = At(c, "Uri"), d As New Dictionary(Of String, String)
                For Each a In c.Attributes().Where(Function(x) Not x.IsNamespaceDeclaration AndAlso x.Name.LocalName <> "Uri")
                    d(Xml.XmlConvert.DecodeName(a.Name.LocalName)) = a.Value
                Next
                t.Attrs(ns) = d
            Next
            For Each k In e.Elements(Ap + "SubTopics").Concat(e.Elements(Ap + "Callouts")).Elements(Ap + "Topic")
                Dim n = If(old.FirstOrDefault(Function(o) o.Guid = At(k, "OId")), New Topic(t.Doc, t))
                n.IsCallout = k.Parent.Name = Ap + "Callouts"
                Call If(n.IsCallout, t.Callouts, t.Kids).Add(n)
                SetTopicXml(n, k.ToString())
            Next
            For Each x In e.Elements().Where(Function(y) y.Name <> Ap + "SubTopics" AndAlso y.Name <> Ap + "Callouts" AndAlso y.Name <> Ap + "Text" AndAlso y.Name <> Cor + "Custom" AndAlso y.Name <> Ap + "Data")
                Keep(t, x)
            Next
        End Sub
    End Module
End Namespace
