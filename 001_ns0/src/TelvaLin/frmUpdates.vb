Namespace TelvaLin
Public Class frmUpdates

    Public Property UpdateList As New List(Of Update)

    Private Sub frmUpdates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set the data source of the list box
        lstUpdates.DisplayMember = "Version"
        lstUpdates.ValueMember = "Version"
        lstUpdates.DataSource = UpdateList
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        'If a row is selected, start the download
        If lstUpdates.SelectedIndex >= 0 Then

            fdlDownloader.URL = UpdateList(lstUpdates.SelectedIndex).Link
            fdlDownloader.Path = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & System.IO.Path.GetFileName(UpdateList(lstUpdates.SelectedIndex).FileName)

            If CheckForInternetConnection() Then
                fdlDownloader.StartDownload()
            Else
                Dim msgOffline As New TelvaLin.Toolbox.MessageBox
                msgOffline.Buttons = MessageBoxButtons.OK
                msgOffline.Title = "Connection Error"
                msgOffline.Message = "Can not connect to the server. Please Check your internet connection."
                msgOffline.Show(Nothing)
            End If
        End If
    End Sub

    Public Function CheckForInternetConnection() As Boolean
        Try
            Using client = New System.Net.WebClient()
                Using stream = client.OpenRead(My.Settings.ConnectionCheckUrl)
                    Return True
                End Using
            End Using
        Catch
            Return False
        End Try
    End Function

    Private Sub lstUpdates_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstUpdates.SelectedIndexChanged
        Try
            'Set the value of textbox1 (texts) depending on the selected update
            TextBox1.Text = UpdateList(lstUpdates.SelectedIndex).Changes
        Catch
            TextBox1.Text = ""
        End Try
    End Sub

    Private Sub fdlDownloader_ProgressChanged(intProgress As Integer) Handles fdlDownloader.ProgressChanged
        Try
            'Update the progress bar
            prgDownloadProgress.Value = intProgress
        Catch
        End Try
    End Sub

    Private Sub fdlDownloader_DownloadStarted() Handles fdlDownloader.DownloadStarted
        'Disable the download button
        btnDownload.Enabled = False
    End Sub

    Private Sub fdlDownloader_DownloadFinished() Handles fdlDownloader.DownloadFinished
        'Enable the download button
        btnDownload.Enabled = True

        'Show the downloaded finished messagebox
        msgDownloadComplete.Show(Me)

        'Start the downloaded file
        Process.Start(fdlDownloader.Path)

        'Exit the program
        End
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        'Close the dialog and set the dialog resdlt to cancel
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub tbTitle_CloseWindow(sender As Object, e As EventArgs) Handles tbTitle.CloseWindow
        'Close the dialog and set the dialog resdlt to cancel
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
End Namespace
