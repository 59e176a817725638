''' <summary>
''' The update check at start. The update server's address is the appSetting UpdateUrl of the
''' program's .config; it serves version.txt and the installation package PMLite_setup.exe.
''' </summary>
Public Class UpdateClass

    ''' <summary>
    ''' Asks the update server for its version number and, when it is newer than the running program
    ''' and the user agrees, downloads the installer and starts it.
    ''' </summary>
    Public Sub getupdate()
        Try
            Dim updateUrl As String = System.Configuration.ConfigurationManager.AppSettings("UpdateUrl")
            Dim client As New System.Net.WebClient
            Dim newVersion As New Version(client.DownloadString(updateUrl & "version.txt").Trim())
            If newVersion > My.Application.Info.Version Then
                If MessageBox.Show("A new version (v" & newVersion.ToString & ") is available." & vbNewLine & "Do you want to download and install it?", "Password Manager Lite - Update", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    client.DownloadFile(updateUrl & "PMLite_setup.exe", Application.StartupPath & "\" & "PMLite_setup.exe")
                    ' The package lands next to the program and goes to explorer.exe with its path
                    ' quoted, so a folder with spaces stays one argument.
                    System.Diagnostics.Process.Start("explorer.exe", """" & Application.StartupPath & "\" & "PMLite_setup.exe" & """")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub delete_downloaded_installation_packages()
        ' Removes a package left by an earlier update; with none present nothing happens.
        If System.IO.File.Exists(Application.StartupPath & "\" & "PMLite_setup.exe") Then
            System.IO.File.Delete(Application.StartupPath & "\" & "PMLite_setup.exe")
        End If
    End Sub
End Class
