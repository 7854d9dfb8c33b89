Namespace TelmeTo
''' <summary>
''' The licence front the main window's licence buttons call (AppSettings.TrayForm.mstLicense):
''' activation, licence details, deactivation, about and check for update.
''' </summary>
Public Class LicenseFront

    ''' <summary>
    ''' Shows the activation dialog, which asks for a key and hands it to the licence library.
    ''' </summary>
    Public Sub ShowMessage()
        Using frm As New frmActivate
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Shows the product and the status of this machine's licence.
    ''' </summary>
    Public Sub ShowLicenseDetails()
        Say("License Details", "Product: " & My.Application.Info.Title & vbCrLf &
            "License status: " & StatusText())
    End Sub

    ''' <summary>
    ''' Gives this machine's licence back. The licence library holds none (it is never Licensed),
    ''' so there is nothing to deactivate: says so and returns Cancel, and the program goes on
    ''' (frmMain ends it only on Abort).
    ''' </summary>
    Public Function Deactivate() As DialogResult
        Say("Deactivate", "License status: " & StatusText() & vbCrLf &
            "There is no license on this computer, so there is nothing to deactivate.")
        Return DialogResult.Cancel
    End Function

    ''' <summary>
    ''' Shows the program's title, version and copyright.
    ''' </summary>
    Public Sub ShowAbout()
        Say("About " & My.Application.Info.Title, My.Application.Info.Title & vbCrLf &
            "Version " & My.Application.Info.Version.ToString & vbCrLf &
            My.Application.Info.Copyright)
    End Sub

    ''' <summary>
    ''' Reads the update list (an XML serialized List(Of TelvaLin.Update)) from My.Settings.UpdateUrl
    ''' and offers the entries newer than this version in frmUpdates, or says there is none.
    ''' </summary>
    Public Sub CheckForUpdate()
        Dim newer As List(Of TelvaLin.Update)
        Try
            Dim updates As List(Of TelvaLin.Update)
            Using client As New Net.WebClient, stream As IO.Stream = client.OpenRead(My.Settings.UpdateUrl)
                updates = CType(New Xml.Serialization.XmlSerializer(GetType(List(Of TelvaLin.Update))).Deserialize(stream), List(Of TelvaLin.Update))
            End Using
            newer = updates.Where(Function(u) New Version(u.Version) > My.Application.Info.Version).ToList
        Catch ex As Exception
            Say("Check for Update", "Can not read the update list from " & My.Settings.UpdateUrl & "." & vbCrLf & ex.Message)
            Exit Sub
        End Try
        If newer.Count = 0 Then
            Say("Check for Update", "You have the latest version (" & My.Application.Info.Version.ToString & ").")
            Exit Sub
        End If
        Using frm As New frmUpdates With {.UpdateList = newer}
            frm.ShowDialog()
        End Using
    End Sub

    Private Shared Function StatusText() As String
        If LicenseMonitor.GetCurrentLicense().GetLicenseStatus() = LicenseStatus.Licensed Then Return "Licensed"
        Return "Not licensed"
    End Function

    Private Shared Sub Say(_Title As String, _Message As String)
        Dim msg As New TelvaLin.Toolbox.MessageBox With {.Title = _Title, .Message = _Message}
        msg.Show(Nothing)
    End Sub
End Class
End Namespace
