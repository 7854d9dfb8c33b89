Imports System.Threading

''' <summary>
''' The program's own libraries: TelvaLin.Toolbox's FileDownloader, which frmUpdates downloads with.
''' </summary>
Public Class OwnLibrariesTests

    <Fact>
    Public Sub FileDownloader_FileUrl_RaisesDownloadFinishedAndWritesTheFile()
        Dim source As String = Path.Combine(Path.GetTempPath(), "telmeto_src_" & Guid.NewGuid.ToString("N") & ".bin")
        Dim target As String = Path.Combine(Path.GetTempPath(), "telmeto_dst_" & Guid.NewGuid.ToString("N") & ".bin")
        ' The upper bound is 200000, so the array holds 200001 bytes. The fixed seed 4 makes the
        ' same bytes on every run, so a failure can be repeated.
        Dim data(200000) As Byte
        Call New Random(4).NextBytes(data)
        File.WriteAllBytes(source, data)

        Dim started As Boolean = False
        Dim finished As New ManualResetEventSlim(False)
        Dim dl As New TelvaLin.Toolbox.FileDownloader With {.URL = New Uri(source).AbsoluteUri, .Path = target}
        AddHandler dl.DownloadStarted, Sub() started = True
        AddHandler dl.DownloadFinished, Sub() finished.Set()

        ' Without a synchronization context the events come on a pool thread.
        Dim context As SynchronizationContext = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(Nothing)
        ' The Finally puts the thread's own context back even if StartDownload throws, so later
        ' code on this thread keeps its context.
        Try
            dl.StartDownload()
            Assert.True(dl.IsDownloading)
        Finally
            SynchronizationContext.SetSynchronizationContext(context)
        End Try

        ' started is read without waiting, so the test expects DownloadStarted to have been raised
        ' by the time StartDownload returned.
        Assert.True(started)
        ' Wait returns False after 20 seconds, which fails the test with the message instead of
        ' hanging it.
        Assert.True(finished.Wait(TimeSpan.FromSeconds(20)), "DownloadFinished was not raised")
        Assert.False(dl.IsDownloading)
        ' The bytes are compared one by one, so a short or partly written target fails here.
        Assert.Equal(data, File.ReadAllBytes(target))
        File.Delete(source)
        File.Delete(target)
    End Sub
End Class
