Imports System.Data
Imports System.Data.SQLite
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports TelmeTo
Imports TelvaLin
Imports TelvaLin.Folder_Icon

''' <summary>
''' What the test classes share: folders and images, finding and clicking controls, the start of
''' the program, db_Icons.db, My.Settings, the licence server stand-in, and the answers to the
''' windows a step opens.
''' </summary>
Friend Module TestKit

    ' ---- folders and images ----

    ''' <summary>
    ''' A new empty folder in parent (the temp folder if none is given).
    ''' </summary>
    Friend Function NewFolder(Optional parent As String = Nothing) As String
        Dim path As String = IO.Path.Combine(If(parent, IO.Path.GetTempPath()), "telmeto_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(path)
        Return path
    End Function

    ''' <summary>
    ''' Deletes a test folder; an applied icon leaves it and its files read-only.
    ''' </summary>
    Friend Sub DeleteFolder(path As String)
        For Each f As String In Directory.GetFiles(path)
            File.SetAttributes(f, FileAttributes.Normal)
        Next
        File.SetAttributes(path, FileAttributes.Directory)
        Directory.Delete(path, True)
    End Sub

    Friend Function Square(c As Color, size As Integer) As Bitmap
        Dim bmp As New Bitmap(size, size)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(c)
        End Using
        Return bmp
    End Function

    ''' <summary>
    ''' The .ico bytes the program makes of a square of the colour.
    ''' </summary>
    Friend Function Ico(c As Color) As Byte()
        Return Conversions.ConvertIconByte(Conversions.ConvertImgIcon(Square(c, 64))(0))
    End Function

    ' ---- controls ----

    Friend Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True).Single(), T)
    End Function

    Friend Sub Click(parent As Control, buttonName As String)
        Find(Of Button)(parent, buttonName).PerformClick()
        Application.DoEvents()
    End Sub

    Friend Function View(parent As Control, gridName As String) As WinExplorerView
        Return CType(Find(Of GridControl)(parent, gridName).MainView, WinExplorerView)
    End Function

    Friend Function RowOf(view As WinExplorerView, column As String, value As String) As Integer
        For i As Integer = 0 To view.RowCount - 1
            If view.GetDataRow(i)(column).ToString = value Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Focuses the item whose column holds the value, as a click on it does.
    ''' </summary>
    Friend Sub Focus(view As WinExplorerView, column As String, value As String)
        view.FocusedRowHandle = RowOf(view, column, value)
        Assert.True(view.FocusedRowHandle >= 0, value & " is not listed")
    End Sub

    ''' <summary>
    ''' Shows the panel docked in a form, as frmMain's pnlObjects holds it, so its Load runs.
    ''' </summary>
    Friend Function Host(panel As Control) As Form
        Dim frm As New Form With {.Size = New Size(950, 560), .StartPosition = FormStartPosition.Manual, .Location = New Point(0, 0)}
        panel.Dock = DockStyle.Fill
        frm.Controls.Add(panel)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' ---- the program ----

    ''' <summary>
    ''' Starts as Program.Main does, without its message loop: the settings folder, the tray form,
    ''' then the main window shown.
    ''' </summary>
    Friend Function Start() As frmMain
        Directory.CreateDirectory(AppSettings.SettingsPath)
        AppSettings.TrayForm = New frmNotify
        Dim main As New frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Friend Sub [Stop](main As frmMain)
        main.Dispose()
        AppSettings.TrayForm.Dispose()
    End Sub

    ''' <summary>
    ''' Sets a My.Settings value in memory (the settings class is Friend to TelmeTo) and returns the
    ''' value it had.
    ''' </summary>
    Friend Function SetSetting(name As String, value As String) As String
        Dim settings As Object = GetType(frmMain).Assembly.GetType("My.MySettings").GetProperty("Default", BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim old As String = CStr(settings.Item(name))
        settings.Item(name) = value
        Return old
    End Function

    ''' <summary>
    ''' The licence server stand-in (stubs/LicenseServer), listening on 127.0.0.1 on a free port for
    ''' the rest of the test run; its base address.
    ''' </summary>
    Friend ReadOnly LicenseServerUrl As New Lazy(Of String)(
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

    ' ---- db_Icons.db ----

    ''' <summary>
    ''' Reads db_Icons.db beside the program; the values fill @p0, @p1, ...
    ''' </summary>
    Friend Function Query(sql As String, ParamArray values As Object()) As DataTable
        Dim file As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Transactions).Assembly.Location), "db_Icons.db")
        Dim result As New DataTable
        Using cnn As New SQLiteConnection("Data Source=" & file & ";Version=3")
            Using da As New SQLiteDataAdapter(sql, cnn)
                For i As Integer = 0 To values.Length - 1
                    da.SelectCommand.Parameters.AddWithValue("@p" & i, values(i))
                Next
                da.Fill(result)
            End Using
        End Using
        Return result
    End Function

    ''' <summary>
    ''' A folder template pack that ships in db_Icons.sql; its one template is drawn where the
    ''' tests look, in the template colour.
    ''' </summary>
    Friend Const ShippedTemplates As String = "Classic"

    Friend Sub DeletePack(packID As Integer)
        Transactions.tblIconDetails_DeleteBatch(packID)
        Transactions.tblPacks_Delete(packID)
    End Sub

    ' ---- answering the windows a step opens ----

    Friend Function FindButton(parent As Control, test As Func(Of Button, Boolean)) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso test(CType(c, Button)) Then Return CType(c, Button)
            Dim found As Button = FindButton(c, test)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Friend Function AllText(parent As Control) As String
        Return String.Join(" ", parent.Controls.Cast(Of Control).Select(Function(c) If(TypeOf c Is Label, c.Text, AllText(c))))
    End Function

    ''' <summary>
    ''' One answer: which window it takes, and what it does there.
    ''' </summary>
    Friend Class Answer
        Public Matches As Func(Of Form, Boolean)
        Public Act As Action(Of Form)
    End Class

    ''' <summary>
    ''' Answers the windows opened while it lives, one answer per window, in order. A Windows
    ''' Forms timer ticks inside the modal loops; each tick offers the newest open window of this
    ''' thread to the next answer. Seen records the title and text of each message box answered. A
    ''' modal window no answer takes within 15 seconds is closed and listed in Unanswered, so a
    ''' wrong turn fails the test instead of hanging it.
    ''' </summary>
    Friend Class Answers
        Implements IDisposable

        Private ReadOnly _Queue As New Queue(Of Answer)
        Private ReadOnly _Timer As New Timer With {.Interval = 100}
        Private _LastAnswer As DateTime = DateTime.Now
        Public ReadOnly Seen As New List(Of String)
        Public ReadOnly Unanswered As New List(Of String)

        Public Sub New(ParamArray answers As Func(Of Answers, Answer)())
            For Each a In answers
                _Queue.Enqueue(a(Me))
            Next
            AddHandler _Timer.Tick, AddressOf Tick
            _Timer.Start()
        End Sub

        ''' <summary>
        ''' Fails unless every answer was used and no window was left unanswered.
        ''' </summary>
        Public Sub AssertAllAnswered()
            Assert.True(_Queue.Count = 0 AndAlso Unanswered.Count = 0, String.Format("{0} answers left; unanswered windows: {1}", _Queue.Count, String.Join(" / ", Unanswered)))
        End Sub

        Private Sub Tick(sender As Object, e As EventArgs)
            ' Only the newest window takes input while it is shown modally.
            Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso Not f.InvokeRequired)
            If top Is Nothing Then Exit Sub
            If _Queue.Count > 0 AndAlso _Queue.Peek.Matches(top) Then
                ' Posted, so that the windows the answer opens are answered by the next ticks.
                Dim a = _Queue.Dequeue
                _LastAnswer = DateTime.Now
                top.BeginInvoke(Sub() a.Act(top))
            ElseIf top.Modal AndAlso (DateTime.Now - _LastAnswer).TotalSeconds > 15 Then
                Unanswered.Add(top.GetType.Name & " '" & top.Text & "' " & AllText(top))
                _LastAnswer = DateTime.Now
                top.BeginInvoke(Sub() top.Close())
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _Timer.Stop()
            _Timer.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' A TelvaLin.Message box with this title: records its text and presses the button.
    ''' </summary>
    Friend Function Reply(title As String, result As DialogResult) As Func(Of Answers, Answer)
        Return Function(script) New Answer With {
            .Matches = Function(f) f.Text = title AndAlso FindButton(f, Function(b) b.DialogResult = result) IsNot Nothing,
            .Act = Sub(f)
                       script.Seen.Add(title & ": " & AllText(f))
                       FindButton(f, Function(b) b.DialogResult = result).PerformClick()
                   End Sub}
    End Function

    ''' <summary>
    ''' A plain message box (MessageBox, as XtraMessageBox shows): records it and presses OK.
    ''' </summary>
    Friend Function ReplyMessageBox() As Func(Of Answers, Answer)
        Return Function(script) New Answer With {
            .Matches = Function(f) f.GetType.Name = "MessageBoxForm",
            .Act = Sub(f)
                       script.Seen.Add("MessageBox")
                       Dim ok As Button = FindButton(f, Function(b) True)
                       If ok IsNot Nothing Then ok.PerformClick() Else f.Close()
                   End Sub}
    End Function

    ''' <summary>
    ''' A file dialog: types the file's full path into its file-name box and presses Open or Save.
    ''' </summary>
    Friend Function ChooseFile(file As String) As Func(Of Answers, Answer)
        Return Function(script) New Answer With {
            .Matches = Function(f) FileNameBox(f) IsNot Nothing,
            .Act = Sub(f)
                       FileNameBox(f).Text = file
                       FindButton(f, Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save").PerformClick()
                   End Sub}
    End Function

    Private Function FileNameBox(f As Form) As ComboBox
        Dim boxes As New List(Of ComboBox)
        Dim walk As Action(Of Control) = Sub(c)
                                              For Each child As Control In c.Controls
                                                  If TypeOf child Is ComboBox AndAlso CType(child, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then boxes.Add(CType(child, ComboBox))
                                                  walk(child)
                                              Next
                                          End Sub
        walk(f)
        If FindButton(f, Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save") Is Nothing Then Return Nothing
        Return boxes.FirstOrDefault
    End Function

    ''' <summary>
    ''' A window of type T: runs the steps on it.
    ''' </summary>
    Friend Function OnForm(Of T As Form)(act As Action(Of T)) As Func(Of Answers, Answer)
        Return Function(script) New Answer With {
            .Matches = Function(f) TypeOf f Is T,
            .Act = Sub(f) act(CType(f, T))}
    End Function

    ''' <summary>
    ''' Runs the step and lets the answers take the windows it opens; all must be used. Returns
    ''' what the message boxes said.
    ''' </summary>
    Friend Function Answering(act As Action, ParamArray answers As Func(Of Answers, Answer)()) As List(Of String)
        Using script As New Answers(answers)
            act()
            script.AssertAllAnswered()
            Return script.Seen
        End Using
    End Function

    Friend Function ClickAnswering(parent As Control, buttonName As String, ParamArray answers As Func(Of Answers, Answer)()) As List(Of String)
        Return Answering(Sub() Click(parent, buttonName), answers)
    End Function

End Module
