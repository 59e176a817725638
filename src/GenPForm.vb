Public Class GenPForm
    ''' <summary>
    ''' The characters a generated password is drawn from: letters, digits and symbols.
    ''' </summary>
    Private Const passwordChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789!@#$%&*()-_=+[]{};:,.<>?/"

    ''' <summary>
    ''' Each character is picked by a cryptographic random number, as many as the length box asks.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim randomBytes(3) As Byte
        Dim password As New System.Text.StringBuilder
        For i As Integer = 1 To NumericUpDown1.Value
            rng.GetBytes(randomBytes)
            password.Append(passwordChars(BitConverter.ToUInt32(randomBytes, 0) Mod passwordChars.Length))
        Next
        TextBox1.Text = password.ToString
    End Sub

    ''' <summary>
    ''' Closing hides the window, so the one instance is shown again by the next click.
    ''' </summary>
    Private Sub GenPForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
