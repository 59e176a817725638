''' <summary>The jobs of the main window that stay in memory: entries, browsing, search, copy, options.</summary>
Public Class MainWindowTests
    ''' <summary>
    ''' The full stored line of each entry, in the order ListBox2 shows its website.
    ''' </summary>
    Private Shared Function Entries(form As PasswordManagerLite.Form1) As String()
        Return form.ListBox1.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub Start_ShowsVersionAndBackupStateAndRemovesALeftoverPackage()
        OnUi(Sub()
                 Dim form = MainWindow()
                 ' StartMessages is empty, so the first start, made with no Answer steps, showed
                 ' no message box; any box would have been noted as unexpected.
                 Assert.Empty(StartMessages)
                 ' Read at that first start, before any test wrote a backup.
                 Assert.Equal("Restore backup (missing)", StartBackupMenu)
                 Assert.Equal("v" & form.ProductVersion, form.ToolStripStatusLabel1.Text)
                 IO.File.WriteAllText(StartupFile("PMLite_setup.exe"), "left over")
                 IO.File.WriteAllText(StartupFile("crPW_BACKUP.txt"), "backup")
                 ' No steps, so any box this restart opens shows up in Seen.
                 Answer()
                 ' A new default instance runs the start again: it deletes the leftover package
                 ' and finds the backup written above.
                 form = Restart()
                 Assert.Empty(Seen)
                 Assert.False(IO.File.Exists(StartupFile("PMLite_setup.exe")))
                 Assert.Equal("Restore backup (present)", form.RestoreBackupToolStripMenuItem.Text)
                 IO.File.Delete(StartupFile("crPW_BACKUP.txt"))
                 ' After the backup is deleted, the next start reports it missing.
                 form = Restart()
                 Assert.Equal("Restore backup (missing)", form.RestoreBackupToolStripMenuItem.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Add_MakesOneEntryAndMarksTheListNotSaved()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "www.example.com", "me@example.com", "secret")
                 ' One entry is stored as website#x#email*x*password@x@, and ListBox2 gets the
                 ' website alone.
                 Assert.Equal({"www.example.com#x#me@example.com*x*secret@x@"}, Entries(form))
                 Assert.Equal({"www.example.com"}, form.ListBox2.Items.Cast(Of String)())
                 Assert.Equal("Websites: (1)", form.Label8.Text)
                 Assert.Equal("Not Saved", form.ToolStripStatusLabel2.Text)
                 ' ADD empties the three fields once the entry is in.
                 Assert.Equal({"", "", ""}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub Add_RefusesAnEmptyFieldAndAsksBeforeAWebsiteTwice()
        OnUi(Sub()
                 Dim form = MainWindow()
                 Answer("OK")
                 ' The empty email field refuses the entry with one box and adds nothing.
                 AddEntry(form, "www.example.com", "", "secret")
                 Assert.Equal({"Make sure all textfields contain text!"}, Seen)
                 Assert.Empty(Entries(form))

                 AddEntry(form, "www.example.com", "me@example.com", "secret")
                 Answer("No")
                 ' The same website again makes a box ask; No keeps the single entry, while Yes
                 ' below adds a second line with that website.
                 AddEntry(form, "www.example.com", "other@example.com", "other")
                 Assert.StartsWith("Item already listed!", Seen.Single())
                 Assert.Single(Entries(form))
                 Answer("Yes")
                 AddEntry(form, "www.example.com", "other@example.com", "other")
                 Assert.Equal(2, form.ListBox2.Items.Count)
                 Assert.Equal("Websites: (2)", form.Label8.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Clear_EmptiesTheThreeFields()
        OnUi(Sub()
                 Dim form = MainWindow()
                 form.TextBox1.Text = "www.example.com"
                 form.TextBox2.Text = "me@example.com"
                 form.TextBox3.Text = "secret"
                 Click(form.Label9)
                 Assert.Equal({"", "", ""}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub Change_ReplacesTheSelectedEntryAfterAYes()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "a.example.com", "a@example.com", "first")
                 AddEntry(form, "b.example.com", "b@example.com", "second")
                 ' Selecting a website fills the three fields from its entry, so only the password
                 ' differs when the change runs.
                 form.ListBox2.SelectedIndex = 1
                 form.TextBox3.Text = "changed"
                 Answer("Yes")
                 ' Label11 asks first and, after Yes, rewrites the selected entry in place at
                 ' index 1.
                 Click(form.Label11)
                 Assert.Equal({"Are you sure you want to change this item?"}, Seen)
                 Assert.Equal({"a.example.com#x#a@example.com*x*first@x@", "b.example.com#x#b@example.com*x*changed@x@"}, Entries(form))
                 Assert.Equal({"a.example.com", "b.example.com"}, form.ListBox2.Items.Cast(Of String)())

                 ' to a website that the other entry has: both lists keep one line an entry
                 form.ListBox2.SelectedIndex = 1
                 ' Changing the website to one the other entry has keeps two lines in each list
                 ' rather than merging them.
                 form.TextBox1.Text = "a.example.com"
                 Answer("Yes")
                 Click(form.Label11)
                 Assert.Equal({"a.example.com#x#a@example.com*x*first@x@", "a.example.com#x#b@example.com*x*changed@x@"}, Entries(form))
                 Assert.Equal({"a.example.com", "a.example.com"}, form.ListBox2.Items.Cast(Of String)())
             End Sub)
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheSelectedEntryAfterAYesAndNeedsASelection()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "a.example.com", "a@example.com", "first")
                 AddEntry(form, "b.example.com", "b@example.com", "second")
                 Answer("OK")
                 ' With nothing selected in ListBox2, delete shows a box and removes nothing.
                 Click(form.Label12)
                 Assert.Equal({"Select item from website list to remove."}, Seen)
                 Assert.Equal(2, Entries(form).Length)

                 form.ListBox2.SelectedIndex = 0
                 Answer("Yes")
                 Click(form.Label12)
                 ' The prompt names the selected website; after Yes both lists and the count label
                 ' lose that entry.
                 Assert.Equal({"Delete 'a.example.com' entry?"}, Seen)
                 Assert.Equal({"b.example.com#x#b@example.com*x*second@x@"}, Entries(form))
                 Assert.Equal({"b.example.com"}, form.ListBox2.Items.Cast(Of String)())
                 Assert.Equal("Websites: (1)", form.Label8.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Browse_FillsTheFieldsAndWrapsAtBothEnds()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "a.example.com", "a@example.com", "first")
                 AddEntry(form, "b.example.com", "b@example.com", "second")
                 AddEntry(form, "c.example.com", "c@example.com", "third")
                 form.ListBox2.SelectedIndex = 1
                 Assert.Equal({"b.example.com", "b@example.com", "second"}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
                 ' Label4 counts from 1: index 1 of three entries reads 2 of 3.
                 Assert.Equal("2 of 3", form.Label4.Text)
                 Click(form.Label14)
                 ' Label14 steps forward and wraps: 2 to 3, then 3 back to 1.
                 Click(form.Label14)
                 Assert.Equal("1 of 3", form.Label4.Text)
                 Assert.Equal("a.example.com", form.TextBox1.Text)
                 ' Label13 steps back and wraps the other way: from 1 to 3, filling the fields
                 ' from that entry.
                 Click(form.Label13)
                 Assert.Equal("3 of 3", form.Label4.Text)
                 Assert.Equal({"c.example.com", "c@example.com", "third"}, {form.TextBox1.Text, form.TextBox2.Text, form.TextBox3.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub Search_SelectsTheFirstMatchFromThreeLetters()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "alpha.example.com", "a@example.com", "first")
                 AddEntry(form, "beta.example.com", "b@example.com", "second")
                 AddEntry(form, "betamax.example.com", "c@example.com", "third")
                 form.TextBox4.Text = "be"
                 ' Two letters select nothing.
                 Assert.Equal(-1, form.ListBox2.SelectedIndex)
                 form.TextBox4.Text = "bet"
                 ' From three letters the first matching website in list order is selected, beta
                 ' before betamax, and its fields are filled.
                 Assert.Equal("beta.example.com", form.ListBox2.SelectedItem)
                 Assert.Equal("second", form.TextBox3.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Copy_PutsEachFieldOnTheClipboard()
        OnUi(Sub()
                 Dim form = MainWindow()
                 form.TextBox1.Text = "www.example.com"
                 form.TextBox2.Text = "me@example.com"
                 form.TextBox3.Text = "secret"
                 ' PictureBox3, 2 and 1 copy website, email and password in turn; the clipboard
                 ' works here because the Driver's thread is STA.
                 Click(form.PictureBox3)
                 Assert.Equal("www.example.com", Clipboard.GetText())
                 Click(form.PictureBox2)
                 Assert.Equal("me@example.com", Clipboard.GetText())
                 Click(form.PictureBox1)
                 Assert.Equal("secret", Clipboard.GetText())
             End Sub)
    End Sub

    <Fact>
    Public Sub Reveal_ShowsAndHidesThePassword()
        OnUi(Sub()
                 Dim form = MainWindow()
                 ' LinkLabel2 toggles TextBox3 between plain text (PasswordChar 0, link reads
                 ' "***") and masked with '*' (link reads "123").
                 ClickLink(form.LinkLabel2)
                 Assert.Equal(ChrW(0), form.TextBox3.PasswordChar)
                 Assert.Equal("***", form.LinkLabel2.Text)
                 ClickLink(form.LinkLabel2)
                 Assert.Equal("*"c, form.TextBox3.PasswordChar)
                 Assert.Equal("123", form.LinkLabel2.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Visit_OpensAWebsiteAndRefusesAnythingElse()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "notawebsite", "a@example.com", "first")
                 AddEntry(form, "www.example.com", "b@example.com", "second")
                 ' ListBox2 has no public way to raise a double-click, so the protected
                 ' OnDoubleClick is invoked by reflection.
                 Dim doubleClick = Sub() GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.ListBox2, {EventArgs.Empty})
                 form.ListBox2.SelectedIndex = 1
                 doubleClick()
                 Assert.Equal({"http://www.example.com"}, ExplorerCalls())
                 form.ListBox2.SelectedIndex = 0
                 Answer("OK")
                 doubleClick()
                 ' The entry "notawebsite" is refused with one box.
                 Assert.StartsWith("A valid website address is required.", Seen.Single())
             End Sub)
    End Sub

    <Fact>
    Public Sub OpenDirectory_OpensTheProgramsFolder()
        OnUi(Sub()
                 Dim form = MainWindow()
                 form.OpenBackupLocationToolStripMenuItem.PerformClick()
                 ' Opens the folder the program runs from, where crPW.txt and its backup are
                 ' written.
                 Assert.Equal({Application.StartupPath}, ExplorerCalls())
             End Sub)
    End Sub

    <Fact>
    Public Sub Options_ToggleAndTheAutoCloseCountdownResetsOnAMouseMove()
        OnUi(Sub()
                 Dim form = MainWindow()
                 form.ClearClipboardOnExitToolStripMenuItem.PerformClick()
                 ' Each click flips eraseClipboard, and the status label shows ClearOnExit while
                 ' it is on.
                 Assert.True(form.eraseClipboard)
                 Assert.Equal("ClearOnExit", form.ToolStripStatusLabel4.Text)
                 form.ClearClipboardOnExitToolStripMenuItem.PerformClick()
                 Assert.False(form.eraseClipboard)

                 form.WindowToolStripMenuItem.PerformClick()
                 Assert.False(form.ShowInTaskbar)
                 form.WindowToolStripMenuItem.PerformClick()
                 Assert.True(form.ShowInTaskbar)

                 ' Sets Left, lets the move handlers run through DoEvents, and returns where the
                 ' window ended.
                 Dim moveLeftTo = Function(x As Integer)
                                      form.Left = x
                                      Application.DoEvents()
                                      Return form.Left
                                  End Function
                 ' In its starting state the boundary option pulls -50 back to 0; one click lets
                 ' -50 stand, and the next puts the window back at 0 at once.
                 Assert.Equal(0, moveLeftTo(-50))
                 form.FixedToScreenboundaryToolStripMenuItem.PerformClick()
                 Assert.Equal(-50, moveLeftTo(-50))
                 form.FixedToScreenboundaryToolStripMenuItem.PerformClick()
                 Assert.Equal(0, form.Left)

                 form.AutoCloseApplicationToolStripMenuItem.PerformClick()
                 ' The first click turns the countdown off; the second warns that changes can't be
                 ' saved and starts it.
                 Assert.False(form.tmr_autoclose.Enabled)
                 Answer("OK")
                 form.AutoCloseApplicationToolStripMenuItem.PerformClick()
                 Assert.Equal({"When the option Auto-Close is on, you can't save changes."}, Seen)
                 Assert.True(form.tmr_autoclose.Enabled)
                 Dim until = Date.Now.AddSeconds(2.5)
                 While Date.Now < until
                     Application.DoEvents()
                 End While
                 ' After 2.5 s of pumped messages the label has dropped into 09 : 50 to 09 : 58,
                 ' and a mouse move with no button resets it to 09 : 59.
                 Assert.Matches("^09 : 5[0-8]$", form.Label7.Text)
                 form.Form1_MouseMove(form, New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
                 Assert.Equal("09 : 59", form.Label7.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Drag_MovesTheMainWindowAndThePinDialogWithTheMouse()
        OnUi(Sub()
                 Dim form = MainWindow()
                 ' window is typed Object so each call binds late, by name, to the handlers both
                 ' forms have.
                 For Each window As Object In {form, form.pasForm}
                     Dim start As Point = window.Location
                     window.Form1_MouseDown(window, New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
                     window.Form1_MouseMove(window, New MouseEventArgs(MouseButtons.Left, 0, 14, 8, 0))
                     window.Form1_MouseUp(window, New MouseEventArgs(MouseButtons.Left, 1, 14, 8, 0))
                     window.Form1_MouseMove(window, New MouseEventArgs(MouseButtons.None, 0, 30, 30, 0))
                     ' Down at (10, 5) and a move to (14, 8) shift the window by (4, 3); after
                     ' MouseUp, a move to (30, 30) leaves it there.
                     Assert.Equal(start + New Size(4, 3), window.Location)
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub Generator_GivesAPasswordOfTheChosenLengthAndOpensAgainAfterClosing()
        OnUi(Sub()
                 Dim form = MainWindow()
                 form.GenerratePasswordToolStripMenuItem.PerformClick()
                 Assert.True(form.gform.Visible)
                 ' The generator opens at length 16 and gives exactly as many characters as asked,
                 ' all from its set.
                 Assert.Equal(16D, form.gform.NumericUpDown1.Value)
                 form.gform.NumericUpDown1.Value = 40
                 form.gform.Button1.PerformClick()
                 Assert.Matches("^[A-Za-z0-9!@#$%&*()\-_=+\[\]{};:,.<>?/]{40}$", form.gform.TextBox1.Text)
                 Dim first = form.gform.TextBox1.Text
                 ' Close only hides it, so the same instance opens again and gives a different
                 ' 40-character password.
                 form.gform.Close()
                 Assert.False(form.gform.Visible)
                 form.GenerratePasswordToolStripMenuItem.PerformClick()
                 form.gform.Button1.PerformClick()
                 Assert.Equal(40, form.gform.TextBox1.Text.Length)
                 Assert.NotEqual(first, form.gform.TextBox1.Text)
                 form.gform.Close()
                 ClickLink(form.pasForm.LinkLabel1)
                 Assert.True(form.pasForm.kform.Visible)
                 form.pasForm.kform.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Information_ShowsTheVersionAndOpensAgainAfterClosing()
        OnUi(Sub()
                 Dim form = MainWindow()
                 form.InfoAboutProgramToolStripMenuItem.PerformClick()
                 Assert.True(form.iform.Visible)
                 ' Label21 shows the product version; Close hides the window, so the same instance
                 ' can be shown again.
                 Assert.Equal(form.ProductVersion, form.iform.Label21.Text)
                 form.iform.Close()
                 Assert.False(form.iform.Visible)
                 form.InfoAboutProgramToolStripMenuItem.PerformClick()
                 Assert.True(form.iform.Visible)
                 form.iform.Close()
             End Sub)
    End Sub
End Class
