Imports System.IO
Imports Xunit

''' <summary>
''' 003's update check against the update server stand-in, which the program's .config points at.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the running update server, or Nothing when none is running; StopServer and Dispose
    ''' both depend on that Nothing.
    ''' </summary>
    Private server As Process
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets a fresh window whose
    ''' CheckForUpdates is what Check runs.
    ''' </summary>
    Private ReadOnly window As New PhotoStamper.PhotoStamper()

    Public Sub New()
        PointUpdatesAtThisMachine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopServer()
        window.Dispose()
    End Sub

    Private Sub Serve(ByVal version As String)
        ' Runs UpdateServer.exe under mono with the version as its only argument. The quotes keep
        ' a base directory with spaces as one argument, and UseShellExecute must be False for
        ' standard output to be redirected.
        server = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UpdateServer.exe") & """ " & version) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Waits for the server's first line of output, so Serve does not return before the server
        ' process has started writing.
        server.StandardOutput.ReadLine()
    End Sub

    Private Sub StopServer()
        ' Kill is used only while the process runs, because Process.Kill throws on a process that
        ' has already exited.
        If server IsNot Nothing AndAlso Not server.HasExited Then server.Kill()
        If server IsNot Nothing Then server.WaitForExit()
        ' Clearing the field lets Dispose call this again after a test has already stopped the
        ' server.
        server = Nothing
    End Sub

    ''' <summary>
    ''' Runs the check and answers each message box with its last button (No, or OK), returning
    ''' for each the caption and the buttons it offered.
    ''' </summary>
    Private Function Check(ByVal notify As Boolean) As List(Of String)
        Dim shown As New List(Of String)
        ' A WinForms timer ticks on the UI thread, and a modal message box runs its own message
        ' loop. That is how the handler can answer boxes shown while CheckForUpdates is still
        ' running.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       ' ToList takes a snapshot first, because clicking a button
                                       ' closes its box and changes OpenForms.
                                       For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           ' Sorting by Left makes Last the rightmost button: No
                                           ' in a Yes/No box, and OK when it is alone.
                                           Dim buttons As Button() = box.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).ToArray()
                                           shown.Add(box.Text & ": " & String.Join(" ", buttons.Select(Function(b) b.Text)))
                                           buttons.Last().PerformClick()
                                       Next
                                   End Sub
            timer.Start()
            ' The check runs synchronously, and the Using block stops the timer once it returns.
            Member(window, "CheckForUpdates", PhotoStamper.PhotoStamper.updateStatus.WholeProgram, notify)
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub ANewerVersionIsOfferedAndTheSameIsNot()
        Serve("3.8")
        Assert.Equal({"Photo Stamper Update: Yes No"}, Check(False))
        StopServer()
        ' 3.10 is offered just like 3.8, so versions are not compared as text, where "3.10" would
        ' sort before "3.8".
        Serve("3.10")
        Assert.Equal({"Photo Stamper Update: Yes No"}, Check(False))
        StopServer()
        Serve("3.7.2.1")
        Assert.Equal({StringLookup.Lookup(698443312) & ": OK"}, Check(True))
        Assert.Empty(Check(False))
    End Sub

    <Fact>
    Public Sub AnUnreachableServerIsReportedOnlyWhenAsked()
        ' No server was started here, so the check cannot connect, and the error box appears only
        ' when notify is True.
        Assert.Equal({"Error: OK"}, Check(True))
        Assert.Empty(Check(False))
    End Sub

End Class
