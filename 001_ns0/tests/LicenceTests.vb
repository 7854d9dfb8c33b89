Imports System.Reflection
Imports System.Windows.Forms
Imports IntelliLock.Licensing
Imports ns0
Imports TelmeTo
Imports TelvaLin
Imports TelvaLin.Folder_Icon

''' <summary>
''' The licence front, the trial key, the serial check against the licence server stand-in and
''' check for update: every check refuses, and only newer updates are offered.
''' </summary>
Public Class LicenceTests

    ''' <summary>
    ''' Starts as Program.Main does, without its message loop: the tray form, then the main window.
    ''' </summary>
    Private Shared Function Start() As frmMain
        Directory.CreateDirectory(AppSettings.SettingsPath)
        AppSettings.TrayForm = New frmNotify
        Dim main As New frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Private Shared Sub [Stop](main As frmMain)
        main.Dispose()
        AppSettings.TrayForm.Dispose()
    End Sub

    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Private Shared Function Texts(parent As Control) As String
        Return String.Join("|", AllControls(parent).OfType(Of Label).Select(Function(l) l.Text))
    End Function

    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each inner As Control In AllControls(c)
                Yield inner
            Next
        Next
    End Function

    ''' <summary>
    ''' Runs action while a timer answers the forms it opens: it waits until the topmost open form
    ''' of this thread has the title steps(i).Key and posts steps(i).Value to it (posted, so that a step may open
    ''' the next modal form). After 30 s the modal forms are closed, so a missing form fails the
    ''' test instead of hanging it. Returns how many steps ran.
    ''' </summary>
    Private Shared Function RunWithDialogs(action As Action, ParamArray steps As KeyValuePair(Of String, Action(Of Form))()) As Integer
        Dim done As Integer = 0
        Dim clock As Stopwatch = Stopwatch.StartNew()
        Using tmr As New Timer With {.Interval = 200}
            AddHandler tmr.Tick, Sub()
                                     Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso Not f.InvokeRequired)
                                     If clock.Elapsed.TotalSeconds > 30 Then
                                         tmr.Stop()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso Not x.InvokeRequired).Reverse().ToList()
                                             f.Close()
                                         Next
                                         Exit Sub
                                     End If
                                     If done >= steps.Length OrElse top Is Nothing OrElse top.Text <> steps(done).Key Then Exit Sub
                                     Dim answer As Action(Of Form) = steps(done).Value
                                     done += 1
                                     top.BeginInvoke(Sub() answer(top))
                                 End Sub
            tmr.Start()
            action()
        End Using
        Return done
    End Function

    Private Shared Function [Step](title As String, answer As Action(Of Form)) As KeyValuePair(Of String, Action(Of Form))
        Return New KeyValuePair(Of String, Action(Of Form))(title, answer)
    End Function

    ''' <summary>
    ''' Sets a My.Settings value in memory (the settings class is Friend to TelmeTo) and returns the
    ''' value it had.
    ''' </summary>
    Friend Shared Function SetSetting(name As String, value As String) As String
        Dim settings As Object = GetType(frmMain).Assembly.GetType("My.MySettings").GetProperty("Default", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim old As String = CStr(settings.Item(name))
        settings.Item(name) = value
        Return old
    End Function

    <Fact>
    Public Sub License_IsNotLicensed_AndTheMainWindowKeepsActivate()
        Assert.NotEqual(LicenseStatus.Licensed, LicenseMonitor.GetCurrentLicense().GetLicenseStatus())
        Dim main As frmMain = Start()
        Try
            Dim btnActivate As Object = GetType(frmMain).GetProperty("btnActivate", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main)
            Assert.True(CBool(btnActivate.Visible))
        Finally
            [Stop](main)
        End Try
    End Sub

    <Fact>
    Public Sub Activate_WithAKey_IsRefused()
        Dim main As frmMain = Start()
        Dim seen As String = ""
        Try
            ' What a click on "Activate" in the main window's menu runs.
            Dim ran As Integer = RunWithDialogs(
                Sub() GetType(frmMain).GetMethod("btnActivate_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {Nothing, EventArgs.Empty}),
                [Step]("Activate", Sub(f)
                                       Find(Of Control)(f, "txtKey").Text = "ABCD-EFGH-IJKL-MNOP"
                                       Find(Of Button)(f, "btnActivate").PerformClick()
                                   End Sub),
                [Step]("Activation", Sub(f)
                                         seen = Texts(f)
                                         CType(f.AcceptButton, Button).PerformClick()
                                     End Sub),
                [Step]("Activate", Sub(f) Find(Of Button)(f, "btnCancel").PerformClick()))

            Assert.Equal(3, ran)
            Assert.Equal("The license key is not valid. The software was not activated.", seen)
            Assert.NotEqual(LicenseStatus.Licensed, LicenseMonitor.GetCurrentLicense().GetLicenseStatus())
        Finally
            [Stop](main)
        End Try
    End Sub

    <Fact>
    Public Sub Trial_EmptyFieldsAndAMadeUpKey_AreRefused()
        Dim empty As String = "", invalid As String = ""
        Using trial As New frmTrial
            Dim ran As Integer = RunWithDialogs(
                Sub() trial.ShowDialog(),
                [Step]("Trial Activation", Sub(f) Find(Of Button)(f, "btnTry").PerformClick()),
                [Step]("Values", Sub(f)
                                     empty = Texts(f)
                                     CType(f.AcceptButton, Button).PerformClick()
                                 End Sub),
                [Step]("Trial Activation", Sub(f)
                                               ' Base64 of 24 bytes that no one encrypted with the trial key.
                                               Find(Of TextBox)(f, "txtTrial").Text = "VGhpcyBpcyBhIG1hZGUtdXAga2V5ISEh"
                                               Find(Of TextBox)(f, "txtEmail").Text = "someone@example.com"
                                               Find(Of Button)(f, "btnTry").PerformClick()
                                           End Sub),
                [Step]("Activation Error", Sub(f)
                                               invalid = Texts(f)
                                               CType(f.AcceptButton, Button).PerformClick()
                                           End Sub),
                [Step]("Trial Activation", Sub(f) Find(Of Button)(f, "btnClose").PerformClick()))

            Assert.Equal(5, ran)
            Assert.Equal("To activate the software, please fill the form.", empty)
            Assert.Equal("The entered data is not valid. Please enter the corrent datat and try again.", invalid)
            Assert.Equal(DialogResult.Cancel, trial.DialogResult)
        End Using
    End Sub

    ''' <summary>
    ''' The licence server stand-in (stubs/LicenseServer), listening on 127.0.0.1 on a free port for
    ''' the rest of the test run; returns its base address.
    ''' </summary>
    Friend Shared ReadOnly LicenseServerUrl As New Lazy(Of String)(
        Function()
            Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            probe.Start()
            Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
            probe.Stop()
            Dim server As New Threading.Thread(Sub() LicenseServer.Program.Main({port.ToString})) With {.IsBackground = True}
            server.Start()
            ' Wait until it listens.
            For i As Integer = 1 To 50
                Try
                    Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                        Exit For
                    End Using
                Catch
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Return "http://127.0.0.1:" & port
        End Function)

    <Fact>
    Public Sub PackInstaller_AgainstTheLicenseServer_IsRefusedAndInstallsNothing()
        Dim old As String = SetSetting("LicenseServerUrl", LicenseServerUrl.Value)
        Try
            ' A protected pack: its serial goes to the licence server.
            Dim packs As New DataTable
            packs.Columns.Add("clmPackName")
            Dim packName As String = "Issue10 " & Guid.NewGuid.ToString("N")
            Dim pack As New IconPack With {.Path = "protected.fip_pack", .Pack = packs.Rows.Add(packName), .HasPass = True}

            Using installer As New frmPackInstaller With {.Pack = pack}
                Assert.Equal("Invalid Serial Numeber", installer._Submit(packName, "MADE-UP-SERIAL", "", "", "", "1.0", AppSettings.MyHardWareID, "", "", "", ""))

                Dim shown As Boolean = False
                Dim ran As Integer = RunWithDialogs(
                    Sub() installer.ShowDialog(),
                    [Step]("Pack Installer", Sub(f)
                                                 Find(Of Control)(f, "txtSerial").Text = "MADE-UP-SERIAL"
                                                 Find(Of Button)(f, "btnOK").PerformClick()
                                             End Sub),
                    [Step]("", Sub(f)
                                   ' The refusal, in a message box above the installer.
                                   shown = f IsNot installer
                                   f.Close()
                               End Sub),
                    [Step]("Pack Installer", Sub(f) Find(Of Button)(f, "btnSave").PerformClick()))

                Assert.Equal(3, ran)
                Assert.True(shown)
                Assert.Equal(DialogResult.Cancel, installer.DialogResult)
                Assert.Equal("", pack.SerialNumber)
            End Using
            Assert.False(Transactions.IsPackExists(packName))
        Finally
            SetSetting("LicenseServerUrl", old)
        End Try
    End Sub

    <Fact>
    Public Sub CheckForUpdate_OffersOnlyTheNewerEntry()
        Dim list As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_" & Guid.NewGuid.ToString("N") & ".xml")
        File.WriteAllText(list,
            "<?xml version=""1.0""?>" &
            "<ArrayOfUpdate>" &
            "<Update><Version>999.0.0.0</Version><Link>https://vendor.example/setup999.exe</Link><FileName>setup999.exe</FileName><Changes>Newer</Changes></Update>" &
            "<Update><Version>0.0.1</Version><Link>https://vendor.example/setup001.exe</Link><FileName>setup001.exe</FileName><Changes>Older</Changes></Update>" &
            "</ArrayOfUpdate>")
        Dim old As String = SetSetting("UpdateUrl", New Uri(list).AbsoluteUri)
        AppSettings.TrayForm = New frmNotify
        Try
            Dim offered As String() = Nothing, changes As String = Nothing
            Dim ran As Integer = RunWithDialogs(
                Sub() AppSettings.TrayForm.mstLicense.CheckForUpdate(),
                [Step]("Updates", Sub(f)
                                      offered = Find(Of ListBox)(f, "lstUpdates").Items.Cast(Of TelvaLin.Update).Select(Function(u) u.Version).ToArray()
                                      changes = Find(Of TextBox)(f, "TextBox1").Text
                                      Find(Of Button)(f, "btnClose").PerformClick()
                                  End Sub))

            Assert.Equal(1, ran)
            Assert.Equal({"999.0.0.0"}, offered)
            Assert.Equal("Newer", changes)
        Finally
            SetSetting("UpdateUrl", old)
            AppSettings.TrayForm.Dispose()
            File.Delete(list)
        End Try
    End Sub

End Class
