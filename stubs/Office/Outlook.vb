' Stands in for Microsoft.Office.Interop.Outlook (the Outlook program): one mail store, the folder MailFolder
' ($HOME/Outlook Mail), whose subfolders are the mail folders and whose *.eml files are the mail items.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Outlook

    <ComVisible(True), ProgId("Outlook.Application")>
    Public Class Application
        Public Shared MailFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME") & "", "Outlook Mail")
        ''' <summary>
        ''' Type is ignored and each call builds a fresh NameSpace, whereas Outlook accepts only
        ''' "MAPI" as the type.
        ''' </summary>
        Public Function GetNamespace(Type As String) As [NameSpace]
            Return New [NameSpace]
        End Function
    End Class

    Public Class [NameSpace]
        Public ReadOnly Property Folders As New Folders(New String() {Application.MailFolder}, "")
        ''' <summary>
        ''' An empty body: no profile or password is checked and no dialog is shown, unlike Outlook,
        ''' which logs on to a MAPI profile.
        ''' </summary>
        Public Sub Logon(Optional Profile As Object = Nothing, Optional Password As Object = Nothing, Optional ShowDialog As Object = Nothing, Optional NewSession As Object = Nothing)
        End Sub
    End Class

    Public Class Folders
        Implements IEnumerable
        Private ReadOnly list As New List(Of Folder)
        Friend Sub New(dirs As IEnumerable(Of String), parentPath As String)
            For Each d In dirs.OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase)
                list.Add(New Folder(d, If(parentPath = "", "\\", parentPath & "\") & Path.GetFileName(d)))
            Next
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(Index As Object) As Folder
            Get
                If TypeOf Index Is String Then Return list.First(Function(f) f.Name = CStr(Index))
                Return list(CInt(Index) - 1)
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator
        End Function
    End Class

    Public Class MAPIFolder
        Protected ReadOnly dir As String
        Public ReadOnly Property FullFolderPath As String
        Friend Sub New(d As String, fullPath As String)
            dir = d : FullFolderPath = fullPath
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return Path.GetFileName(dir)
            End Get
        End Property
        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders(If(Directory.Exists(dir), Directory.GetDirectories(dir), New String() {}), FullFolderPath)
            End Get
        End Property
        Public ReadOnly Property Items As Items
            Get
                Return New Items(If(Directory.Exists(dir), Directory.GetFiles(dir, "*.eml"), New String() {}))
            End Get
        End Property
    End Class

    Public Class Folder
        Inherits MAPIFolder
        Friend Sub New(d As String, fullPath As String)
            MyBase.New(d, fullPath)
        End Sub
    End Class

    Public Class Items
        Implements IEnumerable
        Private ReadOnly files As String()
        Friend Sub New(f As String())
            files = f.OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase).ToArray
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return files.Length
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            ' Every .eml file is yielded as a MailItem, read again from disk on each enumeration,
            ' whereas Outlook's Items can also hold meeting, contact, task and other item types.
            Return files.Select(Function(f) New MailItem(f)).GetEnumerator
        End Function
    End Class

    Public Class MailItem
        Private ReadOnly msgFile As String
        ''' <summary>
        ''' Subject and the other properties are read-only and filled once in the constructor,
        ''' whereas Outlook lets a mail item's properties be set.
        ''' </summary>
        Public ReadOnly Property Subject As String
        Public ReadOnly Property [To] As String
        Public ReadOnly Property SenderName As String
        Public ReadOnly Property SenderEmailAddress As String
        Public ReadOnly Property SentOn As Date
        Public ReadOnly Property ReceivedTime As Date
        Public ReadOnly Property Body As String
        Public ReadOnly Property Attachments As New Attachments

        Friend Sub New(f As String)
            msgFile = f
            Dim h As Dictionary(Of String, String) = Nothing, b As String = Nothing
            SplitMsg(File.ReadAllText(f, Encoding.GetEncoding(28591)), h, b)
            Subject = Words(Hdr(h, "subject"))
            [To] = Words(Hdr(h, "to"))
            Dim from = Words(Hdr(h, "from")), m = Regex.Match(from, "^\s*""?(.*?)""?\s*<([^>]*)>")
            SenderEmailAddress = If(m.Success, m.Groups(2).Value, from?.Trim)
            SenderName = If(m.Success AndAlso m.Groups(1).Value <> "", m.Groups(1).Value, SenderEmailAddress)
            SentOn = ToDate(Hdr(h, "date"), File.GetLastWriteTime(f))
            Dim rec = Hdr(h, "received")
            ReceivedTime = If(rec Is Nothing, SentOn, ToDate(rec.Substring(rec.LastIndexOf(";"c) + 1), SentOn))
            Dim texts As New List(Of String)
            ReadPart(h, b, texts)
            ' With no text/plain part, Body is the first other text part as it stands, such as raw
            ' HTML, unlike Outlook, whose Body holds plain text and keeps HTML in HTMLBody.
            Body = texts.FirstOrDefault
        End Sub

        ''' <summary>
        ''' Type is ignored: the raw .eml is copied, overwriting any file at Path, whereas Outlook
        ''' writes the format Type names.
        ''' </summary>
        Public Sub SaveAs(Path As String, Optional Type As Object = Nothing)
            File.Copy(msgFile, Path, True)
        End Sub

        Private Sub ReadPart(h As Dictionary(Of String, String), b As String, texts As List(Of String))
            Dim ct = If(Hdr(h, "content-type"), "text/plain"), bm = Regex.Match(ct, "boundary=""?([^"";]+)""?", RegexOptions.IgnoreCase)
            If ct.ToLower.StartsWith("multipart/") AndAlso bm.Success Then
                Dim parts = b.Split({"--" & bm.Groups(1).Value}, StringSplitOptions.None)
                For i = 1 To parts.Length - 1
                    If parts(i).StartsWith("--") Then Exit For
                    Dim ph As Dictionary(Of String, String) = Nothing, pb As String = Nothing
                    SplitMsg(parts(i).TrimStart(ChrW(13), ChrW(10)), ph, pb)
                    ReadPart(ph, pb, texts)
                Next
                Return
            End If
            Dim data = Decode(b, Hdr(h, "content-transfer-encoding"))
            Dim nm = Regex.Match(If(Hdr(h, "content-disposition"), "") & ";" & ct, "(?:file)?name=""?([^"";]+)""?", RegexOptions.IgnoreCase)
            If nm.Success Then
                Attachments.list.Add(New Attachment(Words(nm.Groups(1).Value), data))
            ElseIf ct.ToLower.StartsWith("text/") Then
                Dim cs = Regex.Match(ct, "charset=""?([^"";]+)", RegexOptions.IgnoreCase)
                Dim enc = Encoding.UTF8
                Try
                    If cs.Success Then enc = Encoding.GetEncoding(cs.Groups(1).Value)
                Catch
                End Try
                If ct.ToLower.StartsWith("text/plain") Then texts.Insert(0, enc.GetString(data)) Else texts.Add(enc.GetString(data))
            End If
        End Sub

        Private Shared Sub SplitMsg(text As String, ByRef h As Dictionary(Of String, String), ByRef body As String)
            h = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim lines = text.Replace(vbCr, "").Split(ChrW(10)), i = 0, last = ""
            While i < lines.Length AndAlso lines(i) <> ""
                If (lines(i).StartsWith(" ") OrElse lines(i).StartsWith(vbTab)) AndAlso last <> "" Then
                    h(last) &= " " & lines(i).Trim
                ElseIf lines(i).Contains(":") Then
                    last = lines(i).Substring(0, lines(i).IndexOf(":"c)).Trim
                    If Not h.ContainsKey(last) Then h(last) = lines(i).Substring(lines(i).IndexOf(":"c) + 1).Trim Else last = ""
                End If
                i += 1
            End While
            body = String.Join(vbCrLf, lines.Skip(i + 1))
        End Sub

        Private Shared Function Hdr(h As Dictionary(Of String, String), name As String) As String
            Return If(h.ContainsKey(name), h(name), Nothing)
        End Function

        Private Shared Function Decode(b As String, cte As String) As Byte()
            Select Case If(cte, "").ToLower
                Case "base64"
                    Return Convert.FromBase64String(Regex.Replace(b, "[^A-Za-z0-9+/=]", ""))
                Case "quoted-printable"
                    b = Regex.Replace(b, "=\r?\n", "")
                    Dim o As New List(Of Byte)
                    Dim i = 0
                    While i < b.Length
                        If b(i) = "="c AndAlso i + 2 < b.Length AndAlso Uri.IsHexDigit(b(i + 1)) AndAlso Uri.IsHexDigit(b(i + 2)) Then
                            o.Add(Convert.ToByte(b.Substring(i + 1, 2), 16)) : i += 3
                        Else
                            o.Add(CByte(AscW(b(i)) And 255)) : i += 1
                        End If
                    End While
                    Return o.ToArray
            End Select
            Return Encoding.GetEncoding(28591).GetBytes(b)
        End Function

        ' Header text: encoded words (=?charset?B|Q?...?=) decoded, the rest read as UTF-8.
        Private Shared Function Words(s As String) As String
            If s Is Nothing Then Return Nothing
            s = Encoding.UTF8.GetString(Encoding.GetEncoding(28591).GetBytes(s))
            Return Regex.Replace(s, "=\?([^?]+)\?([BbQq])\?([^?]*)\?=\s*", Function(m)
                Dim data = If(m.Groups(2).Value.ToUpper = "B", Convert.FromBase64String(m.Groups(3).Value), Decode(m.Groups(3).Value.Replace("_", " "), "quoted-printable"))
                Return Encoding.GetEncoding(m.Groups(1).Value).GetString(data)
            End Function)
        End Function

        Private Shared Function ToDate(s As String, fallback As Date) As Date
            If s Is Nothing Then Return fallback
            s = Regex.Replace(Regex.Replace(s, "\(.*?\)|^\s*\w{3},", "").Trim, "([+-]\d\d)(\d\d)$", "$1:$2")
            Dim d As DateTimeOffset, dt As Date
            If DateTimeOffset.TryParseExact(s, {"d MMM yyyy HH:mm:ss zzz", "d MMM yyyy HH:mm zzz", "d MMM yyyy HH:mm:ss"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AssumeUniversal, d) Then Return d.LocalDateTime
            Return If(Date.TryParse(s, dt), dt, fallback)
        End Function
    End Class

    Public Class Attachments
        Implements IEnumerable
        Friend ReadOnly list As New List(Of Attachment)
        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator
        End Function
    End Class

    Public Class Attachment
        Private ReadOnly data As Byte()
        Public ReadOnly Property FileName As String
        Friend Sub New(name As String, d As Byte())
            FileName = name : data = d
        End Sub
        Public Sub SaveAsFile(Path As String)
            File.WriteAllBytes(Path, data)
        End Sub
    End Class

    ''' <summary>
    ''' These item classes are empty, with none of Outlook's members, and no Items collection here
    ''' yields them.
    ''' </summary>
    Public Class MeetingItem
    End Class
    Public Class ContactItem
    End Class
    Public Class TaskItem
    End Class
    Public Class JournalItem
    End Class
    Public Class AppointmentItem
    End Class

End Namespace
