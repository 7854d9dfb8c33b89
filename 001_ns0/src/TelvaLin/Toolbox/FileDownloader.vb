Imports System.ComponentModel
Imports System.Net

Namespace TelvaLin.Toolbox
''' <summary>
''' Downloads URL (http, https or file) to the file Path in the background and reports progress.
''' </summary>
Public Class FileDownloader
    Inherits Component

    Public Property URL As String = ""
    Public Property Path As String = ""
    Public Property IsDownloading As Boolean

    Public Event ProgressChanged(intProgress As Integer)
    Public Event DownloadStarted()
    ''' <summary>Raised only when the file arrived whole; a failed download just ends.</summary>
    Public Event DownloadFinished()

    Private WithEvents client As WebClient

    ''' <summary>
    ''' Starts the download unless one runs. The events come on the thread that called this when it
    ''' has a synchronization context (a form's thread), else on a pool thread.
    ''' </summary>
    Public Sub StartDownload()
        If IsDownloading Then Exit Sub
        IsDownloading = True
        client = New WebClient
        RaiseEvent DownloadStarted()
        client.DownloadFileAsync(New Uri(URL), Path)
    End Sub

    Private Sub client_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles client.DownloadProgressChanged
        RaiseEvent ProgressChanged(e.ProgressPercentage)
    End Sub

    Private Sub client_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles client.DownloadFileCompleted
        IsDownloading = False
        client.Dispose()
        If e.Error Is Nothing AndAlso Not e.Cancelled Then
            RaiseEvent ProgressChanged(100)
            RaiseEvent DownloadFinished()
        End If
    End Sub
End Class
End Namespace
