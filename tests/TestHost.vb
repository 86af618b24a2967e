Imports System.Reflection

''' <summary>
''' What every test shares: a stand-in host with a map written by the test, and the one helper that answers
''' the dialogs a job opens (a timer on the UI thread finds the open form, fills it and presses its button).
''' A message box is answered at once with MessageAnswer; any other modal window nobody answers is cancelled after a minute (a progress window closes itself well before), so no test hangs.
''' </summary>
Public MustInherit Class HostTest
    Implements IDisposable

    Protected ReadOnly Host As New Mindjet.MindManager.Interop.Application()
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "maptest-" & Guid.NewGuid().ToString("N").Substring(0, 8))
    ''' <summary>Texts of the message boxes answered during the test, in order.</summary>
    Protected ReadOnly Messages As New List(Of String)
    Protected MessageAnswer As DialogResult = DialogResult.OK
    Private ReadOnly Answers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly Seen As New Dictionary(Of Form, Integer)
    ' A throw inside an answer (e.g. a failed Assert) fails the test when it ends.
    Private AnswerError As Exception
    Private WithEvents Poll As New Timer With {.Interval = 100}

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Connect.OMapMm = Host
        ' Each test starts as on a new machine: default settings, no document folders of the add-in.
        For Each p As Configuration.SettingsProperty In Settings.Properties
            Settings(p.Name) = ComponentModel.TypeDescriptor.GetConverter(p.PropertyType).ConvertFromInvariantString(CStr(p.DefaultValue))
        Next
        Dim docs = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Contoso")
        ' The registry keys the start makes (Connect.23.vb) before anything opens them; the handles stay open.
        For Each k In {"TaskPaneDisplay", "ExcelFileList"}
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Olympic Limited\MAPforMindManager\Settings\" & k)
        Next
        System.Data.SQLite.SQLiteConnection.ClearAllPools()
        If Directory.Exists(docs) Then Directory.Delete(docs, True)
        Poll.Start()
    End Sub

    ''' <summary>Writes the map file (stand-in's format) and opens it in the host as the active map.</summary>
    Protected Function OpenMap(mapXml As String, Optional name As String = "Test.mmap") As Document
        Return Host.Documents.Open(WriteFile(name, mapXml))
    End Function

    Protected Function WriteFile(name As String, content As String) As String
        Dim p = Path.Combine(Folder, name)
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        File.WriteAllText(p, content)
        Return p
    End Function

    Protected Shared Function FindTopic(parent As Topic, text As String) As Topic
        If parent.Text = text Then Return parent
        For Each t As Topic In parent.AllSubTopics
            Dim f = FindTopic(t, text)
            If f IsNot Nothing Then Return f
        Next
        Return Nothing
    End Function

    ''' <summary>When a form of type T opens, runs answer on it (set its fields, press its button).</summary>
    Protected Sub Answer(Of T As Form)(answer As Action(Of T))
        Answers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) answer(DirectCast(f, T))))
    End Sub

    Private Sub Poll_Tick(sender As Object, e As EventArgs) Handles Poll.Tick
        For Each f As Form In Application_OpenForms()
            If Not f.Visible Then Continue For
            Dim i = Answers.FindIndex(Function(a) a.Key.IsInstanceOfType(f))
            If i >= 0 Then
                Dim a = Answers(i).Value
                Answers.RemoveAt(i)
                ' Run after this tick, so a dialog the answer opens is answered by later ticks.
                f.BeginInvoke(Sub()
                                  Try
                                      a(f)
                                  Catch ex As Exception
                                      AnswerError = If(AnswerError, ex)
                                  End Try
                              End Sub)
                Return
            End If
            If Not f.Modal Then Continue For
            Seen(f) = If(Seen.ContainsKey(f), Seen(f), 0) + 1
            If f.GetType().Name = "MessageBoxForm" Then
                Dim txt = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(txt Is Nothing, f.Text, CStr(txt.GetValue(f))))
                f.DialogResult = MessageAnswer
                Return
            End If
            If Seen(f) > 600 Then Messages.Add("unanswered: " & f.GetType().Name) : f.DialogResult = DialogResult.Cancel : Return
        Next
    End Sub

    Private Shared Function Application_OpenForms() As List(Of Form)
        Return System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Poll.Stop()
        For Each f In Application_OpenForms()
            f.Dispose()
        Next
        If AnswerError IsNot Nothing Then Throw New Exception("A dialog's answer failed", AnswerError)
    End Sub
End Class

Friend Module TestSettings
    ''' <summary>The add-in's own settings (My.Settings in src).</summary>
    Friend ReadOnly Property Settings As MAPforMindManager.My.MySettings
        Get
            Return MAPforMindManager.My.MySettings.Default
        End Get
    End Property
End Module
