Imports System.Net
Imports System.Reflection

''' <summary>
''' Starts the stand-in store for all tests, points the program's web requests at it, and runs the
''' program's own start-up handler so the shared values are set as at a real start.
''' </summary>
<SetUpFixture>
Public Class TestHost
    Public Const Port As Integer = 8766
    Private Shared store As Process

    <OneTimeSetUp>
    Public Sub StartProgram()
        Dim server As String = IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "stubs", "StoreServer", "bin", "StoreServer.exe")
        store = Process.Start(New ProcessStartInfo("mono", """" & server & """ " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", Port)
        For attempt As Integer = 1 To 50
            If Not Util.GetItuneReviewData("http://www.updates.example/download/x/Newversion.xml", "").StartsWith("Error") Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Dim startup As MethodInfo = GetType(Global.iTuneCommentReader.My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance)
        startup.Invoke(Global.iTuneCommentReader.My.MyProject.Application, New Object() {Nothing, Nothing})
    End Sub

    <OneTimeTearDown>
    Public Sub StopStore()
        store.Kill()
    End Sub

    ''' <summary>
    ''' Calls a form's private event handler, as the control's event would.
    ''' </summary>
    Public Shared Sub Raise(target As Object, handler As String, Optional e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {target, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Types the file name into Mono's file dialog and presses Save.
    ''' </summary>
    Public Shared Sub AnswerFileDialog(dialog As Form, file_name As String)
        Dim controls As List(Of Control) = dialog.Controls.Cast(Of Control).ToList()
        controls.OfType(Of ComboBox).First(Function(c) Not c.Text.Contains("files")).Text = file_name
        controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
    End Sub

    ''' <summary>
    ''' Waits up to five seconds for a file that another process writes.
    ''' </summary>
    Public Shared Function WaitForFile(file_name As String) As String
        For attempt As Integer = 1 To 50
            If IO.File.Exists(file_name) Then Return IO.File.ReadAllText(file_name)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The main form after a search of iPhone Apps for the keyword, through its Search button.
    ''' </summary>
    Public Shared Function ShowSearchedForm(keyword As String, show_icons As Boolean) As frm_search_store
        Dim f As frm_search_store = ShowMainForm()
        f.chk_display_icon.Checked = show_icons
        f.tbx_keyword.Text = keyword
        Raise(f, "btn_search_Click")
        Return f
    End Function

    ''' <summary>
    ''' A value of the program's stored settings, "" when none is stored.
    ''' </summary>
    Public Shared Function StoredSetting(name As String) As String
        Return GetSetting(GB_app_name, "Config", name, "")
    End Function

    ''' <summary>
    ''' Shows the main form as the program does, after a fresh read of the stored settings.
    ''' </summary>
    Public Shared Function ShowMainForm() As frm_search_store
        Dim f As New frm_search_store
        f.Show()
        Application.DoEvents()
        Return f
    End Function
End Class

''' <summary>
''' Answers the modal windows a test opens: a message box is recorded and closed, any other window
''' goes to the handler at each tick until the handler returns True.
''' </summary>
Public Class DialogWatcher
    Implements IDisposable
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Seen As New List(Of Form)
    Private ReadOnly handler As Func(Of Form, Boolean)
    ' Message boxes have a timer of their own, so that one opened by the handler is answered
    ' while the handler's tick waits for it.
    Private WithEvents message_timer As New Timer With {.Interval = 150, .Enabled = True}
    Private WithEvents timer As New Timer With {.Interval = 150, .Enabled = True}
    Private busy As Boolean

    Public Sub New(Optional handler As Func(Of Form, Boolean) = Nothing)
        Me.handler = handler
    End Sub

    Private Function OpenDialogs() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso Not seen.Contains(f)).ToList()
    End Function

    Private Sub message_timer_Tick(sender As Object, e As EventArgs) Handles message_timer.Tick
        For Each f As Form In OpenDialogs().Where(Function(d) d.GetType().Name = "MessageBoxForm")
            Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
            seen.Add(f)
            f.Close()
        Next
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        If busy OrElse handler Is Nothing Then Exit Sub
        busy = True
        For Each f As Form In OpenDialogs().Where(Function(d) d.GetType().Name <> "MessageBoxForm")
            If handler(f) Then seen.Add(f)
        Next
        busy = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        message_timer.Dispose()
    End Sub
End Class
