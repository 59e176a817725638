''' <summary>Save, open and backup of the encrypted file, behind the PIN dialog.</summary>
Public Class FileTests
    ''' <summary>
    ''' Start of the message a refused open shows; the tests compare only the start of the box's
    ''' text with it.
    ''' </summary>
    Private Const NotCorrect As String = "Your pincode, keycolor or encryption-mode is not set correct."

    ''' <summary>Two entries in the list, saved through File > Save with the PIN dialog's current choices.</summary>
    Private Shared Sub SaveTwoEntries(form As PasswordManagerLite.Form1, pin As String)
        AddEntry(form, "a.example.com", "a@example.com", "first")
        ' The non-ASCII letter in this password checks that the open brings it back unchanged.
        AddEntry(form, "b.example.com", "b@example.com", "sécond")
        ' "PIN:1234" has no '|', so the Driver puts 1234 into both PIN boxes and clicks OK; "OK"
        ' then answers the box that reports the save.
        Answer("PIN:" & pin, "OK")
        form.SaveToolStripMenuItem.PerformClick()
    End Sub

    Private Shared Sub OpenFile(form As PasswordManagerLite.Form1, ParamArray answers As String())
        ' Emptied first so the checks after the open see only what the file brought back, not the
        ' entries added before the save.
        form.ListBox1.Items.Clear()
        form.ListBox2.Items.Clear()
        Answer(answers)
        form.OpenToolStripMenuItem.PerformClick()
        ' Fails when a step went unused, i.e. the open showed fewer dialogs than expected; an
        ' extra dialog lands in Seen as unexpected instead.
        Assert.Empty(Unanswered())
    End Sub

    <Fact>
    Public Sub SaveAndOpen_WithAes_BringTheEntriesBack()
        OnUi(Sub()
                 Dim form = MainWindow()
                 SaveTwoEntries(form, "1234")
                 ' MainWindow left RadioButton2 checked, and the message names that choice
                 ' AES-ECB.
                 Assert.Equal({"Saved! " & vbNewLine & "(using: AES-ECB)"}, Seen)
                 Assert.Equal("Saved!", form.ToolStripStatusLabel2.Text)
                 ' One line per entry, none holding the plain password, and key.sec written beside
                 ' it.
                 Assert.Equal(2, IO.File.ReadAllLines(StartupFile("crPW.txt")).Length)
                 Assert.DoesNotContain("first", IO.File.ReadAllText(StartupFile("crPW.txt")))
                 Assert.True(IO.File.Exists(StartupFile("key.sec")))

                 OpenFile(form, "PIN:1234")
                 Assert.Empty(Seen)
                 ' Each entry comes back as website#x#email*x*password@x@, while ListBox2 holds
                 ' only the website at the same index.
                 Assert.Equal({"a.example.com#x#a@example.com*x*first@x@", "b.example.com#x#b@example.com*x*sécond@x@"}, form.ListBox1.Items.Cast(Of String)())
                 Assert.Equal({"a.example.com", "b.example.com"}, form.ListBox2.Items.Cast(Of String)())
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveAndOpen_With3Des_BringTheEntriesBackAndAnotherPinIsRefused()
        OnUi(Sub()
                 Dim form = MainWindow()
                 ' RadioButton1 picks 3DES-CBC, which the PIN dialog keeps as mode 0.
                 form.pasForm.RadioButton1.Checked = True
                 SaveTwoEntries(form, "1234")
                 Assert.Equal({"Saved! " & vbNewLine & "(using: 3DES-CBC)"}, Seen)
                 Assert.Equal(0, form.pasForm.mode)

                 OpenFile(form, "PIN:1234")
                 Assert.Empty(Seen)
                 Assert.Equal({"a.example.com", "b.example.com"}, form.ListBox2.Items.Cast(Of String)())
                 ' Substring(16) skips "b.example.com#x#", 13 letters plus the 3 of the separator,
                 ' leaving email and password.
                 Assert.Equal("b@example.com*x*sécond@x@", form.ListBox1.Items(1).ToString().Substring(16))

                 ' The same file under PIN 9999 is refused with one box and loads no entry.
                 OpenFile(form, "PIN:9999", "OK")
                 Assert.StartsWith(NotCorrect, Seen.Single())
                 Assert.Empty(form.ListBox2.Items)
             End Sub)
    End Sub

    <Fact>
    Public Sub Open_RefusesAnotherColourOrMethodAndAMissingFile()
        OnUi(Sub()
                 Dim form = MainWindow()
                 ' No file yet: two message boxes follow the PIN dialog, and only the first is
                 ' checked.
                 OpenFile(form, "PIN:1234", "OK", "OK")
                 Assert.Equal("File does not exist.", Seen(0))

                 SaveTwoEntries(form, "1234")
                 ' k3 in place of k1, which MainWindow clicked before the save, is enough to
                 ' refuse the same PIN.
                 Click(form.pasForm.k3)
                 OpenFile(form, "PIN:1234", "OK")
                 Assert.StartsWith(NotCorrect, Seen.Single())
                 Assert.Empty(form.ListBox2.Items)

                 Click(form.pasForm.k1)
                 ' Back to k1 but with 3DES chosen while the file was saved under AES: refused as
                 ' well.
                 form.pasForm.RadioButton1.Checked = True
                 OpenFile(form, "PIN:1234", "OK")
                 Assert.StartsWith(NotCorrect, Seen.Single())
                 Assert.Empty(form.ListBox2.Items)
             End Sub)
    End Sub

    <Fact>
    Public Sub Save_AsksBeforeOverwritingAndSavesAfterACancelledDialog()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "a.example.com", "a@example.com", "first")
                 Answer("PIN-Cancel")
                 form.SaveToolStripMenuItem.PerformClick()
                 ' A cancelled PIN dialog writes nothing, and the next Save still asks for the
                 ' PIN.
                 Assert.False(IO.File.Exists(StartupFile("crPW.txt")))

                 Answer("PIN:1234", "OK")
                 form.SaveToolStripMenuItem.PerformClick()
                 Assert.Single(IO.File.ReadAllLines(StartupFile("crPW.txt")))

                 AddEntry(form, "b.example.com", "b@example.com", "second")
                 ' Once crPW.txt exists, Save asks to overwrite after the PIN; Yes writes both
                 ' entries.
                 Answer("PIN:1234", "Yes", "OK")
                 form.SaveToolStripMenuItem.PerformClick()
                 Assert.Equal("Are you sure you want to overwrite the file?", Seen(0))
                 Assert.Equal(2, IO.File.ReadAllLines(StartupFile("crPW.txt")).Length)

                 AddEntry(form, "c.example.com", "c@example.com", "third")
                 ' No leaves the file as it was, the status Not Saved and usersaved False; the
                 ' last OK answers the box that follows.
                 Answer("PIN:1234", "No", "OK")
                 form.SaveToolStripMenuItem.PerformClick()
                 Assert.Equal("Not Saved", form.ToolStripStatusLabel2.Text)
                 Assert.False(form.usersaved)
             End Sub)
    End Sub

    <Fact>
    Public Sub Save_AnEmptyOrUnequalPinSavesNothing()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "a.example.com", "a@example.com", "first")
                 ' One Save call takes three PIN answers. "1234|" leaves the repeat box empty and
                 ' "1234|4321" gives unequal codes; each is refused with a box while the dialog
                 ' stays open. Then its X closes it with nothing written.
                 Answer("PIN:1234|", "OK", "PIN:1234|4321", "OK", "PIN-X")
                 form.SaveToolStripMenuItem.PerformClick()
                 Assert.Empty(Unanswered())
                 Assert.StartsWith("One of the text fields is empty.", Seen(0))
                 Assert.StartsWith("The two pincodes are not the same!", Seen(1))
                 Assert.False(IO.File.Exists(StartupFile("crPW.txt")))
                 Assert.False(IO.File.Exists(StartupFile("key.sec")))
                 Assert.False(form.pasForm.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub Backup_IsCreatedComparedAndRestored()
        OnUi(Sub()
                 Dim form = MainWindow()
                 SaveTwoEntries(form, "1234")
                 Assert.Equal(" backup: not created ", form.ToolStripStatusLabel3.Text)
                 ' Yes to "Create a backup?" and OK to the report; the backup is then a copy of
                 ' crPW.txt.
                 Answer("Yes", "OK")
                 form.BackupMyEncryptedFileToolStripMenuItem.PerformClick()
                 Assert.Equal({"Create a backup?", "Backup created! (crPW_BACKUP.txt)"}, Seen)
                 Assert.Equal(IO.File.ReadAllText(StartupFile("crPW.txt")), IO.File.ReadAllText(StartupFile("crPW_BACKUP.txt")))
                 Assert.Equal(" backup: uptodate! ", form.ToolStripStatusLabel3.Text)
                 Assert.Equal("Restore backup (present)", form.RestoreBackupToolStripMenuItem.Text)

                 Dim saved = IO.File.ReadAllText(StartupFile("crPW.txt"))
                 AddEntry(form, "c.example.com", "c@example.com", "third")
                 Answer("PIN:1234", "Yes", "OK")
                 form.SaveToolStripMenuItem.PerformClick()
                 ' Saving a third entry makes crPW.txt differ from the backup, shown as old.
                 Assert.Equal(" backup: old ", form.ToolStripStatusLabel3.Text)

                 ' Yes to restore and OK to its report put the two-entry file back.
                 Answer("Yes", "OK")
                 form.RestoreBackupToolStripMenuItem.PerformClick()
                 Assert.StartsWith("Backup restored!", Seen(1))
                 Assert.Equal(saved, IO.File.ReadAllText(StartupFile("crPW.txt")))
             End Sub)
    End Sub
End Class
