Imports System.Management
Imports ExpTreeLib
Imports IconLib
Imports TelvaLin.ColorPicker
Imports TelvaLin.Message
Imports TelvaLin.Toolbox
Imports Svg
Imports System.Web.Services
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.Media
Imports DevExpress.XtraEditors.Controls
Imports System.Web

Namespace TelmeTo
''' <summary>
''' Installs a project pack from a chosen .fip_project SQLite file into the local pack store.
''' txtPath_ButtonClick loads tblProject into the form-level table dt and shows the serial field
''' only when the first row has a password. btnOK_Click reads that row: an unprotected pack is saved
''' straight away as a new SingleItem_Project, while a protected one first goes through _Submit.
''' _Submit posts form data to the licence server through PHP and turns the reply into a short
''' status string. A file must be picked before OK, because OK does nothing while dt is empty.
''' </summary>
Public Class frmAddProject

    ''' <summary>
    ''' Holds the tblProject rows of the last file picked. Only row 0 is used, read by column
    ''' position: 1 title, 2 preview bytes, 3 background bytes, 4 template, 5 colour, 6 back colour,
    ''' 7 password.
    ''' </summary>
    Dim dt As New DataTable
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Nothing to install until a project file with a project row is chosen.
        If dt.Rows.Count = 0 Then Exit Sub
        ' A non-empty clmPassword marks a protected pack, which needs a serial before anything is
        ' sent or saved.
        If dt.Rows(0).Item("clmPassword").ToString <> "" Then
            If txtSerial.Text.Trim = "" Then
                msgPassword.Show()
                Exit Sub
            End If
        End If
        Dim pack As New SingleItem_Project
        If dt.Rows(0).Item("clmPassword").ToString <> "" Then

            Dim n = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(3))
            Dim v = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(1))
            Dim r = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(2))
            Dim cMail = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(7))
            Dim cCountry = CStr(Registration.GetInstance().GetRegistrationInfo().GetByIndex(6))
            ' The result is one of _Submit's status strings. "Submitted" starts tmrCounter and
            ' keeps the form open, "OK" saves the pack, and any other text is shown to the user as
            ' it is.
            Dim result = _Submit(CStr(dt.Rows(0).Item(1)), txtSerial.Text, n, v, r, "1.0", hardwareId, "", "", cCountry, cMail)
            If result = "Submitted" Then
                tmrCounter.Start()
                Exit Sub
            ElseIf result = "OK" Then
                pack.ID = -1
                pack.clmTitle = CStr(dt.Rows(0).Item(1))
                pack.clmPreview = CType(dt.Rows(0).Item(2), Byte())
                pack.clmBack = CType(dt.Rows(0).Item(3), Byte())
                pack.clmTemplate = CStr(dt.Rows(0).Item(4))
                pack.clmColor = CStr(dt.Rows(0).Item(5))
                pack.clmBackColor = CStr(dt.Rows(0).Item(6))
                ' CStr is fine in this branch because the password is known to be non-empty here.
                pack.clmPassword = CStr(dt.Rows(0).Item(7))
                pack.Save()
                msgInstall.Show()
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(result)
                Exit Sub
            End If
        Else
            pack.ID = -1
            pack.clmTitle = CStr(dt.Rows(0).Item(1))
            pack.clmPreview = CType(dt.Rows(0).Item(2), Byte())
            pack.clmBack = CType(dt.Rows(0).Item(3), Byte())
            pack.clmTemplate = CStr(dt.Rows(0).Item(4))
            pack.clmColor = CStr(dt.Rows(0).Item(5))
            pack.clmBackColor = CStr(dt.Rows(0).Item(6))
            ' ToString is used rather than CStr because an unprotected pack's password may be
            ' DBNull, and CStr throws on DBNull.
            pack.clmPassword = dt.Rows(0).Item(7).ToString
            pack.Save()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub txtPath_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPath.ButtonClick
        Dim fd As New OpenFileDialog
        With fd
            .Filter = "Folder Icon Pro Project (*.fip_project)|*.fip_project"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtPath.Text = .FileName
                Dim con = New SQLite.SQLiteConnection("Data Source=" & .FileName & ";Version=3")
                Dim SqliteDA1 = New SQLite.SQLiteDataAdapter("Select * from tblProject", con)
                ' Clearing first keeps row 0 from being a leftover row of a previously chosen
                ' file.
                dt.Clear()
                SqliteDA1.Fill(dt)
                ' The row count is checked first, so a file with an empty tblProject hides the
                ' serial field instead of throwing.
                If dt.Rows.Count > 0 AndAlso dt.Rows(0).Item("clmPassword").ToString <> "" Then
                    LayoutControlItem2.ContentVisible = True
                Else
                    LayoutControlItem2.ContentVisible = False
                End If
            End If
        End With
    End Sub
    Dim count As Integer = 0
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Computed once per form instance. It is sent as both hdid and P, and it is matched again in
    ''' the server's reply.
    ''' </summary>
    Dim hardwareId As String = AppSettings.SystemID(True, False, False, True, False, False)
    Public Function _Submit(ByVal PackName As String, ByVal PackSerialNumber As String, ByVal Title As String, _
                           ByVal FirstName As String, ByVal LastName As String, _
                           ByVal SoftwareSerialNumber As String, ByVal HardwareID As String, _
                           ByVal Company As String, ByVal Country As String, _
                           ByVal Mobile As String, ByVal Email As String) As String

        ' Each call resets count and stops the timer. The OK handler restarts the timer only after
        ' a "Submitted" result.
        count = 0
        tmrCounter.Stop()

        ' Each field is a key='value'& pair with the value inserted as given, so plain
        ' concatenation builds the request body.
        Dim sSoftware As String = String.Format("software='{0}'&", PackName)
        Dim sVersion As String = String.Format("version='{0}'&", SoftwareSerialNumber)
        Dim sTitle As String = String.Format("title='{0}'&", Title)
        Dim sFName As String = String.Format("fname='{0}'&", FirstName)
        Dim sLName As String = String.Format("lname='{0}'&", LastName)
        Dim sSerialNo As String = String.Format("serialno='{0}'&", PackSerialNumber)
        Dim sCompany As String = String.Format("company='{0}'&", Company)
        Dim sCountry As String = String.Format("country='{0}'&", Country)
        Dim sHDID As String = String.Format("hdid='{0}'&", HardwareID)
        Dim sMobile As String = String.Format("mobile='{0}'&", Mobile)
        Dim sEmail As String = String.Format("email='{0}'&", Email)
        Dim sType As String = String.Format("rdate='{0}'&", "Request")
        Dim sDate As String = String.Format("reqdate='{0}'&", Now.ToString)

        ' The check request carries three fields: P (hardware id), S (pack name) and O (serial). O
        ' has no trailing & because it ends the body.
        Dim sPHD As String = String.Format("P='{0}'&", HardwareID)
        Dim sPSW As String = String.Format("S='{0}'&", PackName)
        Dim sPOF As String = String.Format("O='{0}'", PackSerialNumber)

        Dim url As String = My.Settings.ProjectLicenseServerUrl

        ' checksh.php is asked first. Only the exact reply tested on the next line leads to a new
        ' request to submit.php.
        Dim res As String = PHP(url & "/lic/checksh.php", "POST", sPHD & sPSW & sPOF)
        If res = "بدون نتیجه" Then
            res = PHP(url & "/lic/submit.php", "POST", sSoftware & sVersion & sTitle & sFName & sLName & sSerialNo & sCompany & sCountry & sHDID & sMobile & sEmail & sType)
            ' The reply is trimmed before the comparison, so "Request Submitted" followed by a
            ' newline still gives "Submitted".
            If res.Trim = "Request Submitted" Then
                Return "Submitted"
            Else
                Return "Error Submitting Your Request"
            End If
        Else
            ' "Request" is tested before "Invalid", so a reply that contains both counts as
            ' already submitted.
            If res.Contains("Request") Then
                Return "Already Submitted"
            ElseIf res.Contains("Invalid") Then
                Return "Invalid Serial Numeber"
            Else
                ' A granted reply carries the suffix "|hardwareId|packName". With hardwareId "H1"
                ' and pack "Blue", the reply "OK|H1|Blue<br>" loses the suffix and the <br> and
                ' leaves exactly "OK".
                If res.Contains("|" & HardwareID & "|" & PackName) Then
                    Dim str = My.Computer.FileSystem.SpecialDirectories.Temp
                    Dim r As String = res.Replace("|" & HardwareID & "|" & PackName, "").Replace("<br>", "")
                    If r = "OK" Then
                        Return "OK"
                    Else
                        Return "Invalid"
                    End If
                Else
                    ' Whatever its length or content, a reply without the suffix ends in a
                    ' could-not-download message.
                    If res.Length > 1000 Then
                        Dim sTmp As String = res.Replace("|" & HardwareID & "|" & PackName, "")
                        Dim stXor As String = sTmp.ToString
                        stXor = stXor.Replace("|", "+")
                        stXor = stXor.Replace("@", "=").Replace("<br>", "")
                        If stXor.Trim <> "" Then
                            Return "Unable to download the file"
                        ElseIf stXor.Trim = "" Then
                            Return "Unableto download the file"
                        Else
                            Return "Unableto download the file"
                        End If
                    Else
                        Dim sTmp As String = res.Replace("|" & HardwareID & "|" & PackName, "")
                        Dim stXor As String = sTmp.ToString
                        stXor = stXor.Replace("|", "+")
                        stXor = stXor.Replace("@", "=").Replace("<br>", "")
                        If stXor.Trim <> "" Then
                            Return "Unableto download the file"
                        ElseIf stXor.Trim = "" Then
                            Return "Unableto download the file"
                        Else
                            Return "Unableto download the file"
                        End If
                    End If
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Sends data as a form-urlencoded body and returns the whole response text. Exceptions become
    ''' message strings, so callers always receive text. For example, "Check The Internet
    ''' Connection" matches no test in _Submit and ends as "Unableto download the file".
    ''' </summary>
    Function PHP(ByVal url As String, ByVal method As String, ByVal data As String) As String
        Try

            Dim request As System.Net.HttpWebRequest

            request = System.Net.WebRequest.Create(url)
            request.Method = method

            Dim postData As String = data
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(postData)
            request.ContentType = "application/x-www-form-urlencoded"
            request.UseDefaultCredentials = False
            request.Proxy.Credentials = System.Net.CredentialCache.DefaultCredentials
            ' ContentLength has to be set before GetRequestStream and is the UTF-8 byte count, not
            ' the character count.
            request.ContentLength = byteArray.Length

            Dim dataStream As System.IO.Stream = request.GetRequestStream()
            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()

            request.Proxy.Credentials = System.Net.CredentialCache.DefaultCredentials
            request.UserAgent = "Mozilla/5.0 (Windows NT 6.1; Trident/7.0; rv:11.0) like Gecko"

            Dim response As System.Net.WebResponse = request.GetResponse()
            dataStream = response.GetResponseStream()
            Dim reader As New IO.StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd

            reader.Close()
            dataStream.Close()
            response.Close()

            Return responseFromServer
        Catch ex As Exception
            ' ErrorToString() gives the caught error's message. Only the invalid-URI message gets
            ' its own text; every other failure is reported as a connection problem.
            Select Case ErrorToString()
                Case "Invalid URI: The format of the URI could not be determined."
                    Return "ERROR! Must have HTTP:// before the URL."
            End Select
            Return "Check The Internet Connection"
        End Try

    End Function

    Private Sub frmAddProject_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
    End Sub
End Class
End Namespace
