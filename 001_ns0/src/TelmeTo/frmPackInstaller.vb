Imports System.Net
Imports System.Text
Imports DevExpress.XtraEditors

Namespace TelmeTo
Public Class frmPackInstaller
    ''' <summary>
    ''' The pack this dialog installs. Load reads its Path, so the Pack property must be assigned
    ''' before the form is shown.
    ''' </summary>
    Private _pack As IconPack
    ''' <summary>
    ''' Counts timer ticks while a submitted request is pending. btnOK_Click and _Submit reset it to
    ''' 0, and tmrCounter_Tick re-runs the OK handler when it reaches 60.
    ''' </summary>
    Private _counter As Integer = 0
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Property Pack() As IconPack
        Get
            Return _pack
        End Get
        Set(ByVal value As IconPack)
            _pack = value
        End Set
    End Property

    Private Sub frmPackInstaller_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        txtPath.Text = _pack.Path
    End Sub

    ''' <summary>
    ''' Installs the pack. A name already installed stops here, before any server call. A pack
    ''' without a password is installed straight from the typed serial. A pack with a password
    ''' installs only after the license server answers "OK" through _Submit.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtSerial.Text.Trim = "" Then
            msgPassword.Show()
        Else
            Dim MyHardWareID As String = AppSettings.MyHardWareID
            Dim PackName As String = _pack.Pack("clmPackName").ToString
            If Transactions.IsPackExists(PackName) Then
                msgDuplicate.Show()
                Exit Sub
            Else
                If _pack.HasPass Then
                    _counter = 0
                    ' Title, first name, last name, email and mobile come from indexes 3, 1, 2, 7
                    ' and 6 of the registration info, so this depends on the order of that list.
                    Dim Title As String = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(3))
                    Dim FirstName As String = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(1))
                    Dim LastName As String = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(2))
                    Dim Email As String = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(7))
                    Dim Mobile As String = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(6))

                    ' "1.0" fills the SoftwareSerialNumber argument, which _Submit sends as the
                    ' version field. Company and country go out empty.
                    Dim res = _Submit(CStr(_pack.Pack("clmPackName")), txtSerial.Text,
                                      Title, FirstName, LastName, "1.0", MyHardWareID, "", "", Mobile, Email)
                    ' "Submitted" means a new request was recorded. The timer then counts to 60
                    ' and calls this handler again to ask whether the request has been approved.
                    If res = "Submitted" Then
                        tmrCounter.Start()
                    ElseIf res = "OK" Then
                        _pack.HDID = MyHardWareID
                        _pack.SerialNumber = txtSerial.Text.Trim
                        Transactions.InstallPack(_pack)
                        msgInstall.Show()
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    Else
                        ' Any other result, such as "Already Submitted" or "Invalid Serial
                        ' Numeber", is shown to the user as is.
                        XtraMessageBox.Show(res)
                    End If
                    Exit Sub
                Else
                    ' This path contacts no server. The form stays open after the install message.
                    _pack.HDID = MyHardWareID
                    _pack.SerialNumber = txtSerial.Text.Trim
                    Transactions.InstallPack(_pack)
                    msgInstall.Show()
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the dialog with Cancel, so the caller can tell it apart from the OK result of a
    ''' server-approved install.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Asks checksh.php about this hardware ID, pack and serial, then turns the reply into one of a
    ''' few fixed result strings. The counter is reset and the timer stopped first, so a call from
    ''' the timer does not keep ticking while the request runs.
    ''' </summary>
    Public Function _Submit(PackName As String, PackSerialNumber As String,
                           Title As String, FirstName As String, LastName As String,
                           SoftwareSerialNumber As String, HardwareID As String,
                           Company As String, Country As String, Mobile As String, Email As String) As String
        _counter = 0
        tmrCounter.Stop()
        Dim software As String = String.Format("software='{0}'&", PackName)
        Dim version As String = String.Format("version='{0}'&", SoftwareSerialNumber)
        Dim titleParam As String = String.Format("title='{0}'&", Title)
        Dim fname As String = String.Format("fname='{0}'&", FirstName)
        Dim lname As String = String.Format("lname='{0}'&", LastName)
        Dim serialno As String = String.Format("serialno='{0}'&", PackSerialNumber)
        Dim companyParam As String = String.Format("company='{0}'&", Company)
        Dim countryParam As String = String.Format("country='{0}'&", Country)
        Dim hdid As String = String.Format("hdid='{0}'&", HardwareID)
        Dim mobil01 As String = String.Format("mobile='{0}'&", Mobile)
        Dim email01 As String = String.Format("email='{0}'&", Email)
        Dim rdate01 As String = String.Format("rdate='{0}'&", "Request")
        Dim reqdate As String = String.Format("reqdate='{0}'&", Now.ToString)
        Dim Param01 As String = String.Format("P='{0}'&", HardwareID)
        Dim Param02 As String = String.Format("S='{0}'&", PackName)
        Dim Param03 As String = String.Format("O='{0}'", PackSerialNumber)

        Dim siteUrl As String = My.Settings.LicenseServerUrl
        Dim Data_SH = PHP(siteUrl & "/lic/checksh.php", "POST", Param01 & Param02 & Param03)
        Dim data1 As String
        ' This exact reply text means the server has no record yet. The full registration is then
        ' posted to submit.php, and only a trimmed reply of "Request Submitted" counts as success.
        If Data_SH = "بدون نتیجه" Then
            data1 = PHP(siteUrl & "/lic/submit.php", "POST", software & version &
                        titleParam & fname & lname & serialno & companyParam & countryParam & hdid & mobil01 & email01 & rdate01)
            If data1.Trim = "Request Submitted" Then
                Return "Submitted"
            Else
                Return "Error Submitting Your Request"
            End If
        ElseIf Data_SH.Contains("Request") Then
            Return "Already Submitted"
        ElseIf Data_SH.Contains("Invalid") Then
            Return "Invalid Serial Numeber"
        ElseIf Data_SH.Contains("|" & HardwareID & "|" & PackName) Then
            Dim path As String = My.Computer.FileSystem.SpecialDirectories.Temp
            Dim StrFileName = Data_SH.Replace("|" & HardwareID & "|" & PackName, "").Replace("<br>", "")
            If StrFileName = "OK" Then
                Return "OK"
            Else
                Return "Invalid"
            End If
        ElseIf Data_SH.Length > 1000 Then
            Dim Str001 = Data_SH
            Dim Str002 = Str001.Replace("|" & HardwareID & "|" & PackName, "")
            Dim Str As String = Str002.ToString.Replace("|", "+")
            Str = Str.Replace("@", "=").Replace("<br>", "")
            If Str.Trim <> "" Then
                Return "Unable to download the file"
            ElseIf Str.Trim = "" Then
                Return "Unableto download the file"
            Else
                Return "Unableto download the file"
            End If
        Else
            Dim Str001 = Data_SH
            Dim Str002 = Str001.Replace("|" & HardwareID & "|" & PackName, "")
            Dim Str As String = Str002.ToString.Replace("|", "+")
            Str = Str.Replace("@", "=").Replace("<br>", "")
            If Str.Trim <> "" Then
                Return "Unableto download the file"
            ElseIf Str.Trim = "" Then
                Return "Unableto download the file"
            Else
                Return "Unableto download the file"
            End If
        End If
    End Function
    ''' <summary>
    ''' Sends data as a form-encoded body to url and returns the response text. Any exception is
    ''' turned into one of two message strings instead of being raised, so callers see failures as
    ''' ordinary replies.
    ''' </summary>
    Public Function PHP(ByVal url As String, ByVal method As String, ByVal data As String) As String
        Dim req As HttpWebRequest
        Try
            req = DirectCast(HttpWebRequest.Create(url), HttpWebRequest)
            req.Method = method
            Dim bdata As Byte() = Encoding.UTF8.GetBytes(data)
            req.ContentType = "application/x-www-form-urlencoded"
            req.UseDefaultCredentials = False
            req.Proxy.Credentials = CredentialCache.DefaultCredentials
            ' The length is taken from the UTF-8 byte array rather than the string, so non-ASCII
            ' characters are counted correctly.
            req.ContentLength = bdata.Length

            ' Write data
            Dim stream As System.IO.Stream = req.GetRequestStream()
            stream.Write(bdata, 0, bdata.Length)
            stream.Close()

            ' get the response
            req.Proxy.Credentials = CredentialCache.DefaultCredentials
            req.UserAgent = "Mozilla/5.0 (Windows NT 6.1; Trident/7.0; rv:11.0) like Gecko"
            Dim Response As WebResponse = req.GetResponse()

            ' Get response stream
            stream = Response.GetResponseStream()

            ' Read response stream (you could use stream.Readbyte)
            Dim sr As New System.IO.StreamReader(stream)
            Dim strContent As String = sr.ReadToEnd()

            ' Cleanup
            sr.Close()
            stream.Close()
            Response.Close()

            ' return the data
            Return strContent
        Catch exc As Exception
            ' ErrorToString gives the message of the current error. Only an exact match with the
            ' invalid-URI message gets the URL hint; every other failure is reported as a
            ' connection problem.
            Dim excStr As String = ErrorToString()
            If excStr = "Invalid URI: The format of the URI could not be determined." Then
                Return "ERROR! Must have HTTP:// before the URL."
            Else
                Return "Check The Internet Connection"
            End If
        End Try
    End Function
    ''' <summary>
    ''' Moves the progress bar one step per tick; a failure to set the position is ignored. At 60
    ''' ticks the OK handler runs again with whatever serial the box then holds, and that handler
    ''' resets the counter on the password path.
    ''' </summary>
    Private Sub tmrCounter_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCounter.Tick
        _counter += 1
        Try
            ProgressBarControl1.Position = _counter
        Catch
        End Try
        If _counter = 60 Then
            btnOK_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The editor button replaces the box content with the clipboard text instead of appending to
    ''' it.
    ''' </summary>
    Private Sub txtSerial_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSerial.ButtonClick
        txtSerial.Text = ""
        txtSerial.Paste()
    End Sub
End Class
End Namespace
