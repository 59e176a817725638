''' <summary>The PIN dialog's own rules: key colour, PIN length counters.</summary>
Public Class PinDialogTests
    <Fact>
    Public Sub KeyColour_EachSwatchSetsItsColourAndIsTheOnlyOneHighlighted()
        OnUi(Sub()
                 Dim dialog = MainWindow().pasForm
                 Dim swatches = {dialog.k1, dialog.k2, dialog.k3, dialog.k4, dialog.k5, dialog.k6, dialog.k7, dialog.k8}
                 Dim colours = {"red", "blue", "green", "black", "yellow", "purple", "rose", "kaki"}
                 For i = 0 To 7
                     Click(swatches(i))
                     Assert.Equal(colours(i), PasswordManagerLite.My.MyProject.Forms.Form1.myKey)
                     Assert.Equal("keycolor: " & colours(i), dialog.Label6.Text)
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
                 Assert.Equal({"124", "28"}, {dialog.Label9.Text, dialog.Label10.Text})
                 dialog.TextBox1.Text = New String("x"c, 129)
                 Assert.Equal("", dialog.TextBox1.Text)
                 Assert.Equal("max 128", dialog.Label9.Text)
                 dialog.TextBox2.Text = ""
                 Assert.Equal("max 128", dialog.Label10.Text)
             End Sub)
    End Sub
End Class
