''' <summary>
''' Downloads CM Settings' descriptions file from the address in App.config's
''' Descriptions_Address when shown. The old file is kept in backupFile and put back when the
''' download fails.
''' </summary>
Public Class DownloadDialog

    Private Sub DownloadDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim sourceFile As String = CM_Settings.sourceFile
        Dim backupFile As String = CM_Settings.backupFile
        Dim hadFile As Boolean = System.IO.File.Exists(sourceFile)
        Try
            System.IO.Directory.CreateDirectory(Settings_Folder())
            If hadFile Then System.IO.File.Copy(sourceFile, backupFile, True)
            Using client As New System.Net.WebClient
                client.DownloadFile(System.Configuration.ConfigurationManager.AppSettings("Descriptions_Address"), sourceFile)
            End Using
            Status_Label.Text = "The descriptions file was updated."
            CM_Settings.Update_Table()
        Catch ex As Exception
            If hadFile Then System.IO.File.Copy(backupFile, sourceFile, True)
            Status_Label.Text = "The descriptions file could not be downloaded: " & ex.Message
        End Try
    End Sub

    Private Sub Close_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Button.Click
        Me.Close()
    End Sub
End Class
