Namespace TelmeTo
''' <summary>
''' Change Folder Icon From Any Source: the user opens an image, an .ico file or a program or
''' library (.exe, .dll); the icons found in it are listed, and the focused one is applied.
''' </summary>
Public Class ucFrom

    ''' <summary>
    ''' Show Close event
    ''' </summary>
    Public Event Close()
    ''' <summary>
    ''' Carries the icon's .ico bytes, the source file's name and the icon's name in the list.
    ''' </summary>
    Public Event ChangeIcon(_Icon As Byte(), _Pack As String, _Code_1 As String, _Code_2 As String)

    ''' <summary>
    ''' Get or Set the Paths of Folders
    ''' </summary>
    Public Property Paths As List(Of String) = New List(Of String)

    ''' <summary>
    ''' Get or Set visibility of Switch to....
    ''' </summary>
    Public Property ShowSwitch As DevExpress.XtraLayout.Utils.LayoutVisibility
        Get
            Return LayoutControlItem4.Visibility
        End Get
        Set(value As DevExpress.XtraLayout.Utils.LayoutVisibility)
            LayoutControlItem4.Visibility = value
        End Set
    End Property

    ''' <summary>
    ''' Held for the host's designer, which sets it False: the panel offers images, icons, programs
    ''' and libraries.
    ''' </summary>
    Public Property IsCustomThumbnail As Boolean

    Private Sub txtFile_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFile.ButtonClick
        ofdFile.Filter = "Supported Files (*.ico;*.exe;*.dll;*.png;*.jpg;*.jpeg;*.bmp;*.gif)|*.ico;*.exe;*.dll;*.png;*.jpg;*.jpeg;*.bmp;*.gif|Icon Files (*.ico)|*.ico|Programs and Libraries (*.exe;*.dll)|*.exe;*.dll|Images (*.png;*.jpg;*.jpeg;*.bmp;*.gif)|*.png;*.jpg;*.jpeg;*.bmp;*.gif"
        ' Choosing a file sets Text, which lists it.
        If ofdFile.ShowDialog() = Windows.Forms.DialogResult.OK Then txtFile.Text = ofdFile.FileName
    End Sub

    Private Sub txtFile_EditValueChanged(sender As Object, e As EventArgs) Handles txtFile.EditValueChanged
        GetList()
    End Sub

    ''' <summary>
    ''' Lists the icons of the source file: every icon of an .ico, .exe or .dll (through IconLib), or
    ''' the one icon an image makes. A missing or unreadable file leaves the list empty.
    ''' </summary>
    Public Sub GetList()
        tblIcons.Rows.Clear()
        Dim file As String = txtFile.Text.Trim
        If file = "" OrElse Not FileIO.FileSystem.FileExists(file) Then Return
        Dim extension As String = IO.Path.GetExtension(file).ToLower
        Try
            If extension = ".ico" OrElse extension = ".exe" OrElse extension = ".dll" Then
                Dim icons As New IconLib.MultiIcon
                icons.Load(file)
                For i As Integer = 0 To icons.Count - 1
                    ' The preview is the icon's largest image.
                    Dim largest As IconLib.IconImage = Nothing
                    For Each image As IconLib.IconImage In icons(i)
                        If largest Is Nothing OrElse image.Size.Width > largest.Size.Width Then largest = image
                    Next
                    If largest Is Nothing Then Continue For
                    tblIcons.Rows.Add(largest.Icon.ToBitmap,
                                      If(extension = ".ico", IO.Path.GetFileNameWithoutExtension(file), "Icon Code " & i),
                                      Conversions.ConvertIconByte(icons(i)))
                Next
            Else
                Dim picture As Image = Utilities.ByteToImage(FileIO.FileSystem.ReadAllBytes(file))
                If picture Is Nothing Then Return
                tblIcons.Rows.Add(picture, IO.Path.GetFileNameWithoutExtension(file), Conversions.ConvertIconByte(Conversions.ConvertImgIcon(picture)(0)))
            End If
        Catch
            tblIcons.Rows.Clear()
        End Try
        dgv00.FocusedRowHandle = 0
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If dgv00.GetFocusedDataRow() Is Nothing Then
            DevExpress.XtraEditors.XtraMessageBox.Show("To continue, please open an image, icon, program or library, select one of its icons and then try again.")
            Return
        End If
        ' The folder list is stored before the event is raised, so the handler sees the target
        ' folders.
        AppSettings.SelectedFolders = Paths
        RaiseEvent ChangeIcon(CType(dgv00.GetFocusedDataRow()("clmIcon"), Byte()), FileIO.FileSystem.GetName(txtFile.Text.Trim), dgv00.GetFocusedDataRow()("clmName").ToString, "")
    End Sub

    Private Sub btnSwitchTo_Click(sender As Object, e As EventArgs) Handles btnSwitchTo.Click
        Dim frmSwitch As New frmSwitchTo
        ' The paths are handed over before this panel asks to be closed.
        frmSwitch.Paths = Paths
        frmSwitch.Show()
        RaiseEvent Close()
    End Sub
End Class
End Namespace
