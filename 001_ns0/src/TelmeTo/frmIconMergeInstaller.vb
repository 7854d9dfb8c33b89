' Installs a pack of icon rows into the icon-merge store, after an optional check of the pack
' serial with a license server. The caller fills Icons, PackName and HasPass before showing the
' form, and Load shows the pack name from the first row. OK runs the install: it requires a serial
' and rejects a pack that is already present. When HasPass is set, it first asks the server
' through _Submit and PHP. A "Submitted" reply starts the timer, which clicks OK again after 60
' ticks. The counter i and the hardware id HWI are shared between the handlers, and
' InstallPackMerge reads HWI.
Imports System.Data.SQLite

Namespace TelmeTo
Public Class frmIconMergeInstaller
    Sub New()
        InitializeComponent()
    End Sub
    Dim _Icons As DataTable = Nothing

    ''' <summary>
    ''' Source rows to install. Each row must have the columns clmPack, clmImage, clmSvg, clmTitle
    ''' and clmAllowMerge.
    ''' </summary>
    Public Property Icons() As DataTable
        Get
            Return Me._Icons
        End Get
        Set(ByVal value As DataTable)
            Me._Icons = value
        End Set
    End Property


    Dim _PackName As String = ""

    ''' <summary>
    ''' Pack name used for the duplicate check and sent to the license server as the software field.
    ''' </summary>
    Public Property PackName() As String
        Get
            Return Me._PackName
        End Get
        Set(ByVal value As String)
            Me._PackName = value
        End Set
    End Property

    Dim _HasPass As Boolean = False

    ''' <summary>
    ''' When True, the install goes through the license-server check and each saved row gets
    ''' encrypted licence data. When False, rows are saved directly with empty clmData.
    ''' </summary>
    Public Property HasPass() As Boolean
        Get
            Return Me._HasPass
        End Get
        Set(ByVal value As Boolean)
            Me._HasPass = value
        End Set
    End Property

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtSerial_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtSerial.ButtonClick
        Me.txtSerial.Text = ""
        ' The text is cleared first, so the button replaces the serial with the clipboard contents
        ' instead of appending to it.
        Me.txtSerial.Paste()
    End Sub

    Private Sub frmIconMergeInstaller_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        ' Reads row 0, so Icons must be assigned and hold at least one row before the form loads.
        Me.txtPath.Text = Me._Icons.Rows(0).Item("clmPack")
    End Sub

    ''' <summary>
    ''' Tick counter shared with btnOK_Click and _Submit, which both reset it to 0.
    ''' </summary>
    Dim i As Integer = 0
    Private Sub tmrCounter_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrCounter.Tick
        i += 1
        ' Any exception from setting the position is swallowed, so the counter keeps running even
        ' when the bar rejects the value.
        Try
            Me.ProgressBarControl1.Position = i
        Catch ex As Exception

        End Try
        ' After 60 ticks, OK is clicked again to resend the request. _Submit then stops the timer
        ' and resets i to 0.
        If i = 60 Then
            btnOK_Click(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Filled in btnOK_Click before any install so that InstallPackMerge can build the licence
    ''' string from it.
    ''' </summary>
    Dim HWI As String = ""

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If Me.txtSerial.Text.Trim = "" Then
            Me.msgPassword.Show()
            Exit Sub
        End If
        HWI = AppSettings.MyHardWareID

        ' This checks the PackName property, not the clmPack value shown in txtPath, against the
        ' icon-merge packs the rows go into.
        If DataAccess.GetData(DataAccess.dtIconMerge, "clmPack Like '" & _PackName.Replace("'", "''") & "'").Rows.Count > 0 Then
            msgDuplicate.Show()
            Exit Sub
        End If

        If Me.HasPass = True Then
            i = 0
            ' Indexes 3, 1, 2, 7 and 6 of the registration info supply the title, names, company
            ' and country.
            Dim Title As String = Registration.GetInstance().GetRegistrationInfo().GetByIndex(3)
            Dim FirstName As String = Registration.GetInstance().GetRegistrationInfo().GetByIndex(1)
            Dim LastName As String = Registration.GetInstance().GetRegistrationInfo().GetByIndex(2)
            Dim Company As String = Registration.GetInstance().GetRegistrationInfo().GetByIndex(7)
            Dim Country As String = Registration.GetInstance().GetRegistrationInfo().GetByIndex(6)

            Dim Str As String = _Submit(_PackName, Me.txtSerial.Text, Title, FirstName, LastName, "1.0", HWI, "", "", Country, Company)

            ' Only an exact "OK" installs. Any other reply text from _Submit, including its error
            ' texts, is shown in a message box.
            If Str = "Submitted" Then
                tmrCounter.Start()
            ElseIf Str = "OK" Then
                ' All row saves run inside one transaction on DataAccess.Connection, which is
                ' committed after the loop.
                Dim myTransaction As System.Data.SQLite.SQLiteTransaction = DataAccess.Connection.BeginTransaction()
                InstallPackMerge()
                myTransaction.Commit()
                msgInstall.Show()

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show(Str)
            End If
        Else
            ' Unlike the licensed path, this branch leaves the form open and does not set
            ' DialogResult.
            Dim myTransaction As System.Data.SQLite.SQLiteTransaction = DataAccess.Connection.BeginTransaction()
            InstallPackMerge()
            myTransaction.Commit()
            msgInstall.Show()
        End If
    End Sub

    ''' <summary>
    ''' Copies each row of Icons into a new SingleItem_IconMerge and saves it, moving the progress
    ''' bar as it goes. The serial is stored trimmed.
    ''' </summary>
    Sub InstallPackMerge()
        Dim tblIcons As DataTable = Me._Icons
        Dim rowCount As Integer = tblIcons.Rows.Count - 1

        For r As Integer = 0 To rowCount
            Dim objIconPack As New SingleItem_IconMerge

            With objIconPack
                If Me.HasPass = True Then
                    .clmImage = tblIcons.Rows(r).Item("clmImage")
                    .clmPack = tblIcons.Rows(r).Item("clmPack")
                    .clmSerial = Me.txtSerial.Text.Trim
                    ' The licence string joins HWI and the serial as entered, without trimming. It
                    ' is encrypted into clmData.
                    Dim Str As String = HWI & "-" & Me.txtSerial.Text
                    .clmSvg = tblIcons.Rows(r).Item("clmSvg")
                    .clmTitle = tblIcons.Rows(r).Item("clmTitle")
                    .clmData = Security._O_Security.EncryptTextU("telvalin", Str)
                    .clmAllowMerge = tblIcons.Rows(r).Item("clmAllowMerge")
                Else
                    .clmImage = tblIcons.Rows(r).Item("clmImage")
                    .clmPack = tblIcons.Rows(r).Item("clmPack")
                    .clmSerial = Me.txtSerial.Text.Trim
                    .clmSvg = tblIcons.Rows(r).Item("clmSvg")
                    .clmTitle = tblIcons.Rows(r).Item("clmTitle")
                    .clmData = ""
                    .clmAllowMerge = tblIcons.Rows(r).Item("clmAllowMerge")
                End If

                .Save()
            End With
            ' With 3 rows, r=0 gives (1/3)*100 = 33.3 and r=2 gives 100, so the bar reaches 100 on
            ' the last row.
            Me.ProgressBarControl1.Position = ((r + 1) / tblIcons.Rows.Count) * 100
            ' Lets the form repaint the progress bar during the loop.
            Application.DoEvents()
        Next
    End Sub


    ''' <summary>
    ''' Queries the license server and maps its reply to a short status: "Submitted", "OK", "Already
    ''' Submitted", an invalid-serial text, or a download-failure text.
    ''' </summary>
    Public Function _Submit(ByVal PackName As String, ByVal PackSerialNumber As String, ByVal Title As String, ByVal FirstName As String, _
                          ByVal LastName As String, ByVal SoftwareSerialNumber As String, _
                          ByVal HardwareID As String, ByVal Company As String, ByVal Country As String, _
                          ByVal Mobile As String, ByVal Email As String) As String

        i = 0
        tmrCounter.Stop()

        ' Values are placed between single quotes exactly as given. The fields are joined with "&"
        ' into a form body.
        Dim tosend1 As String = String.Format("software='{0}'&", PackName)
        Dim tosend2 As String = String.Format("version='{0}'&", SoftwareSerialNumber)
        Dim tosend3 As String = String.Format("title='{0}'&", Title)
        Dim tosend4 As String = String.Format("fname='{0}'&", FirstName)
        Dim tosend5 As String = String.Format("lname='{0}'&", LastName)
        Dim tosend6 As String = String.Format("serialno='{0}'&", PackSerialNumber)
        Dim tosend7 As String = String.Format("company='{0}'&", Company)
        Dim tosend8 As String = String.Format("country='{0}'&", Country)
        Dim tosend9 As String = String.Format("hdid='{0}'&", HardwareID)
        Dim tosend11 As String = String.Format("mobile='{0}'&", Mobile)
        Dim tosend12 As String = String.Format("email='{0}'&", Email)
        Dim tosend13 As String = String.Format("rdate='{0}'&", "Request")
        Dim tosend14 As String = String.Format("reqdate='{0}'&", Now.ToString)
        Dim tosend10 As String = String.Format("P='{0}'&", HardwareID)
        Dim tosend61 As String = String.Format("S='{0}'&", PackName)
        Dim tosend7122 As String = String.Format("O='{0}'", PackSerialNumber)
        Dim A As String = My.Settings.LicenseServerUrl
        ' The first request sends only the hardware id, pack name and serial, as P, S and O.
        Dim res1 As String = PHP(A & "/lic/checksh.php", "POST", tosend10 & tosend61 & tosend7122)

        ' Only a reply equal to this fixed marker leads to the second request, which posts the
        ' full registration to submit.php.
        If res1 = "بدون نتیجه" Then
            Dim tosend As String = tosend1 & tosend2 & tosend3 & tosend4 & tosend5 & tosend6 & tosend7 & tosend8 & tosend9 & tosend11 & tosend12 & tosend13
            Dim res As String = PHP(A & "/lic/submit.php", "POST", tosend)

            If res.Trim = "Request Submitted" Then
                Return "Submitted"
            Else
                Return "Error Submitting Your Request"
            End If
        Else
            If res1.Contains("Request") Then
                Return "Already Submitted"
            ElseIf res1.Contains("Invalid") Then
                Return "Invalid Serial Numeber"
            ElseIf res1.Contains("|" & HardwareID & "|" & PackName) Then
                Dim CrPath As String = My.Computer.FileSystem.SpecialDirectories.Temp
                Dim res As String = res1.Replace("|" & HardwareID & "|" & PackName, "").Replace("<br>", "")


                If res = "OK" Then
                    Return "OK"
                Else
                    Return "Invalid"
                End If

            Else


                ' Every branch below returns a download-failure text whatever newStr holds. This
                ' includes the fixed error texts from PHP, which contain none of the words tested
                ' above.
                If res1.Length > 1000 Then
                    Dim res As String = res1.Replace("|" & HardwareID & "|" & PackName, "")
                    Dim Str As New Text.StringBuilder(res)
                    Str.Replace("|", "+")
                    Dim newStr As String = Str.ToString()
                    newStr = newStr.Replace("@", "=").Replace("<br>", "")

                    If newStr.Trim <> "" Then
                        Return "Unable to download the file"
                    ElseIf newStr.Trim = "" Then
                        Return "Unableto download the file"
                    Else
                        Return "Unableto download the file"
                    End If
                Else
                    Dim res As String = res1.Replace("|" & HardwareID & "|" & PackName, "")
                    Dim Str As New Text.StringBuilder(res)
                    Str.Replace("|", "+")
                    Dim newStr As String = Str.ToString()
                    newStr = newStr.Replace("@", "=").Replace("<br>", "")
                    If newStr.Trim <> "" Then
                        Return "Unableto download the file"
                    ElseIf newStr.Trim = "" Then
                        Return "Unableto download the file"
                    Else
                        Return "Unableto download the file"
                    End If

                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Sends data as a UTF-8 form-encoded body to url and returns the response text. Failures come
    ''' back as one of two fixed strings instead of an exception, so callers treat them like server
    ''' replies.
    ''' </summary>
    Public Function PHP(ByVal url As String, ByVal method As String, ByVal data As String) As String
        Try
            Dim HttpWReq As Net.HttpWebRequest = Net.HttpWebRequest.Create(url)
            HttpWReq.Method = method

            'Create POST data and convert it to a byte array.
            Dim postData As String = data

            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(postData)
            'Set the ContentType property of the WebRequest.
            HttpWReq.ContentType = "application/x-www-form-urlencoded"
            HttpWReq.UseDefaultCredentials = False
            ' The proxy uses the current user's default credentials, while the request itself
            ' sends none.
            HttpWReq.Proxy.Credentials = System.Net.CredentialCache.DefaultCredentials

            'Set the ContentLength property of the WebRequest.
            HttpWReq.ContentLength = byteArray.Length

            'Get the request stream.
            Dim dataStream As IO.Stream = HttpWReq.GetRequestStream()

            'Write the data to the request stream.
            dataStream.Write(byteArray, 0, byteArray.Length)

            'Close the Stream object.
            dataStream.Close()

            HttpWReq.Proxy.Credentials = System.Net.CredentialCache.DefaultCredentials


            HttpWReq.UserAgent = "Mozilla/5.0 (Windows NT 6.1; Trident/7.0; rv:11.0) like Gecko"


            Dim HttpWResp As Net.WebResponse = HttpWReq.GetResponse()

            dataStream = HttpWResp.GetResponseStream()


            Dim reader As New IO.StreamReader(dataStream)


            Dim responseFromServer As String = reader.ReadToEnd()

            reader.Close()
            dataStream.Close()
            HttpWResp.Close()

            Return responseFromServer

        Catch e As Exception
            ' ErrorToString returns the current error's message. This branch is chosen only when
            ' that message matches the URI-format message exactly.
            If ErrorToString() = "Invalid URI: The format of the URI could not be determined." Then
                Return "ERROR! Must have HTTP:// before the URL."
            Else
                Return "Check The Internet Connection"
            End If

        End Try
    End Function


End Class
End Namespace
