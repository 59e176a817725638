''' <summary>
''' Dialog that collects a PIN typed twice, a key colour and a mode choice, and hands them to
''' Form1's default instance through its fields vpin, myKey and savepinresult. The PIN reaches
''' Form1.vpin only through Button1, once both boxes are filled and agree. myKey is written as soon
''' as a swatch or arrow changes the colour, so it keeps the last choice even if the dialog is then
''' cancelled. Colour has two paths: the k1 to k8 swatches set myKey directly, while the Label5 and
''' Label7 arrows step colorIndex and call setColorAndImages. The form's own mouse handlers let it
''' be dragged by any bare point of its surface, and the Load handler places it beside Form1.
''' </summary>
Public Class PForm
    ''' <summary>
    ''' Only Button2 and Label16 set this, and nothing here sets it back to False, so once True it
    ''' stays True for the life of this instance.
    ''' </summary>
    Public pressedCancel As Boolean = False
    ''' <summary>
    ''' 0 while RadioButton1 is checked and 1 while RadioButton2 is; it stays at its default 0 until
    ''' a radio button's CheckedChanged event runs.
    ''' </summary>
    Public mode As Integer
    ''' <summary>
    ''' True from a left-button press to its release on the form's own surface; MouseMove only moves
    ''' the form while it is set.
    ''' </summary>
    Public MoveForm As Boolean

    ''' <summary>
    ''' Grab point in the form's client coordinates, fixed for the whole drag. Because the form
    ''' moves under the cursor, the cursor returns to this point after each move: grab at (30,10),
    ''' move to (35,12), the form shifts by (5,2) and the cursor is again at (30,10).
    ''' </summary>
    Public MoveForm_MousePosition As Point

    ''' <summary>
    ''' Only the left button starts a drag. Presses on child controls go to those controls, not to
    ''' this handler, so they never start one.
    ''' </summary>
    Public Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' If the mouse is down, set moveForm to true.
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            MoveForm = True
            Me.Cursor = Cursors.NoMove2D
            MoveForm_MousePosition = e.Location

        End If
    End Sub
    ''' <summary>
    ''' Adds how far the cursor has moved from the grab point to the form's screen location, so the
    ''' form follows the pointer while the grab point stays under it.
    ''' </summary>
    Public Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        'If the variable MoveForm is set to true (that is, if the mouse button
        'was left down and is still down) then...
        If (MoveForm) Then
            'Set the new form location.
            Me.Location = Me.Location + (e.Location - MoveForm_MousePosition)

        End If
    End Sub
    ''' <summary>
    ''' Only a left-button release ends the drag, matching the check in MouseDown.
    ''' </summary>
    Public Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        'When the mouse button is raised, set moveForm to
        'false.
        If (e.Button = Windows.Forms.MouseButtons.Left) Then
            MoveForm = False
            'Make the cursor the default.
            Me.Cursor = Cursors.Default

        End If
    End Sub

    ''' <summary>
    ''' OK needs both boxes filled and equal. On a match the code goes to Form1.vpin, both boxes are
    ''' cleared, and the form is closed, which ends its ShowDialog and leaves Form1 enabled; a closed
    ''' dialog is only hidden, so the same instance and its key and mode choices survive for the next
    ''' ShowDialog.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The empty check has to come first, because two empty boxes would pass the equality test
        ' below.
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MessageBox.Show("One of the text fields is empty." & vbNewLine & "Please try to re-enter pincode.", "Password Manager Lite - Pincode", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' On a match the first box's text is taken as the PIN; on a mismatch neither box is
        ' changed.
        If TextBox1.Text = TextBox2.Text Then
            ' The PIN is copied before the boxes are cleared, because the two lines below wipe the
            ' only copy of the text.
            Form1.vpin = TextBox1.Text
            ' Setting an empty Text raises TextChanged with length 0, which puts Label9 back to
            ' "max 128"; the next line does the same for Label10.
            TextBox1.Text = ""
            TextBox2.Text = ""
            ' Close returns to this handler, so the two Form1 assignments below still run before
            ' the handler ends.
            Me.Close()
            Form1.TopMost = True
            ' savepinresult becomes True only on this path; both cancel paths set it to False.
            Form1.savepinresult = True
            Exit Sub
        Else
            ' Both boxes keep their text, so the user can correct one of them and press OK again.
            MessageBox.Show("The two pincodes are not the same!" & vbNewLine & "Please try to re-enter pincode.", "Password Manager Lite - Pincode", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Cancel leaves Form1.vpin and both boxes as they are and only records the cancel.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        pressedCancel = True
        Form1.savepinresult = False
        Me.Close()
        Form1.TopMost = True
    End Sub

    ''' <summary>
    ''' Keeps Label9 as a countdown of the characters left. Typing 100 characters shows 28. Going
    ''' past 128, for example by pasting 130, empties the whole box, and that empty Text raises this
    ''' handler again with length 0, which shows "max 128".
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Dim txtl As Integer = TextBox1.Text.Length
        If txtl > 128 Then
            TextBox1.Text = ""
        ElseIf txtl <= 128 And txtl > 0 Then
            Label9.Text = 128 - txtl
        ElseIf txtl = 0 Then
            Label9.Text = "max 128"
        End If
    End Sub

    ''' <summary>
    ''' Same countdown and 128-character limit as TextBox1_TextChanged, for the second box and
    ''' Label10.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Dim txtl As Integer = TextBox2.Text.Length
        If txtl > 128 Then
            TextBox2.Text = ""
        ElseIf txtl <= 128 And txtl > 0 Then
            Label10.Text = 128 - txtl
        ElseIf txtl = 0 Then
            Label10.Text = "max 128"
        End If
    End Sub
    ''' <summary>
    ''' colorIndex numbers the eight colours 0 to 7 in the same order as k1 to k8. setColorAndImages
    ''' depends on that order.
    ''' </summary>
    Public colorIndex As Integer = 0
    ''' <summary>
    ''' One GenPForm is created with this form and reused, so each link click shows the same
    ''' instance.
    ''' </summary>
    Public kform As GenPForm = New GenPForm()
    ''' <summary>
    ''' This sets Form1.myKey, the label and the preview image from colorIndex. The colour strings must
    ''' match those set by the k1 to k8 click handlers.
    ''' </summary>
    Sub setColorAndImages()
        ' Values 0 to 7 each map to one colour. Any other value falls through and changes nothing.
        ' Label6 gets the bare colour name here, while the swatch handlers write "keycolor: "
        ' before it.
        Select Case colorIndex
            Case 0
                Form1.myKey = "red"
                Label6.Text = "red"
                PictureBox1.BackgroundImage = k1.BackgroundImage
            Case 1
                Form1.myKey = "blue"
                Label6.Text = "blue"
                PictureBox1.BackgroundImage = k2.BackgroundImage
            Case 2
                Form1.myKey = "green"
                Label6.Text = "green"
                PictureBox1.BackgroundImage = k3.BackgroundImage
            Case 3
                Form1.myKey = "black"
                Label6.Text = "black"
                PictureBox1.BackgroundImage = k4.BackgroundImage
            Case 4
                Form1.myKey = "yellow"
                Label6.Text = "yellow"
                PictureBox1.BackgroundImage = k5.BackgroundImage
            Case 5
                Form1.myKey = "purple"
                Label6.Text = "purple"
                PictureBox1.BackgroundImage = k6.BackgroundImage
            Case 6
                Form1.myKey = "rose"
                Label6.Text = "rose"
                PictureBox1.BackgroundImage = k7.BackgroundImage
            Case 7
                Form1.myKey = "kaki"
                Label6.Text = "kaki"
                PictureBox1.BackgroundImage = k8.BackgroundImage
        End Select
    End Sub
    ''' <summary>
    ''' Steps forward and wraps from 7 to 0. There is no button check, so any mouse button steps it.
    ''' </summary>
    Private Sub Label5_MouseDown(sender As Object, e As MouseEventArgs) Handles Label5.MouseDown
        If colorIndex = 7 Then
            colorIndex = 0
        Else
            colorIndex += 1
        End If
        setColorAndImages()
    End Sub
    ''' <summary>
    ''' Steps backward and wraps from 0 to 7, so the two arrows together cycle through all eight
    ''' colours in both directions.
    ''' </summary>
    Private Sub Label7_MouseDown(sender As Object, e As MouseEventArgs) Handles Label7.MouseDown
        If colorIndex = 0 Then
            colorIndex = 7
        Else
            colorIndex -= 1
        End If
        setColorAndImages()
    End Sub

    ''' <summary>
    ''' Hover border on the back arrow; it is removed in MouseLeave and again by the form's
    ''' MouseMove.
    ''' </summary>
    Private Sub Label7_MouseEnter(sender As Object, e As EventArgs) Handles Label7.MouseEnter
        Label7.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub Label7_MouseLeave(sender As Object, e As EventArgs) Handles Label7.MouseLeave
        Label7.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' Hover border on the forward arrow, handled in the same way as Label7.
    ''' </summary>
    Private Sub Label5_MouseEnter(sender As Object, e As EventArgs) Handles Label5.MouseEnter
        Label5.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub Label5_MouseLeave(sender As Object, e As EventArgs) Handles Label5.MouseLeave
        Label5.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' The dialog opens beside Form1, on the side with more room on the primary screen. For
    ''' example, on a 1920-wide screen the threshold is 910, so with Form1.Left at 1000 the dialog
    ''' goes to its left with a 10 pixel gap. Under Mono, Load runs again at each ShowDialog, so the
    ''' dialog opens beside Form1 each time.
    ''' </summary>
    Private Sub PForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The place set here stays: Mono centres a CenterScreen form after Load.
        StartPosition = FormStartPosition.Manual
        ' The / operator gives a floating-point half width, so an odd width works too: on a
        ' 1366-wide screen the threshold is 633.
        If Form1.Left > Screen.PrimaryScreen.Bounds.Width / 2 - 50 Then
            ' The dialog's right edge ends 10 pixels left of Form1's left edge.
            Me.Left = Form1.Left - Me.Width - 10
        Else
            ' The dialog starts 10 pixels to the right of Form1's right edge.
            Me.Left = Form1.Left + Form1.Width + 10
        End If

        ' Both cases align the dialog's top edge with Form1's top edge.
        Me.Top = Form1.Top
    End Sub

    ''' <summary>
    ''' Each move over the form's bare surface clears both arrow borders, so a highlight left on an
    ''' arrow does not stay.
    ''' </summary>
    Private Sub PForm_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        Label5.BorderStyle = BorderStyle.None
        Label7.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' Each swatch handler highlights only its own box and clears the other seven. The designer
    ''' starts with k1 highlighted, which matches the red default. These handlers do not change
    ''' colorIndex, so the arrows keep stepping from their own last index.
    ''' </summary>
    Private Sub k1_Click(sender As Object, e As EventArgs) Handles k1.Click
        k1.BorderStyle = BorderStyle.FixedSingle
        k2.BorderStyle = BorderStyle.None
        k3.BorderStyle = BorderStyle.None
        k4.BorderStyle = BorderStyle.None
        k5.BorderStyle = BorderStyle.None
        k6.BorderStyle = BorderStyle.None
        k7.BorderStyle = BorderStyle.None
        k8.BorderStyle = BorderStyle.None
        ' The DodgerBlue background marks the chosen swatch, and the other seven are set to
        ' Transparent.
        k1.BackColor = Color.DodgerBlue
        k2.BackColor = Color.Transparent
        k3.BackColor = Color.Transparent
        k4.BackColor = Color.Transparent
        k5.BackColor = Color.Transparent
        k6.BackColor = Color.Transparent
        k7.BackColor = Color.Transparent
        k8.BackColor = Color.Transparent
        Label6.Text = "keycolor: red"
        ' The same string as case 0 in setColorAndImages.
        Form1.myKey = "red"
    End Sub

    ''' <summary>
    ''' Same pattern as k1_Click, for blue, case 1 in setColorAndImages.
    ''' </summary>
    Private Sub k2_Click(sender As Object, e As EventArgs) Handles k2.Click
        k1.BorderStyle = BorderStyle.None
        k2.BorderStyle = BorderStyle.FixedSingle
        k3.BorderStyle = BorderStyle.None
        k4.BorderStyle = BorderStyle.None
        k5.BorderStyle = BorderStyle.None
        k6.BorderStyle = BorderStyle.None
        k7.BorderStyle = BorderStyle.None
        k8.BorderStyle = BorderStyle.None
        k1.BackColor = Color.Transparent
        k2.BackColor = Color.DodgerBlue
        k3.BackColor = Color.Transparent
        k4.BackColor = Color.Transparent
        k5.BackColor = Color.Transparent
        k6.BackColor = Color.Transparent
        k7.BackColor = Color.Transparent
        k8.BackColor = Color.Transparent
        Label6.Text = "keycolor: blue"
        Form1.myKey = "blue"
    End Sub

    ''' <summary>
    ''' Same pattern for green, case 2.
    ''' </summary>
    Private Sub k3_Click(sender As Object, e As EventArgs) Handles k3.Click
        k1.BorderStyle = BorderStyle.None
        k2.BorderStyle = BorderStyle.None
        k3.BorderStyle = BorderStyle.FixedSingle
        k4.BorderStyle = BorderStyle.None
        k5.BorderStyle = BorderStyle.None
        k6.BorderStyle = BorderStyle.None
        k7.BorderStyle = BorderStyle.None
        k8.BorderStyle = BorderStyle.None
        k1.BackColor = Color.Transparent
        k2.BackColor = Color.Transparent
        k3.BackColor = Color.DodgerBlue
        k4.BackColor = Color.Transparent
        k5.BackColor = Color.Transparent
        k6.BackColor = Color.Transparent
        k7.BackColor = Color.Transparent
        k8.BackColor = Color.Transparent
        Form1.myKey = "green"
        Label6.Text = "keycolor: green"
    End Sub

    ''' <summary>
    ''' Same pattern for black, case 3.
    ''' </summary>
    Private Sub k4_Click(sender As Object, e As EventArgs) Handles k4.Click
        k1.BorderStyle = BorderStyle.None
        k2.BorderStyle = BorderStyle.None
        k3.BorderStyle = BorderStyle.None
        k4.BorderStyle = BorderStyle.FixedSingle
        k5.BorderStyle = BorderStyle.None
        k6.BorderStyle = BorderStyle.None
        k7.BorderStyle = BorderStyle.None
        k8.BorderStyle = BorderStyle.None
        k1.BackColor = Color.Transparent
        k2.BackColor = Color.Transparent
        k3.BackColor = Color.Transparent
        k4.BackColor = Color.DodgerBlue
        k5.BackColor = Color.Transparent
        k6.BackColor = Color.Transparent
        k7.BackColor = Color.Transparent
        k8.BackColor = Color.Transparent
        Form1.myKey = "black"
        Label6.Text = "keycolor: black"
    End Sub

    ''' <summary>
    ''' Same pattern for yellow, case 4.
    ''' </summary>
    Private Sub k5_Click(sender As Object, e As EventArgs) Handles k5.Click
        k1.BorderStyle = BorderStyle.None
        k2.BorderStyle = BorderStyle.None
        k3.BorderStyle = BorderStyle.None
        k4.BorderStyle = BorderStyle.None
        k5.BorderStyle = BorderStyle.FixedSingle
        k6.BorderStyle = BorderStyle.None
        k7.BorderStyle = BorderStyle.None
        k8.BorderStyle = BorderStyle.None
        k1.BackColor = Color.Transparent
        k2.BackColor = Color.Transparent
        k3.BackColor = Color.Transparent
        k4.BackColor = Color.Transparent
        k5.BackColor = Color.DodgerBlue
        k6.BackColor = Color.Transparent
        k7.BackColor = Color.Transparent
        k8.BackColor = Color.Transparent
        Form1.myKey = "yellow"
        Label6.Text = "keycolor: yellow"
    End Sub

    ''' <summary>
    ''' Same pattern for purple, case 5.
    ''' </summary>
    Private Sub k6_Click(sender As Object, e As EventArgs) Handles k6.Click
        k1.BorderStyle = BorderStyle.None
        k2.BorderStyle = BorderStyle.None
        k3.BorderStyle = BorderStyle.None
        k4.BorderStyle = BorderStyle.None
        k5.BorderStyle = BorderStyle.None
        k6.BorderStyle = BorderStyle.FixedSingle
        k7.BorderStyle = BorderStyle.None
        k8.BorderStyle = BorderStyle.None
        k1.BackColor = Color.Transparent
        k2.BackColor = Color.Transparent
        k3.BackColor = Color.Transparent
        k4.BackColor = Color.Transparent
        k5.BackColor = Color.Transparent
        k6.BackColor = Color.DodgerBlue
        k7.BackColor = Color.Transparent
        k8.BackColor = Color.Transparent
        Form1.myKey = "purple"
        Label6.Text = "keycolor: purple"
    End Sub

    ''' <summary>
    ''' Same pattern for rose, case 6.
    ''' </summary>
    Private Sub k7_Click(sender As Object, e As EventArgs) Handles k7.Click
        k1.BorderStyle = BorderStyle.None
        k2.BorderStyle = BorderStyle.None
        k3.BorderStyle = BorderStyle.None
        k4.BorderStyle = BorderStyle.None
        k5.BorderStyle = BorderStyle.None
        k6.BorderStyle = BorderStyle.None
        k7.BorderStyle = BorderStyle.FixedSingle
        k8.BorderStyle = BorderStyle.None
        k1.BackColor = Color.Transparent
        k2.BackColor = Color.Transparent
        k3.BackColor = Color.Transparent
        k4.BackColor = Color.Transparent
        k5.BackColor = Color.Transparent
        k6.BackColor = Color.Transparent
        k7.BackColor = Color.DodgerBlue
        k8.BackColor = Color.Transparent
        Form1.myKey = "rose"
        Label6.Text = "keycolor: rose"
    End Sub

    ''' <summary>
    ''' Same pattern for kaki, case 7.
    ''' </summary>
    Private Sub k8_Click(sender As Object, e As EventArgs) Handles k8.Click
        k1.BorderStyle = BorderStyle.None
        k2.BorderStyle = BorderStyle.None
        k3.BorderStyle = BorderStyle.None
        k4.BorderStyle = BorderStyle.None
        k5.BorderStyle = BorderStyle.None
        k6.BorderStyle = BorderStyle.None
        k7.BorderStyle = BorderStyle.None
        k8.BorderStyle = BorderStyle.FixedSingle
        k1.BackColor = Color.Transparent
        k2.BackColor = Color.Transparent
        k3.BackColor = Color.Transparent
        k4.BackColor = Color.Transparent
        k5.BackColor = Color.Transparent
        k6.BackColor = Color.Transparent
        k7.BackColor = Color.Transparent
        k8.BackColor = Color.DodgerBlue
        Form1.myKey = "kaki"
        Label6.Text = "keycolor: kaki"
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on the button that becomes unchecked, so the Checked test stops it
    ''' from writing mode. Switching from RadioButton1 to RadioButton2 fires both handlers, and only
    ''' RadioButton2's sets mode, to 1.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            mode = 0
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            mode = 1
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Show is modeless, so this dialog stays usable while kform is open.
        kform.Show()
    End Sub
    ''' <summary>
    ''' One ToolTip serves all three labels below. Each SetToolTip call replaces the text for its
    ''' own label only.
    ''' </summary>
    Private tt1 As ToolTip = New ToolTip()

    ''' <summary>
    ''' Called on every mouse move over the label; it sets the same text again each time.
    ''' </summary>
    Private Sub Label4_MouseMove(sender As Object, e As MouseEventArgs) Handles Label4.MouseMove
        tt1.SetToolTip(Label4, "Choose the keycolor of your private key.")
    End Sub

    Private Sub Label8_MouseMove(sender As Object, e As MouseEventArgs) Handles Label8.MouseMove
        tt1.SetToolTip(Label8, "Choose how to encrypt your datafile. (AES encryption is stronger.)")
    End Sub

    Private Sub Label12_MouseMove(sender As Object, e As MouseEventArgs) Handles Label12.MouseMove
        ' The vbNewLine joins make the tooltip span several lines.
        tt1.SetToolTip(Label12, "Choose your master PIN code." & vbNewLine &
               "Only with this code you can open the file." & vbNewLine &
               "The code can consist of 128 characters." & vbNewLine &
               "You can also use non-numeric characters." & vbNewLine &
               "Do not share this code with anyone and if you write it down, keep it carefully." & vbNewLine &
               "It is not recommended to write down codes." & vbNewLine &
                "If you can't come up with code, you can use the code generator.")
    End Sub

    ''' <summary>
    ''' Red background on hover; MouseLeave restores the dark grey.
    ''' </summary>
    Private Sub Label16_MouseEnter(sender As Object, e As EventArgs) Handles Label16.MouseEnter
        Label16.BackColor = Color.Red
    End Sub

    Private Sub Label16_MouseLeave(sender As Object, e As EventArgs) Handles Label16.MouseLeave
        ' The fixed grey (64,64,64) is the label's resting colour, restored when the pointer
        ' leaves.
        Label16.BackColor = Color.FromArgb(64, 64, 64)
    End Sub

    ''' <summary>
    ''' Takes the same three steps as Button2_Click, so closing by this label counts as a cancel.
    ''' </summary>
    Private Sub Label16_Click(sender As Object, e As EventArgs) Handles Label16.Click
        pressedCancel = True
        Form1.savepinresult = False
        Me.Close()
        Form1.TopMost = True
    End Sub
End Class
