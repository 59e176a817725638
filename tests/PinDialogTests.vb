''' <summary>The PIN dialog's own rules: its place, how it ends, key colour, PIN length counters.</summary>
Public Class PinDialogTests
    <Fact>
    Public Sub Dialog_OpensBesideTheMainWindowAndLeavesItEnabledHoweverItEnds()
        OnUi(Sub()
                 Dim form = MainWindow()
                 AddEntry(form, "a.example.com", "a@example.com", "first")
                 form.Left = 0
                 Answer("PIN-Cancel")
                 form.SaveToolStripMenuItem.PerformClick()
                 Assert.True(form.Enabled)
                 ' The dialog keeps its last location after it closes; with the main window at the
                 ' screen's left edge, it is placed 10 pixels to the right of the main window,
                 ' level with its top.
                 Assert.Equal(New Point(form.Right + 10, form.Top), form.pasForm.Location)

                 ' From the middle of the primary screen, the expected spot moves to the left
                 ' side: with Left at 960, for example, the dialog's x is 950 minus its own width.
                 form.Left = Screen.PrimaryScreen.Bounds.Width \ 2
                 Answer("PIN-X")
                 form.SaveToolStripMenuItem.PerformClick()
                 Assert.True(form.Enabled)
                 Assert.Equal(New Point(form.Left - 10 - form.pasForm.Width, form.Top), form.pasForm.Location)

                 Answer("PIN:1234", "OK")
                 form.SaveToolStripMenuItem.PerformClick()
                 ' Seen holds the one save message, so the two earlier runs, ended by Cancel and
                 ' by the close box, added nothing to it, and the main window is enabled again
                 ' after each of the three ends.
                 Assert.Equal({"Saved! " & vbNewLine & "(using: AES-ECB)"}, Seen)
                 Assert.True(form.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub KeyColour_EachSwatchSetsItsColourAndIsTheOnlyOneHighlighted()
        OnUi(Sub()
                 Dim dialog = MainWindow().pasForm
                 ' The two arrays pair by index, so swatch k1 goes with red and k8 with kaki;
                 ' changing either order breaks the pairing.
                 Dim swatches = {dialog.k1, dialog.k2, dialog.k3, dialog.k4, dialog.k5, dialog.k6, dialog.k7, dialog.k8}
                 Dim colours = {"red", "blue", "green", "black", "yellow", "purple", "rose", "kaki"}
                 For i = 0 To 7
                     Click(swatches(i))
                     ' The chosen colour is kept on the main form's default instance, not on the
                     ' dialog, so it is read through My.Forms.
                     Assert.Equal(colours(i), PasswordManagerLite.My.MyProject.Forms.Form1.myKey)
                     Assert.Equal("keycolor: " & colours(i), dialog.Label6.Text)
                     ' Exactly one swatch may have the FixedSingle border after each click, so a
                     ' new click must clear the border of the one chosen before.
                     Assert.Equal({swatches(i)}, swatches.Where(Function(k) k.BorderStyle = BorderStyle.FixedSingle))
                 Next
             End Sub)
    End Sub

    <Fact>
    Public Sub PinFields_CountDownFromMax128AndForgetTooLongText()
        OnUi(Sub()
                 Dim dialog = MainWindow().pasForm
                 dialog.TextBox1.Text = "1234"
                 dialog.TextBox2.Text = New String("x"c, 100)
                 ' Each counter shows 128 minus the text length: 128 − 4 = 124 and 128 − 100 = 28.
                 Assert.Equal({"124", "28"}, {dialog.Label9.Text, dialog.Label10.Text})
                 ' At 129 characters the text is over the limit, so it is emptied and the counter
                 ' shows the limit rather than a number.
                 dialog.TextBox1.Text = New String("x"c, 129)
                 Assert.Equal("", dialog.TextBox1.Text)
                 Assert.Equal("max 128", dialog.Label9.Text)
                 ' Empty text also shows "max 128", not the count 128.
                 dialog.TextBox2.Text = ""
                 Assert.Equal("max 128", dialog.Label10.Text)
             End Sub)
    End Sub
End Class
