' Stands in for the host API's Document side (Mindjet.MindManager.Interop): a map held in memory, its selection,
' properties, markers, transactions and picture export; kept in a map file (MapFile.vb).
Imports System.Drawing
Imports System.IO

Namespace Mindjet.MindManager.Interop
    Public Class Document
        Friend App As Application
        Friend Attrs As New Dictionary(Of String, Dictionary(Of String, String))
        Friend Rels As New List(Of Relationship)
        Public Property Visible As Boolean = True
        Public Property FullName As String = ""
        Public Property CentralTopic As Topic
        Public ReadOnly Property Selection As Selection
        Public ReadOnly Property Properties As New DocumentProperties
        Public ReadOnly Property MapMarkerGroups As New MapMarkerGroups
        Public ReadOnly Property Slides As New Coll(Of Slide)
        Public ReadOnly Property Calendar As New MapCalendar
        Public ReadOnly Property FloatingTopics As Topics
        Public ReadOnly Property Background As New MapBackground
        Public ReadOnly Property GraphicExport As GraphicExport
        Public Property IsReadOnly As Boolean
        Public ReadOnly Property IsMjServiceDocument As Boolean = False

        Public Sub New(a As Application)
            App = a
            Selection = New Selection(Me)
            GraphicExport = New GraphicExport(Me)
            CentralTopic = New Topic(Me, Nothing)
            FloatingTopics = New Topics(Nothing, New List(Of Topic)) With {.D = Me}
            Properties.CreatedTime = Now
            Properties.ModifiedTime = Now
            Properties.AuthorName = a.Options.UserName
            Selection.L.Add(CentralTopic)
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return If(FullName = "", "Map" & (App.Docs.IndexOf(Me) + 1) & ".mmap", IO.Path.GetFileName(FullName))
            End Get
        End Property
        Public ReadOnly Property Path As String
            Get
                Return If(FullName = "", "", IO.Path.GetDirectoryName(FullName))
            End Get
        End Property
        Default Public ReadOnly Property Item(uri As String) As CustomAttributes
            Get
                Return New CustomAttributes(Attrs, uri, Nothing)
            End Get
        End Property
        Public Function HasAttributesNamespace(uri As String) As Boolean
            Return Attrs.ContainsKey(uri)
        End Function
        ' Every topic of the map: the central topic, its subtopics and call-outs at any depth, and floating topics.
        Public ReadOnly Property Range(what As MmRange, Optional includeHidden As Boolean = True) As Topics
            Get
                Dim l As New List(Of Topic)
                For Each t In {CentralTopic}.Concat(FloatingTopics.L)
                    l.Add(t)
                    l.AddRange(t.Descendants)
                Next
                Return New Topics(Nothing, l)
            End Get
        End Property
        ''' <summary>
        ''' The caption is dropped, and IsUndoable has no effect because this stub keeps no undo
        ''' history. The real host records the transaction as one undo step under that caption.
        ''' </summary>
        Public Function NewTransaction(caption As String) As Transaction
            Return New Transaction(Me)
        End Function
        Public Sub Activate()
            Visible = True
            App.Show(Me)
        End Sub
        Public Sub Save()
            If FullName = "" Then FullName = IO.Path.Combine(App.Path(MmDirectory.mmDirectoryMyMaps), Name)
            App.Raise(32, True, Me)
            Properties.ModifiedTime = Now
            Properties.Version = CStr(Val(Properties.Version) + 1)
            MapFile.Save(Me, FullName)
            Properties.Location = Path & IO.Path.DirectorySeparatorChar
            App.Raise(32, False, Me)
        End Sub
        ' With copy, writes the map to fileName only; the document stays its own file.
        Public Sub SaveAs(fileName As String, Optional copy As Boolean = False)
            Dim f = IO.Path.GetFullPath(Application.Fs(fileName))
            If copy Then MapFile.Save(Me, f) : Return
            FullName = f
            Save()
        End Sub
        Public Sub Close()
            App.Docs.Remove(Me)
            If App.Active Is Me Then App.Active = App.Docs.LastOrDefault(Function(d) d.Visible)
        End Sub
        ' A topic changed: the host's "modified" event (flag 4) with the topic as source; not re-entered from a handler.
        Friend Firing As Boolean
        Friend Sub Modified(t As Topic)
            If Firing Then Return
            Firing = True
            Try
                Properties.ModifiedTime = Now
                App.Raise(4, False, t)
            Finally
                Firing = False
            End Try
        End Sub
        Friend Function FindGuid(g As String) As Topic
            Return Range(MmRange.mmRangeAllTopics).L.FirstOrDefault(Function(t) t.Guid = g)
        End Function
    End Class

    Public Class DocumentProperties
        Public Property AuthorName As String = ""
        Public Property CompanyName As String = ""
        Public Property EmailAddress As String = ""
        Public Property Category As String = ""
        Public Property Version As String = ""
        Public Property Subject As String = ""
        Public Property ManagerName As String = ""
        Public Property Keywords As String = ""
        Public Property Comments As String = ""
        Public Property CreatedBy As String = ""
        Public Property Location As String = ""
        Public Property Size As Integer
        Public Property CreatedTime As Date
        Public Property ModifiedTime As Date
        Public Property AccessedTime As Date
        Public Property PrintedTime As Date
    End Class

    Public Class MapCalendar
        Public Property WorkHours As Double = 8
        Public Function IsWorkingDate(day As Date) As Boolean
            Return day.DayOfWeek <> DayOfWeek.Saturday AndAlso day.DayOfWeek <> DayOfWeek.Sunday
        End Function
    End Class

    Public Class MapBackground
        Public ReadOnly Property Color As New ArgbColor With {.Value = Drawing.Color.White.ToArgb()}
    End Class

    Public Class ArgbColor
        Public Property Value As Integer = Drawing.Color.Black.ToArgb()
        Public Sub SetARGB(a As Integer, r As Integer, g As Integer, b As Integer)
            Value = Drawing.Color.FromArgb(a, r, g, b).ToArgb()
        End Sub
        Public Sub GetARGB(ByRef a As Integer, ByRef r As Integer, ByRef g As Integer, ByRef b As Integer)
            Dim c = Drawing.Color.FromArgb(Value)
            a = c.A : r = c.R : g = c.G : b = c.B
        End Sub
    End Class

    Public Class Transaction
        Public Event Execute(m_Document As Document)
        Private ReadOnly Doc As Document
        Public Property IsUndoable As Boolean
        Public Property IsExecuting As Boolean
        Friend Sub New(d As Document)
            Doc = d
        End Sub
        Public Sub Start()
            IsExecuting = True
            Try
                RaiseEvent Execute(Doc)
            Finally
                IsExecuting = False
            End Try
        End Sub
    End Class

    ' Draws the map as a picture: each topic a box with its text, subtopics in a column to the right of their parent.
    Public Class GraphicExport
        Private ReadOnly Doc As Document
        Friend Sub New(d As Document)
            Doc = d
        End Sub
        ''' <summary>
        ''' keepAspect is ignored and the result is always True. The picture is this stub's own box
        ''' layout rather than the map as the host draws it, and every type other than BMP is
        ''' written as PNG, whereas the real host writes the requested format.
        ''' </summary>
        Public Function ExportSized(fileName As String, type As MmGraphicType, width As Integer, height As Integer, Optional keepAspect As Boolean = True, Optional transparent As Boolean = False) As Boolean
            Using bmp As New Bitmap(width, height), g = Graphics.FromImage(bmp), f As New Font(FontFamily.GenericSansSerif, 9)
                g.Clear(If(transparent AndAlso type <> MmGraphicType.mmGraphicTypeBmp, Drawing.Color.Transparent, Drawing.Color.White)) ' a BMP holds no alpha
                Dim y = 10
                DrawTopic(g, f, Doc.CentralTopic, 10, y)
                Dim p = Application.Fs(fileName)
                Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(p)))
                bmp.Save(p, If(type = MmGraphicType.mmGraphicTypeBmp, Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Png))
            End Using
            Return True
        End Function
        Private Sub DrawTopic(g As Graphics, f As Font, t As Topic, x As Integer, ByRef y As Integer)
            Dim s = g.MeasureString(t.Text, f)
            Dim r As New Rectangle(x, y, CInt(s.Width) + 10, CInt(s.Height) + 6)
            g.FillRectangle(Brushes.AliceBlue, r)
            g.DrawRectangle(Pens.SteelBlue, r)
            g.DrawString(t.Text, f, Brushes.Black, x + 5, y + 3)
            y += r.Height + 8
            For Each c In t.Kids
                g.DrawLine(Pens.Gray, r.Right, r.Top + r.Height \ 2, r.Right + 20, y + r.Height \ 2)
                DrawTopic(g, f, c, r.Right + 20, y)
            Next
        End Sub
    End Class

    Public Class Selection
        Inherits Coll(Of DocumentObject)
        Private ReadOnly Doc As Document
        Friend Sub New(d As Document)
            Doc = d
        End Sub
        Public ReadOnly Property PrimaryObject As DocumentObject
            Get
                Return L.LastOrDefault()
            End Get
        End Property
        Public ReadOnly Property PrimaryTopic As Topic
            Get
                Return L.OfType(Of Topic).LastOrDefault()
            End Get
        End Property
        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return L.Count = 0
            End Get
        End Property
        Public ReadOnly Property IsMultiple As Boolean
            Get
                Return L.Count > 1
            End Get
        End Property
        Public ReadOnly Property HasCentralTopic As Boolean
            Get
                Return L.Contains(Doc.CentralTopic)
            End Get
        End Property
        Public Sub Add(o As DocumentObject)
            If L.Contains(o) Then Return
            L.Add(o)
            Changed()
        End Sub
        Public Sub Remove(o As DocumentObject)
            If L.Remove(o) Then Changed()
        End Sub
        Public Sub RemoveAll()
            L.Clear()
            Changed()
        End Sub
        ' Puts the selected topics' texts on the clipboard when there is one.
        Public Sub Copy(Optional clipboard As Object = 0)
            Try
                Windows.Forms.Clipboard.SetText(String.Join(vbCrLf, L.OfType(Of Topic).Select(Function(t) t.Text)))
            Catch ex As Exception
            End Try
        End Sub
        Friend Sub Changed()
            Doc.App.Raise(4, False, Doc)
        End Sub
    End Class

    Public Class MapMarkerGroups
        Inherits Coll(Of MapMarkerGroup)
        Public Function AddIconMarkerGroup(name As String) As MapMarkerGroup
            Return Put(name)
        End Function
        Public Function AddTextLabelMarkerGroup(name As String) As MapMarkerGroup
            Return Put(name)
        End Function
        Private Function Put(name As String) As MapMarkerGroup
            Dim g As New MapMarkerGroup With {.Name = name}
            L.Add(g)
            Return g
        End Function
    End Class
    Public Class MapMarkerGroup
        Inherits Coll(Of MapMarker)
        Public Property Name As String
        Public Property MutuallyExclusive As Boolean
        Public Function AddCustomIconMarker(label As String, iconPath As String) As MapMarker
            Dim m As New MapMarker With {.Label = label, .IconPath = iconPath}
            L.Add(m)
            Return m
        End Function
        Public Function AddTextLabelMarker(label As String) As MapMarker
            Return AddCustomIconMarker(label, "")
        End Function
    End Class
    Public Class MapMarker
        Public Property Label As String
        Public Property IconPath As String
    End Class

    Public Class Slide
        Public Property RootTopic As Topic
    End Class
End Namespace
