Imports System.Text

''' <summary>
''' One test's own working folder, made the current directory, where the main window is opened as
''' the start opens it. A timer answers each modal dialog the window opens, in order (a dialog
''' shown again counts again); a dialog with no answer left is taken for a message box, its text
''' kept in Messages, and closed.
''' </summary>
Public NotInheritable Class Desk
    Implements IDisposable

    Public ReadOnly Folder As String
    Public View As formView
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Errors As New List(Of Exception)
    Private ReadOnly oldFolder As String = Environment.CurrentDirectory
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New List(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50}

    ''' <summary>Files to write first, as name and text pairs.</summary>
    Public Sub New(ParamArray files() As String)
        Folder = Path.Combine(Path.GetTempPath(), "kenko-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        For i = 0 To files.Length - 1 Step 2
            Write(files(i), files(i + 1))
        Next
        AddHandler Application.ThreadException, AddressOf Caught
        timer.Start()
    End Sub

    Public Sub Write(name As String, text As String)
        File.WriteAllText(Path.Combine(Folder, name), text, Encoding.Default)
    End Sub

    Public Function Read(name As String) As String
        Return File.ReadAllText(Path.Combine(Folder, name), Encoding.Default)
    End Function

    Public Function Exists(name As String) As Boolean
        Return File.Exists(Path.Combine(Folder, name))
    End Function

    ''' <summary>Opens the main window through Show(top), as Sub Main does.</summary>
    Public Function Open() As formView
        View = New formView
        View.Show("")
        Pump()
        Return View
    End Function

    Public Sub Answer(handler As Action(Of Form))
        answers.Enqueue(handler)
    End Sub

    Public Shared Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles timer.Tick
        seen.RemoveAll(Function(f) Not f.Visible)
        Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(
            Function(f) f IsNot View AndAlso f.Visible AndAlso f.Modal AndAlso Not seen.Contains(f))
        If dialog Is Nothing Then Return
        seen.Add(dialog)
        If answers.Count > 0 Then
            answers.Dequeue()(dialog)
        Else
            Messages.Add(MessageText(dialog))
            dialog.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>The text of Mono's message box form, which keeps it in a private field.</summary>
    Private Shared Function MessageText(box As Form) As String
        For Each field In box.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If field.FieldType Is GetType(String) AndAlso field.Name.Contains("text") Then Return CStr(field.GetValue(box))
        Next
        Return box.Text
    End Function

    Private Sub Caught(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Errors.Add(e.Exception)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        RemoveHandler Application.ThreadException, AddressOf Caught
        If View IsNot Nothing AndAlso Not View.IsDisposed Then View.Close()
        View?.Dispose()
        Pump()
        Environment.CurrentDirectory = oldFolder
        Try
            Directory.Delete(Folder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
