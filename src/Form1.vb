''' <summary>
''' Main window of a password manager that keeps website, email and password entries in memory and
''' saves them, encrypted with a PIN, to crPW.txt beside the program. ListBox1 holds each entry as a
''' single marked string and ListBox2 holds only its website, at the same index. Selecting, adding,
''' changing or deleting an entry keeps the two lists in step, and filterContent splits the selected
''' entry into the three text boxes. Opening and saving first show the PIN dialog in pasForm, then
''' check or write key.sec, then decrypt or encrypt every line with 3DES or AES according to
''' pasForm.mode. Closing always goes through closeapp, which may ask to save and then writes
''' app_setting.ini, may clear the clipboard, and ends the process with End.
''' </summary>
Public Class Form1
''' <summary>
''' True only between a left press and its release on the form or menu strip; MouseMove drags the
''' window while it is set.
''' </summary>
Public MoveForm As Boolean
Public MoveForm_MousePosition As Point
Public buildString1 As String
Public Item_Counter As Long = 0
''' <summary>
''' While True, FormClosing lets a close proceed; while False, every close is cancelled and sent
''' through closeapp instead.
''' </summary>
Public checkclosingBol As Boolean = 0
Public changeditem As Boolean = 0
Public revealClicks As Integer = 0
Public vpin As String
Public savepinresult As Boolean = 0
Public buildstring2 As String
Public vWebsite As String
Public vEmail As String
Public vPassword As String
''' <summary>
''' Cleared by add, change and delete (and set again when a delete empties the list); closeapp asks
''' to save only while it is False.
''' </summary>
Public usersaved As Boolean = 0
''' <summary>
''' Known plaintext that SaveKeyColor encrypts with the PIN into key.sec and GetKeyColor compares
''' after decrypting; changing it makes every existing key.sec fail the check.
''' </summary>
Public myKey As String = "red"
Public clear_clipboard_on_exit As Boolean = 0
''' <summary>
''' eraseClipboard decides whether DoEraseClipboard acts, while clear_clipboard_on_exit is the value
''' written to app_setting.ini; both handlers that change one change the other too.
''' </summary>
Public eraseClipboard As Boolean = 0
''' <summary>
''' Toggle counter for the clear-on-exit menu: 0 means off, 1 means on; the click handler wraps 2
''' back to 0.
''' </summary>
Public clearClipboardClicks As Integer = 0
Public timX3 As Integer = 0
''' <summary>
''' Same toggle scheme as clearClipboardClicks for the Auto-Close menu: 1 on, 0 off.
''' </summary>
Public autoCloseClicks As Integer = 1
Public pasForm As New PForm
Public iform As New inForm
Public gform As New GenPForm
Public updater As New UpdateClass
''' <summary>
''' When True, Form1_Move keeps the window inside the primary screen.
''' </summary>
Public sb_Bol As Boolean = 1
''' <summary>
''' Set only by the countdown when it runs out, so closeapp closes without the save prompt.
''' </summary>
Public timetoclose As Boolean = 0
Public autoclose_app As Boolean = 1
''' <summary>
''' Minutes and seconds left on the Auto-Close countdown; pointer movement resets them to 9 and 59.
''' </summary>
Public m As Integer = 9
Public s As Integer = 60

'movement form
Public Sub Form1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, MenuStrip1.MouseDown
' Stores the grab point in client coordinates so MouseMove can move the window by the pointer's
' offset from it.
If e.Button = MouseButtons.Left Then
MoveForm = True
Me.Cursor = Cursors.NoMove2D
MoveForm_MousePosition = e.Location
End If
End Sub
Public Sub Form1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, MenuStrip1.MouseMove
If MoveForm Then
' Example: pressed at (10,5), pointer now at (14,8), so the window moves 4 right and 3 down and
' the grabbed point stays under the pointer.
Me.Location = Me.Location + (e.Location - MoveForm_MousePosition)
End If

	'auto reset timer
	If tmr_autoclose.Enabled = False Then
		' With Auto-Close off the counter is still reset, but no time is shown.
		m = 9
		s = 59
		Label7.Text = ""
	Else
		' Only movement over the form surface or menu strip reaches this handler, so pointer
		' movement over child controls does not restart the countdown.
		m = 9
		s = 59
		Label7.Text = Format(m, "00") & " : " & Format(s, "00")
	End If
End Sub
Public Sub Form1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, MenuStrip1.MouseUp
If e.Button = MouseButtons.Left Then
MoveForm = False
Me.Cursor = Cursors.Default
End If
End Sub

'open close process
Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

' Alt+F4, the system and the countdown's Me.Close arrive here with the flag False; the close is
' cancelled and closeapp decides, ending the process itself with End.
If checkclosingBol Then

Else
e.Cancel = True
closeapp()
End If

End Sub

''' <summary>
''' Close sequence shared by every exit path: save settings, optionally erase the clipboard, then
''' End, asking first whether to save entries when usersaved is False.
''' </summary>
Sub closeapp()

' Setting usersaved here sends the rest of this method down the no-prompt branch below.
If timetoclose Then
'auto-close lets its own close through, and ends without asking to save: changes can't be saved with Auto-Close on
checkclosingBol = 1
usersaved = True
Me.Close()
End If


