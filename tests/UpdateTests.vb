''' <summary>The update check of the start, against an update server that the test serves on this machine.</summary>
Public Class UpdateTests
    ''' <summary>Serves version.txt with the given version and an installation package at the UpdateUrl of the tests' config.</summary>
    Private Shared Function ServeUpdate(version As String) As Net.HttpListener
        Dim server As New Net.HttpListener
        ' Listens on the UpdateUrl from this test assembly's configuration.
        server.Prefixes.Add(Configuration.ConfigurationManager.AppSettings("UpdateUrl"))
        server.Start()
        ' The variable is declared as Nothing first so the lambda can call itself through it.
        Dim serve As Action = Nothing
        serve = Sub()
                    server.BeginGetContext(Sub(result)
                                               ' After the Using block closes the server, the
                                               ' pending callback still runs; it returns here
                                               ' before EndGetContext.
                                               If Not server.IsListening Then Exit Sub
                                               Dim context = server.EndGetContext(result)
                                               ' The next BeginGetContext is started before this
                                               ' request is answered, so further requests can be
                                               ' accepted while this one is written.
                                               serve()
                                               ' Only /version.txt gets the version; every other
                                               ' path gets the text "installation package", which
                                               ' the test reads back as the downloaded file.
                                               Dim body = Text.Encoding.ASCII.GetBytes(If(context.Request.Url.AbsolutePath = "/version.txt", version, "installation package"))
                                               context.Response.OutputStream.Write(body, 0, body.Length)
                                               context.Response.Close()
                                           End Sub, Nothing)
                End Sub
        serve()
        Return server
    End Function

    <Fact>
    Public Sub Update_ANewerVersionIsDownloadedAndStartedAndRemovedAtTheNextStart()
        OnUi(Sub()
                 MainWindow()
                 Using server = ServeUpdate("99.0.0.0")
                     Answer("Yes")
                     Restart()
                 End Using
                 Assert.StartsWith("A new version (v99.0.0.0) is available.", Seen.Single())
                 Assert.Equal("installation package", IO.File.ReadAllText(StartupFile("PMLite_setup.exe")))
                 Assert.Equal(StartupFile("PMLite_setup.exe"), ExplorerCalls().Single().Replace("\", "/"))

                 ' The second start gets no answers, and it must neither ask anything nor leave
                 ' the downloaded package in place.
                 Answer()
                 Restart()
                 Assert.Empty(Seen)
                 Assert.False(IO.File.Exists(StartupFile("PMLite_setup.exe")))
             End Sub)
    End Sub

    <Fact>
    Public Sub Update_NoQuestionWhenTheServerHasNothingNewer()
        OnUi(Sub()
                 Dim form = MainWindow()
                 ' Serving the program's own ProductVersion means nothing newer is offered.
                 Using server = ServeUpdate(form.ProductVersion)
                     Answer()
                     Restart()
                 End Using
                 Assert.Empty(Seen)
                 Assert.False(IO.File.Exists(StartupFile("PMLite_setup.exe")))
             End Sub)
    End Sub

    <Fact>
    Public Sub Update_IsNotAskedAgainWhenShowInTaskbarChangesAtRunTime()
        OnUi(Sub()
                 Dim form = MainWindow()
                 Using server = ServeUpdate("99.0.0.0")
                     Answer()
                     ' Clicking twice returns the setting to where it was, and neither change may
                     ' bring up the update question.
                     form.WindowToolStripMenuItem.PerformClick()
                     form.WindowToolStripMenuItem.PerformClick()
                     Application.DoEvents()
                 End Using
                 Assert.Empty(Seen)
             End Sub)
    End Sub
End Class
