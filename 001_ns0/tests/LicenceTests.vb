Imports System.Reflection
Imports System.Windows.Forms
Imports IntelliLock.Licensing
Imports TelmeTo
Imports TelvaLin
Imports TelvaLin.Folder_Icon

''' <summary>
''' The licence front, the trial key and check for update: every check refuses, and only newer
''' updates are offered.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub Activate_WithAKey_IsRefused_AndTheMainWindowKeepsActivate()
        ' Start returns the running main window, and Stop in the Finally block closes it even when
        ' an assertion fails.
        Dim main As frmMain = Start()
        Try
            ' What a click on "Activate" in the main window's menu runs.
            Dim seen = Answering(Sub() GetType(frmMain).GetMethod("btnActivate_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {Nothing, EventArgs.Empty}),
                                 OnForm(Of frmActivate)(Sub(f)
                                                            ' A well-formed but made-up key, which the
                                                            ' activation attempt must refuse.
                                                            Find(Of Control)(f, "txtKey").Text = "ABCD-EFGH-IJKL-MNOP"
                                                            Click(f, "btnActivate")
                                                        End Sub),
                                 Reply("Activation", DialogResult.OK),
                                 OnForm(Of frmActivate)(Sub(f) Click(f, "btnCancel")))

            ' Single requires that exactly one message was shown, and that message must be the
            ' refusal text.
            Assert.Contains("The license key is not valid. The software was not activated.", seen.Single)
            ' The licence monitor must still report a status other than Licensed.
            Assert.NotEqual(LicenseStatus.Licensed, LicenseMonitor.GetCurrentLicense().GetLicenseStatus())
            ' btnActivate is not public, so it is read by reflection; it stays visible because
            ' activation failed.
            Dim btnActivate As Object = GetType(frmMain).GetProperty("btnActivate", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main)
            Assert.True(CBool(btnActivate.Visible))
        Finally
            [Stop](main)
        End Try
    End Sub

    <Fact>
    Public Sub Trial_FromTheActivationDialog_EmptyFieldsAndAMadeUpKey_AreRefused()
        ' Set inside the last frmTrial callback to the result that the form's Close button leaves.
        Dim closed As DialogResult
        ' The callbacks answer the dialogs in the order they open: activation, the trial form with
        ' empty fields, the "Values" message, the trial form with filled fields, the error
        ' message, and then closing both forms.
        Dim seen = Answering(Sub() Call New LicenseFront().ShowMessage(),
                             OnForm(Of frmActivate)(Sub(f) Click(f, "btnTrial")),
                             OnForm(Of frmTrial)(Sub(f) Click(f, "btnTry")),
                             Reply("Values", DialogResult.OK),
                             OnForm(Of frmTrial)(Sub(f)
                                                     ' Base64 of 24 bytes that no one encrypted with the trial key.
                                                     Find(Of TextBox)(f, "txtTrial").Text = "VGhpcyBpcyBhIG1hZGUtdXAga2V5ISEh"
                                                     Find(Of TextBox)(f, "txtEmail").Text = "someone@example.com"
                                                     ' Both fields are now filled, so the refusal must
                                                     ' come from the key itself.
                                                     Click(f, "btnTry")
                                                 End Sub),
                             Reply("Activation Error", DialogResult.OK),
                             OnForm(Of frmTrial)(Sub(f)
                                                     Click(f, "btnClose")
                                                     closed = f.DialogResult
                                                 End Sub),
                             OnForm(Of frmActivate)(Sub(f) Click(f, "btnCancel")))

        ' seen(0) is the message for the empty form, and seen(1) is the one for the made-up key.
        Assert.Contains("To activate the software, please fill the form.", seen(0))
        Assert.Contains("The entered data is not valid. Please enter the corrent datat and try again.", seen(1))
        ' Closing the trial form without trying leaves DialogResult.Cancel.
        Assert.Equal(DialogResult.Cancel, closed)
    End Sub

    <Fact>
    Public Sub CheckForUpdate_OffersOnlyTheNewerEntry()
        ' A unique temp file holds the update list, so repeated runs do not share it.
        Dim list As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_" & Guid.NewGuid.ToString("N") & ".xml")
        File.WriteAllText(list,
            "<?xml version=""1.0""?>" &
            "<ArrayOfUpdate>" &
            "<Update><Version>999.0.0.0</Version><Link>https://vendor.example/setup999.exe</Link><FileName>setup999.exe</FileName><Changes>Newer</Changes></Update>" &
            "<Update><Version>0.0.1</Version><Link>https://vendor.example/setup001.exe</Link><FileName>setup001.exe</FileName><Changes>Older</Changes></Update>" &
            "</ArrayOfUpdate>")
        ' SetSetting returns the previous value, which the Finally block puts back; the list is
        ' reached through a file URI.
        Dim old As String = SetSetting("UpdateUrl", New Uri(list).AbsoluteUri)
        ' The online probe reaches this machine.
        Dim oldProbe As String = SetSetting("ConnectionCheckUrl", New Uri(list).AbsoluteUri)
        ' CheckForUpdate is reached through AppSettings.TrayForm, so a tray form is created here
        ' and disposed at the end.
        AppSettings.TrayForm = New frmNotify
        Try
            Dim offered As String() = Nothing, changes As String = Nothing, started As Boolean
            Answering(Sub() AppSettings.TrayForm.mstLicense.CheckForUpdate(),
                      OnForm(Of frmUpdates)(Sub(f)
                                                ' These are the versions listed in the updates form;
                                                ' 0.0.1 must be left out because it is not newer.
                                                offered = Find(Of ListBox)(f, "lstUpdates").Items.Cast(Of TelvaLin.Update).Select(Function(u) u.Version).ToArray()
                                                changes = Find(Of TextBox)(f, "TextBox1").Text
                                                ' The download (of an address that does not answer) starts: no "Connection Error".
                                                Click(f, "btnDownload")
                                                ' A disabled download button shows that the download
                                                ' has begun.
                                                started = Not Find(Of Button)(f, "btnDownload").Enabled
                                                Click(f, "btnClose")
                                            End Sub))

            Assert.Equal({"999.0.0.0"}, offered)
            Assert.Equal("Newer", changes)
            Assert.True(started)
        Finally
            ' Both settings are restored before the tray form is disposed and the list file is
            ' deleted.
            SetSetting("UpdateUrl", old)
            SetSetting("ConnectionCheckUrl", oldProbe)
            AppSettings.TrayForm.Dispose()
            File.Delete(list)
        End Try
    End Sub

End Class
