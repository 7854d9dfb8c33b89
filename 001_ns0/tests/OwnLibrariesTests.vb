Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' The program's own UI libraries: TelvaLin.Message, ucColorSettings, TelvaLin.Toolbox.
''' </summary>
Public Class OwnLibrariesTests

    Private Shared Function FindButton(parent As Control, result As DialogResult) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso CType(c, Button).DialogResult = result Then Return CType(c, Button)
            Dim found As Button = FindButton(c, result)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Message_YesNo_ReturnsTheButtonPressed()
        Dim title As String = "Delete Pack " & Guid.NewGuid.ToString("N")
        Dim msg As New TelvaLin.Message.Message With {.Buttons = MessageBoxButtons.YesNo, .Text = "Do you want to delete the selected icon pack?", .Title = title}
        Dim seen As String = Nothing

        ' The timer ticks inside the dialog's modal loop and presses its No button.
        Using tmr As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     Dim dlg As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = title)
                                     If dlg Is Nothing Then Exit Sub
                                     tmr.Stop()
                                     seen = String.Join("|", {FindButton(dlg, DialogResult.Yes), FindButton(dlg, DialogResult.No)}.Select(Function(b) b?.Text))
                                     FindButton(dlg, DialogResult.No).PerformClick()
                                 End Sub
            tmr.Start()
            Assert.Equal(DialogResult.No, msg.Show())
        End Using
        Assert.Equal("Yes|No", seen)
    End Sub

    <Fact>
    Public Sub ColorSettings_GivenAColour_RaisesSelectedColorChangedWithIt()
        Using uc As New TelmeTo.ucColorSettings
            Dim seen As New List(Of Color)
            AddHandler uc.SelectedColorChanged, Sub() seen.Add(uc.SelectedColor)

            uc.SelectedColor = Color.Red
            Assert.Equal({Color.Red}, seen.ToArray)

            ' The same colour again is no change.
            uc.SelectedColor = Color.Red
            Assert.Single(seen)

            ' Picking a swatch in the control's colour table.
            Dim table As TelvaLin.ColorPicker.ColorTable = uc.Controls.OfType(Of TelvaLin.ColorPicker.ColorPickerCtrl).Single.m_colorTable
            table.SelectedIndex = 3
            Assert.Equal(2, seen.Count)
            Assert.Equal(table.Colors(3), seen(1))
            Assert.Equal(table.Colors(3), uc.SelectedColor)
        End Using
    End Sub

    <Fact>
    Public Sub FileDownloader_FileUrl_RaisesDownloadFinishedAndWritesTheFile()
        Dim source As String = Path.Combine(Path.GetTempPath(), "telmeto_src_" & Guid.NewGuid.ToString("N") & ".bin")
        Dim target As String = Path.Combine(Path.GetTempPath(), "telmeto_dst_" & Guid.NewGuid.ToString("N") & ".bin")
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
        Try
            dl.StartDownload()
            Assert.True(dl.IsDownloading)
        Finally
            SynchronizationContext.SetSynchronizationContext(context)
        End Try

        Assert.True(started)
        Assert.True(finished.Wait(TimeSpan.FromSeconds(20)), "DownloadFinished was not raised")
        Assert.False(dl.IsDownloading)
        Assert.Equal(data, File.ReadAllBytes(target))
        File.Delete(source)
        File.Delete(target)
    End Sub
End Class
