''' <summary>
''' Exit and the settings file end the process, so these start the real program in a folder of its
''' own, as its users start it, and drive its windows with xdotool on the same display.
''' </summary>
Public Class ProgramTests
    Private Class RunningProgram
        Implements IDisposable
        ''' <summary>
        ''' The "N" format gives 32 hex digits without hyphens, so each instance gets its own fresh
        ''' folder.
        ''' </summary>
        Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "pml-tests-" & Guid.NewGuid().ToString("N"))
        Public ReadOnly Process As Process

        ''' <summary>Starts the program with the given app_setting.ini lines; asNobody starts it as a user who is not Administrator.</summary>
        Sub New(Optional settings As String() = Nothing, Optional asNobody As Boolean = False)
            IO.Directory.CreateDirectory(Folder)
            ' The "exe*" pattern also takes the config file, which is edited next; the program
            ' then runs and writes its files inside Folder.
            For Each file In IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "PasswordManagerLite.exe*").Concat(IO.Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "System.*.dll"))
                IO.File.Copy(file, IO.Path.Combine(Folder, IO.Path.GetFileName(file)))
            Next
            ' No update server answers here, so the start asks nothing.
            Dim config = IO.Path.Combine(Folder, "PasswordManagerLite.exe.config")
            ' String.Replace leaves the text as it is when the config does not hold that port.
            IO.File.WriteAllText(config, IO.File.ReadAllText(config).Replace("localhost:8765", "localhost:8767"))
            ' Without settings, no app_setting.ini is written, so the folder starts without one.
            If settings IsNot Nothing Then IO.File.WriteAllLines(IO.Path.Combine(Folder, "app_setting.ini"), settings)
            ' setpriv switches to user nobody and group nogroup with no extra groups, then runs
            ' mono; UseShellExecute must be False for the working directory and environment
            ' variables to apply.
            Dim start As New ProcessStartInfo(If(asNobody, "setpriv", "mono"), If(asNobody, "--reuid=nobody --regid=nogroup --clear-groups mono ", "") & "PasswordManagerLite.exe") With {.WorkingDirectory = Folder, .UseShellExecute = False}
            ' MONO_IOMAP=all lets Mono resolve paths that differ in letter case or use
            ' backslashes.
            start.EnvironmentVariables("MONO_IOMAP") = "all"
            If asNobody Then
                ' HOME points at the test folder instead of the test user's home.
                start.EnvironmentVariables("HOME") = Folder
                ' The display's key, readable by that user.
                Dim displayKey = Environment.GetEnvironmentVariable("XAUTHORITY")
                ' EnvironmentVariables starts as a copy of this process's environment, so when
                ' XAUTHORITY is unset the child gets none.
                If displayKey IsNot Nothing Then
                    IO.File.WriteAllBytes(IO.Path.Combine(Folder, "Xauthority"), IO.File.ReadAllBytes(displayKey))
                    start.EnvironmentVariables("XAUTHORITY") = IO.Path.Combine(Folder, "Xauthority")
                End If
            End If
            Process = Diagnostics.Process.Start(start)
        End Sub

        Function FileLines(name As String) As String()
            Return IO.File.ReadAllLines(IO.Path.Combine(Folder, name))
        End Function

        Sub Dispose() Implements IDisposable.Dispose
            ' Waiting after Kill lets the process end and release its files before the folder and
            ' everything in it are deleted.
            If Not Process.HasExited Then Process.Kill()
            Process.WaitForExit()
            IO.Directory.Delete(Folder, True)
        End Sub
    End Class

    Private Shared Function Xdotool(arguments As String) As String
        Dim run = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Output is read asynchronously before the wait, so xdotool cannot stall on a full pipe;
        ' after 20 seconds it is killed, and Result holds whatever it wrote.
        Dim output = run.StandardOutput.ReadToEndAsync()
        If Not run.WaitForExit(20000) Then run.Kill()
        Return output.Result.Trim()
    End Function

    ''' <summary>The largest shown window whose title matches, with its position and size, once it is up.</summary>
    Private Shared Function FindWindow(title As String) As (Id As String, Bounds As Rectangle)
        For attempt = 1 To 100
            ' The title is passed as a regular expression, which is why callers anchor it with ^
            ' and $ and escape "?"; search prints one window id per line.
            Dim windows = Xdotool("search --onlyvisible --name """ & title & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(
                Function(id)
                    ' Every run of digits is taken in turn, so "Window 4194 Position: 40,50
                    ' (screen: 0) Geometry: 309x497" gives 4194, 40, 50, 0, 309, 497 and the
                    ' rectangle (40, 50, 309, 497).
                    Dim numbers = Text.RegularExpressions.Regex.Matches(Xdotool("getwindowgeometry " & id), "\d+").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) CInt(m.Value)).ToArray()
                    Return (id, New Rectangle(numbers(1), numbers(2), numbers(4), numbers(5)))
                End Function).Where(Function(w) w.Item2.Height > 60).OrderByDescending(Function(w) w.Item2.Height).ToArray()
            ' Up to 100 tries, 200 ms apart, give a window about 20 seconds plus xdotool's own
            ' time to appear before the exception.
            If windows.Any() Then Return windows.First()
            Threading.Thread.Sleep(200)
        Next
        Throw New Exception("No window " & title)
    End Function

    ''' <summary>Clicks a point of a window given in its designer's client coordinates (design size given), as the window is scaled on this display.</summary>
    Private Shared Sub ClickAt(window As (Id As String, Bounds As Rectangle), designSize As Size, x As Integer, y As Integer)
        ' With --window the point is relative to the window; integer division scales it, so x 24
        ' on a 309-wide design shown 618 wide becomes 48.
        Xdotool("mousemove --window " & window.Id & " " & x * window.Bounds.Width \ designSize.Width & " " & y * window.Bounds.Height \ designSize.Height)
        Threading.Thread.Sleep(200)
        Xdotool("click 1")
        Threading.Thread.Sleep(300)
    End Sub

    ''' <summary>Puts text on the clipboard from another program, or, given none, reads what the clipboard holds.</summary>
    Private Shared Function Xclip(Optional text As String = Nothing) As String
        ' Given no text, -o prints the clipboard; given text, xclip reads it from standard input
        ' and puts it on the clipboard.
        Dim run = Process.Start(New ProcessStartInfo("xclip", If(text Is Nothing, "-o ", "") & "-selection clipboard") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True})
        run.StandardInput.Write(text)
        ' Closing standard input ends xclip's input; Write(Nothing) writes nothing.
        run.StandardInput.Close()
        ' Output is read before WaitForExit so a full pipe cannot block xclip; setting the
        ' clipboard returns an empty string.
        Dim output = If(text Is Nothing, run.StandardOutput.ReadToEnd(), "")
        run.WaitForExit()
        Return output
    End Function

    Private Shared Sub PressKey(window As (Id As String, Bounds As Rectangle), key As String)
        ' Focus comes first so the key reaches that window and not whichever one was active.
        Xdotool("windowfocus " & window.Id)
        Xdotool("key " & key)
    End Sub

    Private Shared Sub TypeText(text As String)
        ' xdotool types into the focused window, so callers first click the field they want.
        Xdotool("type " & text)
        Threading.Thread.Sleep(200)
    End Sub

    ' Form1's title ends with the program's name; its design size, and the PIN dialog's.
    Private Const MainTitle As String = " - Password Manager Lite$"
    ''' <summary>
    ''' Client sizes from the designers, against which ClickAt scales its points.
    ''' </summary>
    Private Shared ReadOnly MainSize As New Size(309, 497)
    Private Shared ReadOnly PinSize As New Size(261, 425)

    ''' <summary>The in-process main window is hidden while the real program has the display.</summary>
    Private Shared Sub WithTheDisplay(body As Action)
        OnUi(Sub()
                 ' Hiding the in-process Form1 and letting DoEvents process it keeps its window
                 ' out of the visible-window searches made for the real program.
                 PasswordManagerLite.My.MyProject.Forms.Form1.Hide()
                 Application.DoEvents()
                 body()
             End Sub)
    End Sub

    <Fact>
    Public Sub Start_NotAsAdministratorSaysSoAndEnds()
        WithTheDisplay(Sub()
                           Using program As New RunningProgram(asNobody:=True)
                               PressKey(FindWindow("Please Run as Administrator!"), "Return")
                               ' Return dismisses the message, and the process must then end
                               ' within 20 seconds.
                               Assert.True(program.Process.WaitForExit(20000))
                           End Using
                       End Sub)
    End Sub

    <Fact>
    Public Sub Settings_AreReadBackAtStartAndWrittenOnExitThatClearsTheClipboard()
        WithTheDisplay(Sub()
                           ' Eight lines; the last two, 40 and 50, are the window position checked
                           ' below, and the whole file must come back unchanged on exit.
                           Dim settings = {"False", "True", "False", "False", "False", "False", "40", "50"}
                           Using program As New RunningProgram(settings)
                               Dim main = FindWindow(MainTitle)
                               Assert.Equal(New Point(40, 50), main.Bounds.Location)
                               ' The clipboard is filled by another program first, so the clearing
                               ' on exit can be seen.
                               Xclip("copied elsewhere")
                               Assert.Equal("copied elsewhere", Xclip())
                               ' File > Exit
                               ClickAt(main, MainSize, 24, 11)
                               ' The Exit item of the open File menu.
                               ClickAt(main, MainSize, 43, 158)
                               Assert.True(program.Process.WaitForExit(20000))
                               Assert.Equal(settings, program.FileLines("app_setting.ini"))
                               Assert.Equal("", Xclip())
                           End Using
                       End Sub)
    End Sub

    <Fact>
    Public Sub Exit_WithUnsavedChangesAsksAndYesSaves()
        WithTheDisplay(Sub()
                           Using program As New RunningProgram()
                               Dim main = FindWindow(MainTitle)
                               ' The three fields sit one above the other at design x 144; each is
                               ' clicked before its text is typed.
                               For Each field In {(118, "www.example.com"), (145, "me@example.com"), (172, "secret")}
                                   ClickAt(main, MainSize, 144, field.Item1)
                                   TypeText(field.Item2)
                               Next
                               ClickAt(main, MainSize, 121, 206)
                               ' Yes, then Cancel in the PIN dialog: the program stays, and X asks again
                               ClickAt(main, MainSize, 293, 10)
                               PressKey(FindWindow("Save changes\?"), "y")
                               ' The PIN dialog's title is exactly the program's name, so it is
                               ' anchored at both ends to keep it apart from the main title.
                               ClickAt(FindWindow("^Password Manager Lite$"), PinSize, 186, 403)
                               ' WaitForExit returning False means the process is still running
                               ' two seconds later.
                               Assert.False(program.Process.WaitForExit(2000))
                               ClickAt(main, MainSize, 293, 10)
                               PressKey(FindWindow("Save changes\?"), "y")
                               Dim pinDialog = FindWindow("^Password Manager Lite$")
                               ' The same PIN goes into both PIN fields, at design y 309 and 345,
                               ' before the button at 84, 403 is clicked.
                               ClickAt(pinDialog, PinSize, 135, 309)
                               TypeText("1234")
                               ClickAt(pinDialog, PinSize, 135, 345)
                               TypeText("1234")
                               ClickAt(pinDialog, PinSize, 84, 403)
                               ' Return dismisses the "Save to file" message, after which the
                               ' process must end.
                               PressKey(FindWindow("Save to file"), "Return")
                               Assert.True(program.Process.WaitForExit(20000))
                               ' The saved data is one line in crPW.txt, beside a key.sec file in
                               ' the same folder.
                               Assert.Single(program.FileLines("crPW.txt"))
                               Assert.True(IO.File.Exists(IO.Path.Combine(program.Folder, "key.sec")))
                           End Using
                       End Sub)
    End Sub
End Class