If usersaved = True Then
save_app_settings_to_ini()
DoEraseClipboard()
End
Else
' No is the default button, so pressing Enter quits without saving.
If MessageBox.Show("Save changes before exit?", "Password Manager Lite - Save changes?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
' savePIN sets usersaved to True only when the entries were written, so the check below tells a
' completed save from a cancelled or failed one.
savePIN()
'a cancelled or failed save keeps the program open with its entries
If usersaved = False Then
' Reset so a later window close goes through the prompt again instead of closing directly.
checkclosingBol = 0
Exit Sub
End If
DoEraseClipboard()
save_app_settings_to_ini()
End
Else
DoEraseClipboard()
save_app_settings_to_ini()
End
End If
End If

End Sub
''' <summary>
''' Acts only when clear-on-exit is on; callers run it just before End.
''' </summary>
Sub DoEraseClipboard()
If eraseClipboard = True Then
My.Computer.Clipboard.Clear()
'under Mono the clipboard is taken when messages are next handled, before the End that follows
Application.DoEvents()
End If
End Sub
Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
'Mono raises Load again whenever ShowInTaskbar changes (from app_setting.ini or the Options menu): the start runs once.
Static started As Boolean
If started Then Exit Sub
started = True
Me.Text = "Talbetor - Password Manager Lite"
ToolStripStatusLabel1.Text = "v" & Me.ProductVersion
Label4.Left = Label14.Left + Label14.Width + 5
	
	'program can only be run as an administrator
	If Not My.User.IsInRole(Microsoft.VisualBasic.ApplicationServices.BuiltInRole.Administrator) Then
		' The program stops here with End unless the user is in the Administrators role.
		MessageBox.Show("Please run me as Administrator!" & vbNewLine & vbNewLine & _
				              "Program will now close...", _
			                  "Password Manager Lite - Please Run as Administrator!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
		End
	End If

	updater.delete_downloaded_installation_packages()
	updater.getupdate()
	
	Try
	' With an empty ListBox1 setting index 0 throws, and the catch skips the counter label.
	ListBox1.SelectedIndex = 0
	Label4.Text = (ListBox1.SelectedIndex + 1).ToString & " of " & ListBox1.Items.Count
	Catch ex As Exception
	End Try
	
' Advances the selection and fills the text boxes the same way the Next button does.
Label14_Click(sender, e)
' Mode 1 makes AES the default for Open and Save; mode 0 selects 3DES.
pasForm.mode = 1
' Nothing has been changed yet, so closing right away skips the save prompt.
usersaved = True
checkBackup()
load_app_settings_from_ini()
PictureBox1.Enabled = 1
PictureBox2.Enabled = 1
PictureBox3.Enabled = 1
End Sub
''' <summary>
''' Sets the backup status label by comparing crPW.txt with crPW_BACKUP.txt; the Boolean result is
''' never assigned.
''' </summary>
Public Function check_if_backup_is_equal_to_normal_file() As Boolean
Dim uFile As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\" & "crPW.txt")
Dim bFile As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Application.StartupPath & "\" & "crPW_BACKUP.txt")
If Not My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "crPW_BACKUP.txt") Then
ToolStripStatusLabel3.Text = " backup: not created "
End If
Try
' If either file is missing, reading Length throws and the catch leaves the label as set above;
' lengths are compared first so the full texts are read only when the sizes match.
If uFile.Length <> bFile.Length OrElse My.Computer.FileSystem.ReadAllText(uFile.FullName) <> My.Computer.FileSystem.ReadAllText(bFile.FullName) Then
ToolStripStatusLabel3.Text = " backup: old "
Else
ToolStripStatusLabel3.Text = " backup: uptodate! "
End If
Catch ex As Exception
End Try
End Function

'Function fills textboxes with items from listbox1.
Sub filterContent()
	' Splits the selected entry at its markers. Example: "site#x#me*x*pw@x@" gives afterWebsite
	' "#x#me*x*pw@x@" and website "site". A missing marker makes IndexOf return -1 and Remove
	' throw, which reaches the caller.
	Dim entry As String = ListBox1.SelectedItem
	Dim afterWebsite As String = entry.Remove(0, entry.IndexOf("#x#"))
	Dim website As String = entry.Remove(entry.IndexOf("#x#"), afterWebsite.Count)
	TextBox1.Text = ""
	TextBox1.Text = website
	
		' Dropping "#x#" leaves "me*x*pw@x@"; the part from "*x*" onward is then cut off to give
		' the email "me".
		Dim emailAndPassword = afterWebsite.Remove(afterWebsite.IndexOf("#x#"), 3)
		Dim afterEmail As String = emailAndPassword.Remove(0, emailAndPassword.IndexOf("*x*"))
		Dim email As String = emailAndPassword.Remove(emailAndPassword.IndexOf("*x*"), afterEmail.Count)
		TextBox2.Text = ""
		TextBox2.Text = email
		
		' "*x*pw@x@" loses "*x*" to become "pw@x@", and removing "@x@" leaves the password "pw";
		' the first occurrence of each marker is used, so a website containing "#x#" splits
		' wrongly.
		Dim passwordAndMark = afterEmail.Remove(afterEmail.IndexOf("*x*"), 3)
		Dim password = passwordAndMark.Remove(passwordAndMark.IndexOf("@x@"), 3)
		TextBox3.Text = ""
		TextBox3.Text = password
End Sub
Private Sub Button2_Click(sender As Object, e As EventArgs)
End Sub
''' <summary>
''' Appends the new entry to ListBox1; addItem then appends its website to ListBox2, so both lists
''' grow at the same end and indexes stay paired.
''' </summary>
Sub preAddItem()
	SaveToolStripMenuItem.Enabled = 1
	BackupMyEncryptedFileToolStripMenuItem.Enabled = 1
	buildString1 = TextBox1.Text & "#x#" & TextBox2.Text & "*x*" & TextBox3.Text & "@x@"
	ListBox1.Items.Add(buildString1)
	addItem()
End Sub
''' <summary>
''' Records the new website in ListBox2, shows the first entry's details and counter, then clears
''' the input fields.
''' </summary>
Sub addItem()
System.Threading.Thread.Sleep(200)
ListBox1.SelectedIndex = 0
' Must run before filterContent, which overwrites TextBox1 with the first entry's website.
ListBox2.Items.Add(TextBox1.Text)
filterContent()
Label4.Text = (ListBox1.SelectedIndex + 1).ToString & " of " & ListBox1.Items.Count
TextBox1.Text = ""
TextBox2.Text = ""
TextBox3.Text = ""
	If ListBox1.Items.Count > 0 Then
		changeApButtons()
	End If

End Sub
''' <summary>
''' Change and Delete need at least one entry; Previous and Next need at least two.
''' </summary>
Sub changeApButtons()
	If ListBox2.Items.Count = 0 Then
		Label11.Enabled = 0
		Label12.Enabled = 0
	ElseIf ListBox2.Items.Count > 0 Then
		Label11.Enabled = 1
		Label12.Enabled = 1
	End If
	
	If ListBox2.Items.Count > 1 Then
		Label13.Enabled = 1
		Label14.Enabled = 1
	ElseIf ListBox2.Items.Count < 2 Then
		Label13.Enabled = 0
		Label14.Enabled = 0
	End If
End Sub
''' <summary>
''' Writes every ListBox1 entry, 3DES-encrypted with the PIN, as one line of crPW.txt. Declining to
''' overwrite leaves the function through Exit Function, which returns False, so savePIN shows its
''' error warning.
''' </summary>
Private Function Encoding3DES(pin As String) As Boolean
	'open and write file 
	If System.IO.File.Exists(Application.StartupPath & "\" & "crPW.txt") Then
		If MessageBox.Show("Are you sure you want to overwrite the file?", "Password Manager Lite - File exists!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
			GoTo savetofile
		Else
			Exit Function
		End If
	End If
	savetofile:
	Dim des As New Simple3Des(pin)
	Try
		' write each item to file.
		Dim myFileToWrite As Integer = FreeFile()
		' Output mode creates the file or empties an existing one before the lines are written.
		FileOpen(myFileToWrite, Application.StartupPath & "\" & "crPW.txt", OpenMode.Output)

		' transfers all the contents of the listbox.
		For Each myItem In ListBox1.Items
			Dim encryptedData As String = des.EncryptData(myItem)
			PrintLine(myFileToWrite, encryptedData.ToString)
		Next
		FileClose(myFileToWrite)
		clearControls()

		MessageBox.Show("Saved! " & vbNewLine & "(using: 3DES-CBC)", "Password Manager Lite - Save to file.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		Return True
	Catch ex As Exception
		Return False
	End Try
End Function
''' <summary>
''' Same as Encoding3DES but each line is AES_Encrypt output, so a file saved in one mode must be
''' opened in the same mode.
''' </summary>
Private Function EncodingAES(pin As String) As Boolean
	'open and write file 
	If System.IO.File.Exists(Application.StartupPath & "\" & "crPW.txt") Then
		If MessageBox.Show("Are you sure you want to overwrite the file?", "Password Manager Lite - File exists!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
			GoTo savetofile
		Else
			Exit Function
		End If
	End If
	savetofile:
	Try
		' write each item to file.
		Dim myFileToWrite As Integer = FreeFile()
		FileOpen(myFileToWrite, Application.StartupPath & "\" & "crPW.txt", OpenMode.Output)

		' transfers all the contents of the listbox.
		For Each myItem In ListBox1.Items
			Dim encryptedData As String = AES_Encrypt(myItem, pin)
			PrintLine(myFileToWrite, encryptedData.ToString)
		Next
		FileClose(myFileToWrite)
		clearControls()

		MessageBox.Show("Saved! " & vbNewLine & "(using: AES-ECB)", "Password Manager Lite - Save to file.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
		Return True
	Catch ex As Exception
		Return False
	End Try
End Function
''' <summary>
''' Replaces ListBox1 with the decrypted lines of crPW.txt and appends each website to ListBox2;
''' returns False on any exception or when the file is missing.
''' </summary>
Private Function Decoding3DES(pin As String) As Boolean
	Try
		If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "crPW.txt") Then
			Try
				'get content encrypted file
				Dim ReadPw = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\" & "crPW.txt")
				'filling 3DES agorithm with (pin)
				Dim des As New Simple3Des(pin)
				' Only ListBox1 is cleared here; OpenToolStripMenuItem_Click clears ListBox2
				' before calling, so the two lists start empty together.
				ListBox1.Items.Clear()
				'load textlines
				For Each line As String In System.IO.File.ReadAllLines(Application.StartupPath & "\" & "crPW.txt")
					'decrypting lines with code:((pin))
					'line = line alles uit bestand
					Dim plainText As String = des.DecryptData(line)
					'filling listbox1 with (line unencrypted)
					ListBox1.Items.Add(plainText)
				Next

				'fill listbox2 with website address only
				For Each entry As String In ListBox1.Items
					' Same website extraction as filterContent: everything before the first "#x#".
					Dim afterWebsite As String = entry.Remove(0, entry.IndexOf("#x#"))
					Dim website As String = entry.Remove(entry.IndexOf("#x#"), afterWebsite.Count)
					ListBox2.Items.Add(website)
				Next
				Return True
			Catch ex As Exception
				Return False
			End Try
		Else
			If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "crPW.txt") = False Then
				MessageBox.Show("File does not exist.", "Password Manager Lite - Open file", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				Return False
			End If
		End If
	Catch ex As Exception
		Return False
	End Try
	Item_Counter = ListBox2.Items.Count
End Function
''' <summary>
''' AES counterpart of Decoding3DES, with the same list handling and results.
''' </summary>
Private Function DecodingAES(pin As String) As Boolean
	Try
		If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "crPW.txt") Then
		Try
			'get content encrypted file
			Dim ReadPw = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\" & "crPW.txt")
			' A line that AES_Decrypt can't decrypt comes back as Nothing, which Items.Add rejects
			' with an exception, so the load returns False with ListBox1 holding only the lines
			' before it.
			ListBox1.Items.Clear()
			'load textlines
			For Each line As String In System.IO.File.ReadAllLines(Application.StartupPath & "\" & "crPW.txt")
				'decrypting lines with code:((pin))
				'line = line alles uit bestand
				Dim plainText As String = AES_Decrypt(line, pin)
				'filling listbox1 with (line unencrypted)
				ListBox1.Items.Add(plainText)
			Next

			'fill listbox2 with website address only
			For Each entry As String In ListBox1.Items
				Dim afterWebsite As String = entry.Remove(0, entry.IndexOf("#x#"))
				Dim website As String = entry.Remove(entry.IndexOf("#x#"), afterWebsite.Count)
				ListBox2.Items.Add(website)
			Next

			Return True
		Catch ex As Exception
			Return False
		End Try
		Else
			If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "crPW.txt") = False Then
				MessageBox.Show("File does not exist.", "Password Manager Lite - Open file", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
				Return False
			End If
		End If
	Catch ex As Exception
		Return False
	End Try
	Item_Counter = ListBox2.Items.Count
End Function
''' <summary>
''' Encrypts a UTF-8 string with a key derived from the PIN and returns Base64 text, or Nothing if
''' an exception occurs. The same derivation appears in AES_Decrypt, so both must change together or
''' saved files can no longer be read.
''' </summary>
Public Function AES_Encrypt(ByVal input As String, ByVal pass As String) As String
		Dim AES As New System.Security.Cryptography.RijndaelManaged
		Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider
		Dim encrypted As String = ""
		Try
				Dim hash(31) As Byte
				Dim temp As Byte() = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
				' The 16-byte MD5 digest of the ASCII PIN fills a 32-byte key: copied to offset 0
				' and again to offset 15, so byte 31 keeps its initial zero.
				Array.Copy(temp, 0, hash, 0, 16)
				Array.Copy(temp, 0, hash, 15, 16)
				AES.Key = hash
				' ECB uses no IV, so equal plaintexts under the same PIN give equal ciphertexts,
				' and nothing besides the key is needed to decrypt.
				AES.Mode = Security.Cryptography.CipherMode.ECB
				Dim AESEncrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateEncryptor
				Dim Buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(input)
				' Base64 keeps each encrypted entry on one text line for PrintLine and
				' ReadAllLines.
				encrypted = Convert.ToBase64String(AESEncrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
				Return encrypted
		Catch ex As Exception
		End Try
	End Function
''' <summary>
''' Reverses AES_Encrypt; a wrong PIN or damaged line usually throws during the final block, and the
''' function then returns Nothing.
''' </summary>
Public Function AES_Decrypt(ByVal input As String, ByVal pass As String) As String
		Dim AES As New System.Security.Cryptography.RijndaelManaged
		Dim Hash_AES As New System.Security.Cryptography.MD5CryptoServiceProvider
		Dim decrypted As String = ""
		Try
			Dim hash(31) As Byte
			Dim temp As Byte() = Hash_AES.ComputeHash(System.Text.ASCIIEncoding.ASCII.GetBytes(pass))
			Array.Copy(temp, 0, hash, 0, 16)
			Array.Copy(temp, 0, hash, 15, 16)
			AES.Key = hash
			AES.Mode = Security.Cryptography.CipherMode.ECB
			Dim AESDecrypter As System.Security.Cryptography.ICryptoTransform = AES.CreateDecryptor
			' Convert.FromBase64String ignores line breaks, so the newline PrintLine left on
			' key.sec does not disturb GetKeyColor.
			Dim Buffer As Byte() = Convert.FromBase64String(input)
			decrypted = System.Text.Encoding.UTF8.GetString(AESDecrypter.TransformFinalBlock(Buffer, 0, Buffer.Length))
			Return decrypted
		Catch ex As Exception
		End Try
	End Function

Sub clearControls()
	TextBox1.Text = ""
	TextBox2.Text = ""
	TextBox3.Text = ""
End Sub
''' <summary>
''' Copies the website field; an empty field leaves the clipboard untouched and clipboard errors are
''' ignored.
''' </summary>
Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
If Not TextBox1.Text = "" Then
Try
My.Computer.Clipboard.SetText(TextBox1.Text)
Catch ex As Exception
End Try
End If
End Sub
Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
If Not TextBox2.Text = "" Then
Try
My.Computer.Clipboard.SetText(TextBox2.Text)
Catch ex As Exception
End Try
End If
End Sub
Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
If Not TextBox3.Text = "" Then
Try
My.Computer.Clipboard.SetText(TextBox3.Text)
Catch ex As Exception
End Try
End If
End Sub
Private Sub Label14_MouseEnter(sender As Object, e As EventArgs) Handles Label14.MouseEnter
ToolTip1.Show("Next >", Label14)
End Sub
Private Sub Label14_MouseLeave(sender As Object, e As EventArgs) Handles Label14.MouseLeave
ToolTip1.Hide(Label14)
End Sub
Private Sub label13_MouseEnter(sender As Object, e As EventArgs) Handles Label13.MouseEnter
ToolTip1.Show("< Previous", Label13)
End Sub
Private Sub label13_MouseLeave(sender As Object, e As EventArgs) Handles Label13.MouseLeave
ToolTip1.Hide(Label13)
End Sub
Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) 
System.Diagnostics.Process.Start("explorer", "https://www.talbetor.example/")
End Sub
Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
' First click shows the password and changes the link text to "***"; the second masks it with "*"
' and resets the counter.
revealClicks += 1
Select Case revealClicks
Case 1
LinkLabel2.Text = "***"
TextBox3.PasswordChar = ""
Case 2
LinkLabel2.Text = "123"
TextBox3.PasswordChar = "*"
revealClicks = 0
End Select
End Sub
Private Sub ListBox2_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox2.DoubleClick
If ListBox2.SelectedItem IsNot Nothing AndAlso Not ListBox2.SelectedItem.ToString = "" Then
If ListBox2.Text.StartsWith("www") Then
System.Diagnostics.Process.Start("explorer.exe", "http://" & ListBox2.SelectedItem.ToString)
Exit Sub
End If
If ListBox2.Text.Contains("http://") Or ListBox2.Text.Contains("ftp://") Or ListBox2.Text.Contains("https://") Or ListBox2.Text.Contains("mailto://") Or ListBox2.Text.Contains("file://") Or ListBox2.Text.Contains("data://") Or ListBox2.Text.Contains("irc://") Then
System.Diagnostics.Process.Start("explorer.exe", ListBox2.SelectedItem.ToString)
Else
MessageBox.Show("A valid website address is required." & vbNewLine & vbNewLine & "http://www.example.com" & vbNewLine & "www.example.com", "PMLite - Enter a valid URL.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

End If
End If
End Sub
''' <summary>
''' Owner-drawn rows: the selected row gets a DodgerBlue fill, and every row's text is drawn in
''' black.
''' </summary>
Private Sub ListBox2_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles ListBox2.DrawItem
	Try
		Dim bg As New SolidBrush(Color.FromKnownColor(KnownColor.Control))
		e.DrawBackground()
		bg.Color = Color.DodgerBlue
		Dim isItemSelected As Boolean = ((e.State And DrawItemState.Selected) = DrawItemState.Selected)
		If isItemSelected Then
		e.Graphics.FillRectangle(bg, e.Bounds)
		End If
		bg.Dispose()
		Using foreBrush As New SolidBrush(Color.Black)
		' When the list is empty the event can arrive with index -1; the item lookup then throws
		' and the catch skips drawing.
		e.Graphics.DrawString(Me.ListBox2.GetItemText(ListBox2.Items.Item(e.Index)), e.Font, foreBrush, e.Bounds)
		End Using
		e.DrawFocusRectangle()
	Catch ex As Exception
	End Try
End Sub
''' <summary>
''' Keeps ListBox1 on the same index, refreshes the text boxes and counter, and snapshots the shown
''' entry for Label11_Click.
''' </summary>
Private Sub ListBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
	Try
		ListBox1.SelectedIndex = ListBox2.SelectedIndex
		filterContent()
		Label4.Text = (ListBox1.SelectedIndex + 1).ToString & " of " & ListBox1.Items.Count
		buildString1 = TextBox1.Text & "#x#" & TextBox2.Text & "*x*" & TextBox3.Text & "@x@"
		' vWebsite is what Label11_Click looks for before it replaces the selected entry.
		vWebsite = TextBox1.Text
		vEmail = TextBox2.Text
		vPassword = TextBox3.Text
		Label8.Text = "Websites: (" & ListBox2.Items.Count & ")"
	Catch ex As Exception
	End Try
End Sub
''' <summary>
''' Asks for the PIN, checks it against key.sec, then loads crPW.txt with the cipher chosen in the
''' dialog.
''' </summary>
Private Sub OpenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenToolStripMenuItem.Click
TopMost = 0
' Cleared before the dialog opens so a cancel from an earlier use is not read as a cancel now.
pasForm.pressedCancel = 0
pasForm.ShowDialog()
If pasForm.pressedCancel = True Then
Exit Sub
End If
If ListBox2.Items.Count > 0 Then
ListBox2.Items.Clear()
End If

' A String compared with Nothing is also True for an empty string, so an empty PIN ends the open
' silently.
If vpin = Nothing And pasForm.pressedCancel = 0 Then GoTo ende
	'get keycolor
	If GetKeyColor(vpin) = False Then
		'wrong pin, color? try again?
		If GetKeyColor(vpin) = False Then
			'wrong pin, color
			'try again?
			MessageBox.Show("Your pincode, keycolor or encryption-mode is not set correct." & vbNewLine & vbNewLine & "Please try again!", "PMLite - Personal keycolor check.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If
	End If

	'3des
	If pasForm.mode = 0 AndAlso Decoding3DES(vpin) = 0 Then
		MessageBox.Show("Your pincode, keycolor or encryption-mode is not set correct." & vbNewLine & vbNewLine & "Please try again!", "PMLite - Personal key check.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
	'aes
	ElseIf pasForm.mode = 1 AndAlso DecodingAES(vpin) = 0 Then
		MessageBox.Show("Your pincode, keycolor or encryption-mode is not set correct." & vbNewLine & vbNewLine & "Please try again!", "PMLite - Personal key check.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
	End If

	' Reached after a failed decode as well as a successful one.
	SaveToolStripMenuItem.Enabled = 1
	BackupMyEncryptedFileToolStripMenuItem.Enabled = 1
	Try
		' After loading, ListBox1's selection is -1, so Next moves it to 0; with three entries the
		' counter shows "1 of 3".
		Label14_Click(sender, e)
	Catch ex As Exception
	End Try
	
	If ListBox1.Items.Count > 0 Then
		changeApButtons()
	End If

	check_if_backup_is_equal_to_normal_file()

ende:
End Sub
Private Sub SaveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripMenuItem.Click
savePIN()
End Sub
''' <summary>
''' Asks for the PIN, rewrites key.sec, then encrypts all entries to crPW.txt. Sets savepinresult to
''' 0 on cancel, and usersaved to True only after a successful write.
''' </summary>
Sub savePIN()
	TopMost = 0
	pasForm.pressedCancel = 0
	pasForm.ShowDialog()
	If pasForm.pressedCancel = True Then
		savepinresult = 0
		Exit Sub
	End If

	' Compared with Nothing, an empty PIN also counts as missing.
	If vpin = Nothing And pasForm.pressedCancel = 0 Then
		savepinresult = False
		MessageBox.Show("Please enter a pincode.", "Password Manager Lite - Pincode", MessageBoxButtons.OK, MessageBoxIcon.Information)
		Exit Sub
	End If

	' key.sec is rewritten before the entries, so it already matches the new PIN even if the entry
	' save is declined or fails below.
	If SaveKeyColor(vpin) = False Then
		'wrong pin, color, mode?
		If SaveKeyColor(vpin) = False Then
			'wrong pin, color, mode?
			'try again?
			MessageBox.Show("Your pincode, keycolor or encryption-mode is not set correct." & vbNewLine & vbNewLine & "Please try again!", "PMLite - Personal keycolor check.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
	End If

	'3DES
	If pasForm.mode = 0 AndAlso Encoding3DES(vpin) = False Then
		MessageBox.Show("Your pincode, keycolor or encryption-mode is not set correct." & vbNewLine & vbNewLine & "Please try again!", "PMLite - Personal key check.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
	Else
		'AES
		If pasForm.mode = 1 AndAlso EncodingAES(vpin) = False Then
			MessageBox.Show("Your pincode, keycolor or encryption-mode is not set correct." & vbNewLine & vbNewLine & "Please try again!", "PMLite - Personal key check.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If

		' Reached when mode is 0 and Encoding3DES succeeded, or when mode is 1 and EncodingAES
		' succeeded.
		usersaved = True
		ToolStripStatusLabel2.Text = "Saved!"
		check_if_backup_is_equal_to_normal_file()
	End If
	savepinresult = 1
End Sub
''' <summary>
''' Copies crPW.txt to crPW_BACKUP.txt after confirmation, then refreshes the backup menu text and
''' status label.
''' </summary>
Private Sub BackupMyEncryptedFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BackupMyEncryptedFileToolStripMenuItem.Click
If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "crPW.txt") Then
Try
If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "crPW_BACKUP.txt") = True Then
If MessageBox.Show("Overwrite current backup?", "Password Manager Lite - Backup allready exists!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
'copy/backup
FileCopy(Application.StartupPath & "\" & "crPW.txt", Application.StartupPath & "\" & "crPW_BACKUP.txt")
MessageBox.Show("Backup created! (crPW_BACKUP.txt)", "PMLite - Create backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
Else
MessageBox.Show("Aborted!", "PMLite - Create backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
End If
ElseIf My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "crPW_BACKUP.txt") = False Then
   If MessageBox.Show("Create a backup?", "Password Manager Lite - Backup encrypted file!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
  'copy/backup
  FileCopy(Application.StartupPath & "\" & "crPW.txt", Application.StartupPath & "\" & "crPW_BACKUP.txt")
  MessageBox.Show("Backup created! (crPW_BACKUP.txt)", "PMLite - Create backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
  Else
  MessageBox.Show("Aborted!", "PMLite - Create backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
 End If
End If
Catch ex As Exception
 MessageBox.Show("Failed to create a backup.", "PMLite - Create backup", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
End Try
Else
MessageBox.Show("Failed because there is no original file.", "PMLite - Create backup", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
End If
checkBackup()
check_if_backup_is_equal_to_normal_file()
End Sub

''' <summary>
''' Puts the backup's presence in the Restore menu item's text.
''' </summary>
Sub checkBackup()
If Not System.IO.File.Exists(Application.StartupPath & "\" & "crPW_BACKUP.txt") Then
RestoreBackupToolStripMenuItem.Text = "Restore backup (missing)"
Else
RestoreBackupToolStripMenuItem.Text = "Restore backup (present)"
End If
End Sub
''' <summary>
''' Copies the backup over crPW.txt but leaves the lists in memory as they are; the entries change
''' only after the file is opened again.
''' </summary>
Private Sub RestoreBackupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RestoreBackupToolStripMenuItem.Click
If MessageBox.Show("This operation will overwrite current file with your backupfile," & vbNewLine & "Are you sure?", "PMLite - Restore backup", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
Try
'copy/backup
FileCopy(Application.StartupPath & "\" & "crPW_BACKUP.txt", Application.StartupPath & "\" & "crPW.txt")
MessageBox.Show("Backup restored! (crPW_BACKUP.txt copied to crPW.txt)" & vbNewLine & vbNewLine & "Re-open the first encrypted file with your pincode.", "PMLite - Restore backup", MessageBoxButtons.OK, MessageBoxIcon.Information)
Catch ex As Exception
MessageBox.Show("Failed to restore backup.", "PMLite - Restore backup", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
End Try
End If
End Sub
Private Sub PictureBox3_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox3.MouseEnter
PictureBox3.BackgroundImage = PictureBox8.BackgroundImage
End Sub
Private Sub PictureBox3_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox3.MouseLeave
PictureBox3.BackgroundImage = PictureBox9.BackgroundImage
End Sub
Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
PictureBox1.BackgroundImage = PictureBox8.BackgroundImage
End Sub
Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
PictureBox1.BackgroundImage = PictureBox9.BackgroundImage
End Sub
Private Sub PictureBox2_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox2.MouseEnter
PictureBox2.BackgroundImage = PictureBox8.BackgroundImage
End Sub
Private Sub PictureBox2_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox2.MouseLeave
PictureBox2.BackgroundImage = PictureBox9.BackgroundImage
End Sub
Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
	' Setting the flag first lets the close proceed without a second trip through FormClosing if
	' closeapp does not end the process.
	checkclosingBol = 1
	closeapp()
End Sub

Private Sub ClearClipboardOnExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearClipboardOnExitToolStripMenuItem.Click
' Odd click turns clear-on-exit on, even click turns it off and resets the counter.
clearClipboardClicks += 1
	Select Case clearClipboardClicks
		Case 1
			ToolStripStatusLabel4.Text = "ClearOnExit"
			ClearClipboardOnExitToolStripMenuItem.Checked = 1
			eraseClipboard = 1
			clear_clipboard_on_exit = 1
		Case 2
			ToolStripStatusLabel4.Text = ""
			ClearClipboardOnExitToolStripMenuItem.Checked = 0
			eraseClipboard = 0
			clear_clipboard_on_exit = 0
			clearClipboardClicks = 0
    End Select
End Sub

Private Sub InfoAboutProgramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoAboutProgramToolStripMenuItem.Click
iform.Show()
iform.Label21.Text = Me.ProductVersion
End Sub

'saves and/or loads the app_setting.ini file and calls for them in the program
Private Function load_app_settings_from_ini() As Boolean
	' Static counter that maps each file line to a setting; the only caller is Form1_Load, past
	' its once-only guard, so counting starts at 1.
	Static settingLine As Integer
	Try
		If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "app_setting.ini") Then
			'load
			Try
				' Lines follow the order written by save_app_settings_to_ini, so both methods must
				' list the same settings in the same order. A line that fails to convert throws,
				' and the catch stops reading, so later settings keep their current values.
				For Each line As String In System.IO.File.ReadAllLines(Application.StartupPath & "\" & "app_setting.ini")
				settingLine += 1
					Select Case settingLine
						Case 1
							'not used
							'should always be 0
						Case 2
							' The text line is converted to Boolean on assignment, and the counter
							' is set to match so the next menu click toggles correctly.
							clear_clipboard_on_exit = line
							If clear_clipboard_on_exit = True Then
								ToolStripStatusLabel4.Text = "ClearOnExit"
								ClearClipboardOnExitToolStripMenuItem.Checked = 1
								eraseClipboard = 1
								clearClipboardClicks = 1
							ElseIf clear_clipboard_on_exit = False Then
								ToolStripStatusLabel4.Text = ""
								ClearClipboardOnExitToolStripMenuItem.Checked = 0
								eraseClipboard = 0
								clearClipboardClicks = 0
							End If
						Case 3
							' Changing ShowInTaskbar raises Load again under Mono, which the
							' Static guard in Form1_Load absorbs.
							ShowInTaskbar = line
							Select Case CBool(line)
								Case True
									WindowToolStripMenuItem.Checked = 1
									ShowInTaskbar = 1
								Case False
									WindowToolStripMenuItem.Checked = 0
									ShowInTaskbar = Nothing
							End Select
						Case 4
						sb_Bol = CBool(line)
						Select Case sb_Bol
							Case True
								FixedToScreenboundaryToolStripMenuItem.Checked = 1
								chk_boundary()
							Case False
								FixedToScreenboundaryToolStripMenuItem.Checked = 0
						End Select

						'5: login setting, not used
						'should always be 0.

						Case 6
							Select Case CBool(line)
								Case True
									AutoCloseApplicationToolStripMenuItem.Checked = 1
									tmr_autoclose.Enabled = 1
									autoCloseClicks = 1
								Case False
									AutoCloseApplicationToolStripMenuItem.Checked = 0
									tmr_autoclose.Enabled = 0
									m = 9
									s = 59
									Label7.Text = ""
									autoCloseClicks = 0
							End Select

						Case 7
							'the position read here stays: Mono centres a CenterScreen window after Load
							StartPosition = FormStartPosition.Manual
							Select Case CInt(line)
								Case < 0
									'center form, case -1
									Me.Left = ((Screen.PrimaryScreen.Bounds.Width / 2) - (Me.Width / 2))
								Case Is >= 0
									Me.Left = CInt(line)
							End Select
						Case 8
							Select Case CInt(line)
								Case < 0
									'center form, case -1
									Me.Top = ((Screen.PrimaryScreen.Bounds.Height / 2) - (Me.Height / 2))
								Case Is >= 0
									Me.Top = CInt(line)
							End Select
					End Select
				Next

			Catch ex As Exception
			End Try
		Else
			'not any files present, do nothing, create file on save
		End If
	Catch ex As Exception
	End Try
End Function
Private Function save_app_settings_to_ini() As Boolean
	Try
		'create file
		Dim fn_FW As Integer = FreeFile()
		FileOpen(fn_FW, Application.StartupPath & "\" & "app_setting.ini", OpenMode.Output)
		PrintLine(fn_FW, False)
		PrintLine(fn_FW, clear_clipboard_on_exit)
		PrintLine(fn_FW, ShowInTaskbar)
		PrintLine(fn_FW, sb_Bol)
		PrintLine(fn_FW, False)
		' The menu check mark is saved rather than the timer, so the saved state is what the user
		' chose.
		PrintLine(fn_FW, AutoCloseApplicationToolStripMenuItem.Checked)
		' The current position is saved, so the next start reopens the window there.
		PrintLine(fn_FW, CStr(Left))
		PrintLine(fn_FW, CStr(Top))
		FileClose(fn_FW)
		Return 1
	Catch ex As Exception
		Return 0
	End Try
End Function
''' <summary>
''' Overwrites key.sec with myKey encrypted under the PIN, always by AES whatever the entry mode.
''' </summary>
Private Function SaveKeyColor(pin As String) As Boolean
	Try
		'create file
		Dim fn_FW As Integer = FreeFile()
		FileOpen(fn_FW, Application.StartupPath & "\" & "key.sec", OpenMode.Output)
		'write data
		Dim encryptedData2 As String = AES_Encrypt(myKey, pin)
		PrintLine(fn_FW, encryptedData2.ToString)
		FileClose(fn_FW)
		Return 1
	Catch ex As Exception
		Return 0
	End Try
End Function

''' <summary>
''' True when key.sec is absent or decrypts to myKey under this PIN; False on a mismatch or error.
''' </summary>
Private Function GetKeyColor(pin As String) As Boolean
	Try
		If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "key.sec") Then
			Try
				'get content encrypted file
				Dim ReadPw = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\" & "key.sec")
					'decrypting readPW with code:((pin))
					Dim plainText As String = AES_Decrypt(ReadPw, pin)

				' When decryption fails, plainText is Nothing and never equals myKey.
				If plainText = myKey Then
					Return 1
				Else
					Return 0
				End If
			Catch ex As Exception
			End Try
		Else
			' A missing key.sec passes the check, so opening then depends only on decrypting
			' crPW.txt.
			If My.Computer.FileSystem.FileExists(Application.StartupPath & "\" & "key.sec") = False Then
				'no file, success!
				'file deleted or missing
				Return 1
			End If
		End If
	Catch ex As Exception
		Return 0
	End Try
End Function

Private Sub GenerratePasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerratePasswordToolStripMenuItem.Click
gform.Show()
End Sub
Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
	If ListBox2.Items.Count <> 0 Then
		Try
			Dim itemNumber As Integer
			For Each item In ListBox2.Items
				itemNumber += 1
				If TextBox4.Text.Count > 2 And item.ToString.ToLower.Contains(TextBox4.Text.ToLower) Then
					Try
						ListBox2.SelectedIndex = itemNumber - 1
					Catch ex As Exception
					End Try
					Exit For
				End If
			Next
		Catch ex As Exception
		End Try
	End If
End Sub
''' <summary>
''' Shows the light-grey placeholder whenever the box loses focus, discarding the typed search.
''' </summary>
Private Sub TextBox4_LostFocus(sender As Object, e As EventArgs) Handles TextBox4.LostFocus
	TextBox4.ForeColor = Color.FromArgb(224, 224, 224)
	TextBox4.Text = "search"
End Sub
Private Sub TextBox4_GotFocus(sender As Object, e As EventArgs) Handles TextBox4.GotFocus
	' Clears the placeholder on focus; any text containing "search" is cleared as well.
	If TextBox4.Text.Contains("search") Then
		TextBox4.Text = ""
		TextBox4.ForeColor = Color.Black
	End If
End Sub
''' <summary>
''' Setting Left or Top in chk_boundary raises Move again, but the second pass finds nothing to
''' change.
''' </summary>
Private Sub Form1_Move(sender As Object, e As EventArgs) Handles Me.Move
	If sb_Bol Then
		chk_boundary()
	End If
End Sub
''' <summary>
''' Clamps the window into the primary screen. Example: screen 1920 wide, form 400 wide, Left 1700
''' becomes 1520.
''' </summary>
Public Sub chk_boundary()
	If Me.Left < 0 Then Me.Left = 0
	If Me.Top <= 0 Then Me.Top = 0
	If Me.Left >= (Screen.PrimaryScreen.Bounds.Width - Me.Width) Then Me.Left = (Screen.PrimaryScreen.Bounds.Width - Me.Width)
	If Me.Top >= (Screen.PrimaryScreen.Bounds.Height - Me.Height) Then Me.Top = (Screen.PrimaryScreen.Bounds.Height - Me.Height)
End Sub
Private Sub FixedToScreenboundaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FixedToScreenboundaryToolStripMenuItem.Click
	' The check mark is the state: a checked item turns the clamp off, and an unchecked one turns
	' it on and applies it.
	Select Case FixedToScreenboundaryToolStripMenuItem.Checked
		Case True
			FixedToScreenboundaryToolStripMenuItem.Checked = 0
			sb_Bol = 0
		Case Else
			FixedToScreenboundaryToolStripMenuItem.Checked = 1
			sb_Bol = 1
			chk_boundary()
	End Select
End Sub
Private Sub WindowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WindowToolStripMenuItem.Click
	' Toggles taskbar visibility from the current check mark.
	Select Case WindowToolStripMenuItem.Checked
		Case True
			WindowToolStripMenuItem.Checked = 0
			ShowInTaskbar = Nothing
		Case Else
			WindowToolStripMenuItem.Checked = 1
			ShowInTaskbar = 1
	End Select
End Sub
Private Sub OpenBackupLocationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenBackupLocationToolStripMenuItem.Click
System.Diagnostics.Process.Start("explorer.exe", Application.StartupPath)
End Sub
Private Sub TextBox1_MouseEnter(sender As Object, e As EventArgs) Handles TextBox1.MouseEnter, PictureBox3.MouseEnter
ToolTip1.SetToolTip(TextBox1, "Enter a website address here ...")
End Sub
Private Sub TextBox1_MouseLeave(sender As Object, e As EventArgs) Handles TextBox1.MouseLeave
ToolTip1.Hide(TextBox1)
End Sub
Private Sub TextBox2_MouseEnter(sender As Object, e As EventArgs) Handles TextBox2.MouseEnter, PictureBox2.MouseEnter
ToolTip1.SetToolTip(TextBox2, "Enter the email used on this website here ...")
End Sub
Private Sub TextBox2_MouseLeave(sender As Object, e As EventArgs) Handles TextBox2.MouseLeave
ToolTip1.Hide(TextBox2)
End Sub
Private Sub TextBox3_MouseEnter(sender As Object, e As EventArgs) Handles TextBox3.MouseEnter, PictureBox1.MouseEnter
ToolTip1.SetToolTip(TextBox3, "Enter the password used on this website here ...")
End Sub
Private Sub TextBox3_MouseLeave(sender As Object, e As EventArgs) Handles TextBox3.MouseLeave
ToolTip1.Hide(TextBox3)
End Sub
Private Sub Label9_MouseMove(sender As Object, e As MouseEventArgs) Handles Label9.MouseMove
ToolTip1.SetToolTip(Label9, "This will clear all the fields to create a new entry." & vbNewLine & "If you click new the option copy/paste prevention will turn off.")
End Sub

'while auto-close option is on app will close after 10 minutes of mouse inactivity
Private Sub tmr_autoclose_Tick(sender As Object, e As EventArgs) Handles tmr_autoclose.Tick

' Counts down m:s one step per tick. From 09:59 it takes 599 ticks to show 00:00, and the next
' tick, with m and s both 0, sets timetoclose and closes.
If s = 0 Then
	If m <> 0 Then s = 59
	If m > 0 Then m -= 1
	If m = 0 And s = 0 Then
		'close
		timetoclose = 1
		Me.Close()
	End If
Else
	s -= 1
End If
	' Refreshes the display, for example "08 : 59" once a minute rolls over.
	Label7.Text = Format(m, "00") & " : " & Format(s, "00")

End Sub

''' <summary>
''' Toggle with the clicks counter; the notice appears each time Auto-Close is turned on.
''' </summary>
Private Sub AutoCloseApplicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoCloseApplicationToolStripMenuItem.Click
autoCloseClicks += 1
Select Case autoCloseClicks
Case 1
MessageBox.Show("When the option Auto-Close is on, you can't save changes.", "Password Manager Lite - Auto-Close", MessageBoxButtons.OK, MessageBoxIcon.Information)
AutoCloseApplicationToolStripMenuItem.Checked = 1
tmr_autoclose.Enabled = 1
Case 2
AutoCloseApplicationToolStripMenuItem.Checked = 0
tmr_autoclose.Enabled = 0
autoCloseClicks = 0
End Select
End Sub
Private Sub Button1_MouseLeave(sender As Object, e As EventArgs) Handles Label14.MouseLeave, Label13.MouseLeave, Label12.MouseLeave, Label11.MouseLeave, Label10.MouseLeave, Label9.MouseLeave
Button6.Focus()
End Sub
Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
	TextBox1.Text = ""
	TextBox2.Text = ""
	TextBox3.Text = ""
End Sub
Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
' All three fields must be filled before an entry is added.
If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then
MessageBox.Show("Make sure all textfields contain text!", "Password Manager Lite - Empty field(s).", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
goto ende
End If
' A website already listed can still be added after confirmation, giving two entries with the same
' name.
If ListBox2.Items.Contains(TextBox1.Text) Then
If MessageBox.Show("Item already listed!" & vbNewLine & "Are you sure you want to add this item with the same name?", "Password Manager Lite - Add new item, already listed.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
preAddItem()
Else
goto ende
End If
Else
preAddItem()
End If
changeditem = 1
' Marks the list as changed, so closing will ask to save.
usersaved = 0
Label8.Text = "Websites: (" & ListBox2.Items.Count & ")"
ToolStripStatusLabel2.Text = "Not Saved"
ende:
End Sub
''' <summary>
''' Replaces the selected entry by deleting it and appending the edited one at the end, so a changed
''' entry moves to the last position.
''' </summary>
Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
If MessageBox.Show("Are you sure you want to change this item?", "Password Manager Lite - Change item.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
	changeditem = 1
	Try
		' Runs only if the website last shown by selection is still listed; otherwise nothing
		' happens.
		If ListBox2.Items.Contains(vWebsite) Then
			' ListBox1 is trimmed first, while ListBox2.SelectedIndex still points at the entry;
			' removing it from ListBox2 then clears that selection.
			ListBox1.Items.RemoveAt(ListBox2.SelectedIndex)
			ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
			' With nothing selected the index is -1, RemoveAt throws, and the catch reports the
			' update as aborted.
			buildstring2 = TextBox1.Text & "#x#" & TextBox2.Text & "*x*" & TextBox3.Text & "@x@"
			ListBox1.Items.Add(buildstring2)
			addItem()
			usersaved = 0
			ToolStripStatusLabel2.Text = "Not Saved"
		End If
	Catch ex As Exception
		MessageBox.Show("Update of the item could not be performed correctly and has been aborted.", "PML - Update current item, failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
	End Try
End If
End Sub
''' <summary>
''' Removes the selected entry from both lists, then shows the first remaining entry.
''' </summary>
Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
If CStr(ListBox2.SelectedItem) = "" Then
MessageBox.Show("Select item from website list to remove.", "Password Manager Lite - Delete item.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
Exit Sub
End If
Dim answer As MsgBoxResult = MessageBox.Show("Delete '" & ListBox2.SelectedItem.ToString & "' entry?", "Password Manager Lite - Remove current item?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
Select Case answer
Case MsgBoxResult.Yes
changeditem = 1
' Both removals use ListBox2's index, with ListBox1 first so the index is read before ListBox2
' loses the item.
ListBox1.Items.RemoveAt(ListBox2.SelectedIndex)
ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
Try
ListBox1.SelectedIndex = 0
filterContent()
Label4.Text = (ListBox1.SelectedIndex + 1).ToString & " of " & ListBox1.Items.Count
Catch ex As Exception
End Try
TextBox1.Text = ""
TextBox2.Text = ""
TextBox3.Text = ""
If ListBox1.Items.Count > 0 Then
Try
Label14_Click(sender, e)
Catch ex As Exception
End Try
End If
Label8.Text = "Websites: (" & ListBox2.Items.Count & ")"
changeApButtons()
' Deleting the last entry counts as saved, so closing does not prompt.
If ListBox2.Items.Count = 0 Or ListBox1.Items.Count = 0 Then
usersaved = 1
Else
usersaved = 0
ToolStripStatusLabel2.Text = "Not Saved"
End If
Case Else
MessageBox.Show("Canceled!", "Password Manager Lite - Delete selected entry.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
Exit Sub
End Select
End Sub
''' <summary>
''' Moves to the previous entry, wrapping from the first to the last; with an empty list the index
''' becomes -2, the setter throws and the catch changes nothing.
''' </summary>
Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click
Try
If ListBox1.SelectedIndex = 0 Then ListBox1.SelectedIndex = 0
Catch ex As Exception
End Try
Try
If ListBox1.SelectedIndex = 0 Then
' Example: with five entries, Previous from index 0 selects index 4, shown as "5 of 5".
ListBox1.SelectedIndex = ListBox1.Items.Count - 1
Else
ListBox1.SelectedIndex -= 1
End If
filterContent()
Label4.Text = (ListBox1.SelectedIndex + 1).ToString & " of " & ListBox1.Items.Count
Catch ex As Exception
End Try
Try
' Raises ListBox2's SelectedIndexChanged, which refreshes vWebsite and the other snapshots.
ListBox2.SelectedIndex = ListBox1.SelectedIndex
Catch ex As Exception
End Try
End Sub
''' <summary>
''' Moves to the next entry, wrapping from the last to the first; with an empty list, -1 equals
''' Count - 1 and setting index 0 throws, caught below.
''' </summary>
Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click
Try
' Example: with three entries, index 2 wraps to 0 and the counter shows "1 of 3".
If ListBox1.SelectedIndex = ListBox1.Items.Count - 1 Then ListBox1.SelectedIndex = 0 Else ListBox1.SelectedIndex += 1
Try
' Setting ListBox2's index raises its SelectedIndexChanged, which fills the text boxes and
' snapshots the entry for Label11_Click.
ListBox2.SelectedIndex = ListBox1.SelectedIndex
Catch ex As Exception
End Try
filterContent()
Label4.Text = (ListBox1.SelectedIndex + 1).ToString & " of " & ListBox1.Items.Count
Catch ex As Exception

End Try
End Sub
''' <summary>
''' Keeps the counter label 5 pixels to the right of the Next label whenever its text width changes.
''' </summary>
Private Sub Label4_SizeChanged(sender As Object, e As EventArgs) Handles Label4.SizeChanged
	Label4.Left = Label14.Left + Label14.Width + 5
End Sub
Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
' Same close path as the Exit menu item.
checkclosingBol = 1
closeapp()
End Sub
Private Sub Label1_MouseEnter(sender As Object, e As EventArgs) Handles Label1.MouseEnter
Label1.BackColor = Color.Red
End Sub
Private Sub Label1_MouseLeave(sender As Object, e As EventArgs) Handles Label1.MouseLeave
Label1.BackColor = Color.FromArgb(64, 64, 64)
End Sub
Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
Me.WindowState = FormWindowState.Minimized
End Sub
Private Sub Label2_MouseEnter(sender As Object, e As EventArgs) Handles Label2.MouseEnter
Label2.BackColor = Color.FromArgb(50, 50, 50)
End Sub
Private Sub Label2_MouseLeave(sender As Object, e As EventArgs) Handles Label2.MouseLeave
Label2.BackColor = Color.FromArgb(64, 64, 64)
End Sub
Private Sub Label10_MouseMove(sender As Object, e As MouseEventArgs) Handles Label10.MouseMove
ToolTip1.SetToolTip(Label10, "Enter the website data and then press ADD to add it to the memory list.")
End Sub
Private Sub Label11_MouseMove(sender As Object, e As MouseEventArgs) Handles Label11.MouseMove
ToolTip1.SetToolTip(Label11, "First select the item you want to change. Make the changes in the text fields. Then press CHANGE.")
End Sub
Private Sub Label12_MouseMove(sender As Object, e As MouseEventArgs) Handles Label12.MouseMove
ToolTip1.SetToolTip(Label12, "Select the item you want to delete and then press DELETE." & vbNewLine & "If you have made changes, you must save the changed data.")
End Sub
End Class
