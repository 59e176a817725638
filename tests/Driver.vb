''' <summary>
''' Drives the program's own windows as its start joins them: the default instance of Form1, with
''' the PIN dialog it holds. Every test body runs on one thread, as the program runs all its windows
''' on one, and the modal dialogs it opens are answered from a timer on that thread.
''' </summary>
Module Driver
    Public ReadOnly ProgramFiles As String() = {"crPW.txt", "key.sec", "crPW_BACKUP.txt", "app_setting.ini", "PMLite_setup.exe"}
    Public ReadOnly ExplorerLog As String = IO.Path.Combine(IO.Path.GetTempPath(), "pml-tests-explorer.log")
    Public ReadOnly StubsFolder As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))
    ''' <summary>The texts of the message boxes answered since the last Answer.</summary>
    Public Seen As New List(Of String)
    ''' <summary>What the first start left: the backup state of the File menu and its messages.</summary>
    Public StartBackupMenu As String
    Public StartMessages As String()

    Private ReadOnly work As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly steps As New Queue(Of String)
    Private WithEvents answerTimer As Timer
    Private ReadOnly uiThread As Threading.Thread = StartUiThread()

    Private Function StartUiThread() As Threading.Thread
        Environment.SetEnvironmentVariable("PATH", StubsFolder & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Environment.SetEnvironmentVariable("EXPLORER_LOG", ExplorerLog)
        ' The jobs run inside a message loop, as the program's handlers do: a modal dialog then has
        ' the active window as its owner, as in the program.
        Dim thread As New Threading.Thread(Sub()
                                               Dim poll As New Timer With {.Interval = 20}
                                               AddHandler poll.Tick, Sub()
                                                                         Dim job As Action = Nothing
                                                                         If work.TryTake(job) Then job()
                                                                     End Sub
                                               poll.Start()
                                               Application.Run()
                                           End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        Return thread
    End Function

    ''' <summary>Runs body on the one thread of the windows, then removes the program's files.</summary>
    Sub OnUi(body As Action)
        Dim failure As Exception = Nothing
        Using done As New Threading.ManualResetEventSlim
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             CleanProgramFiles()
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Sub CleanProgramFiles()
        For Each name In ProgramFiles
            IO.File.Delete(StartupFile(name))
        Next
        IO.File.Delete(ExplorerLog)
    End Sub

    ''' <summary>What explorer.exe was asked to open; it runs as a process of its own, so this waits for it.</summary>
    Function ExplorerCalls() As String()
        For i = 1 To 50
            If IO.File.Exists(ExplorerLog) Then Return IO.File.ReadAllLines(ExplorerLog)
            Threading.Thread.Sleep(100)
        Next
        Return {}
    End Function

    Function StartupFile(name As String) As String
        Return IO.Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>
    ''' The main window as the start makes it, shown once with the current user as the program's
    ''' start sets it, and emptied for each test; the PIN dialog back at its designer's choices.
    ''' </summary>
    Function MainWindow() As PasswordManagerLite.Form1
        Dim form = PasswordManagerLite.My.MyProject.Forms.Form1
        If StartMessages Is Nothing Then
            CleanProgramFiles()
            Threading.Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
            Answer()
            form.Show()
            StartBackupMenu = form.RestoreBackupToolStripMenuItem.Text
            StartMessages = Seen.ToArray()
        End If
        form.Show()
        form.ListBox1.Items.Clear()
        form.ListBox2.Items.Clear()
        form.TextBox1.Text = ""
        form.TextBox2.Text = ""
        form.TextBox3.Text = ""
        form.pasForm.RadioButton2.Checked = True
        Click(form.pasForm.k1)
        Return form
    End Function

    ''' <summary>The next start of the program: the main window made anew as the default instance, and shown.</summary>
    Function Restart() As PasswordManagerLite.Form1
        PasswordManagerLite.My.MyProject.Forms.Form1 = Nothing
        PasswordManagerLite.My.MyProject.Forms.Form1.Show()
        Return PasswordManagerLite.My.MyProject.Forms.Form1
    End Function

    ''' <summary>Adds an entry as a user does: the three fields, then ADD.</summary>
    Sub AddEntry(form As PasswordManagerLite.Form1, website As String, email As String, password As String)
        form.TextBox1.Text = website
        form.TextBox2.Text = email
        form.TextBox3.Text = password
        Click(form.Label10)
    End Sub

    ''' <summary>A mouse click on a control that has no PerformClick (labels, pictures).</summary>
    Sub Click(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>A click on the link of a link label.</summary>
    Sub ClickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>
    ''' Answers the modal dialogs that the next calls open, in order. "PIN:code" (or "PIN:code|repeat")
    ''' fills the PIN dialog and clicks OK, "PIN-Cancel" clicks its Cancel and "PIN-X" its X; any other
    ''' step clicks that button of the message box then open, after noting its text in Seen. A dialog
    ''' that no step expects is noted too and closed, so that the test fails instead of waiting.
    ''' </summary>
    Sub Answer(ParamArray answers As String())
        steps.Clear()
        Seen.Clear()
        For Each s In answers
            steps.Enqueue(s)
        Next
        If answerTimer Is Nothing Then answerTimer = New Timer With {.Interval = 50}
        answerTimer.Start()
    End Sub

    ''' <summary>The steps of the last Answer that no dialog took.</summary>
    Function Unanswered() As String()
        Return steps.ToArray()
    End Function

    ' A timer does not tick again while its Tick runs, so a click that opens the next dialog is
    ' posted to run after the Tick; until it has run, the timer waits.
    Private clickPending As Boolean

    Private Sub ClickLater(click As Action)
        clickPending = True
        PasswordManagerLite.My.MyProject.Forms.Form1.BeginInvoke(Sub()
                                                                      clickPending = False
                                                                      click()
                                                                  End Sub)
    End Sub

    Private Sub answerTimer_Tick(sender As Object, e As EventArgs) Handles answerTimer.Tick
        If clickPending Then Exit Sub
        Dim pinDialog = PasswordManagerLite.My.MyProject.Forms.Form1.pasForm
        Dim messageBox = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
        Dim stepText = If(steps.Count > 0, steps.Peek(), "")
        If messageBox IsNot Nothing Then
            If stepText.StartsWith("PIN") Then Exit Sub
            Seen.Add(CStr(messageBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(messageBox)))
            If stepText = "" Then Seen.Add("(unexpected)") Else steps.Dequeue()
            Dim buttons = messageBox.Controls.OfType(Of Button)()
            Dim button = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = stepText), buttons.First())
            ClickLater(AddressOf button.PerformClick)
        ElseIf pinDialog.Visible AndAlso (stepText.StartsWith("PIN") OrElse stepText = "") Then
            If stepText = "" Then
                Seen.Add("(unexpected PIN dialog)")
                stepText = "PIN-Cancel"
            Else
                steps.Dequeue()
            End If
            If stepText = "PIN-Cancel" Then
                ClickLater(AddressOf pinDialog.Button2.PerformClick)
            ElseIf stepText = "PIN-X" Then
                ClickLater(Sub() Click(pinDialog.Label16))
            Else
                Dim codes = stepText.Substring(4).Split("|"c)
                pinDialog.TextBox1.Text = codes(0)
                pinDialog.TextBox2.Text = codes(codes.Length - 1)
                ClickLater(AddressOf pinDialog.Button1.PerformClick)
            End If
        End If
    End Sub
End Module
