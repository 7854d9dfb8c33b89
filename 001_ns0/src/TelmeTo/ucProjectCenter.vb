Imports System.Data.SQLite
Imports Ionic.Zip

Namespace TelmeTo
''' <summary>
''' Lists the user's projects as thumbnails and imports, exports or deletes the focused one.
''' </summary>
Public Class ucProjectCenter

    ''' <summary>
    ''' Also called after an import to refresh the list; any failure leaves the grid as it was.
    ''' </summary>
    Private Sub ucProjectCenter_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Transactions.CreateProjectRequirements()
            dgv00.DataSource = DataAccess.GetData(DataAccess.dtProject)
        Catch

        End Try
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim _1 As New frmAddProject
        If _1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ucProjectCenter_Load(Me, New EventArgs())
        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If dgv01.FocusedRowHandle >= 0 Then
            ' Only rows with an empty password are exported; any other row ends here with no
            ' message.
            If dgv01.GetFocusedRow()("clmPassword").ToString = "" Then                      ''''''''''''''Export NORMAL Projects'''''''''''''''''''''''''''''''''''''''''''''
                Dim _12 As New SaveFileDialog
                With _12
                    .Filter = "Folder Icon Pro Base Project (*.fipx_project)|*.fipx_project"
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim _0 As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\_prg_" + Now.ToString("yy_MM_dd_HH_mm_ss") + ".fip_project"
                        SQLiteConnection.CreateFile(_0)
                        Dim _1 As New SQLiteConnection("Data Source=" + _0 + ";Version=3")
                        _1.Open()

                        Dim _3 As New SQLiteCommand("CREATE TABLE tblProject(ID integer NOT NULL PRIMARY KEY AUTOINCREMENT UNIQUE,clmTitle text,clmPreview blob,clmBack blob, 'clmTemplate' Text, 'clmColor' Text, 'clmBackColor' Text, 'clmPassword' Text)", _1)
                        _3.ExecuteNonQuery()
                        _3.Dispose()

                        ' Filling from the empty table gives the schema the command builder needs
                        ' to build the insert.
                        Dim _4 As New SQLiteDataAdapter("Select * From tblProject", _1)
                        Dim _5 As New DataTable
                        _4.Fill(_5)

                        Dim _11 = dgv01.GetFocusedRow()
                        ' Copies by position, ID included, so the first eight grid columns must
                        ' follow the table's column order.
                        _5.Rows.Add(_11(0), _11(1), _11(2), _11(3), _11(4), _11(5), _11(6), _11(7))

                        Dim _6 As New SQLiteCommandBuilder(_4)
                        _4.InsertCommand = _6.GetInsertCommand()
                        _4.DeleteCommand = _6.GetDeleteCommand()
                        _4.UpdateCommand = _6.GetUpdateCommand()
                        _4.Update(_5)
                        _4.Dispose()

                        _5.Dispose()
                        ' The connection is closed first so the file is no longer held open when
                        ' it is zipped and then deleted.
                        _1.Close()
                        _1.Dispose()

                        Dim _9 As String = _0

                        ' A new archive, which Save writes over any file of that name.
                        Dim _10 As New ZipFile()
                        _10.Password = "YOUR_PROJECT_ARCHIVE_PASSWORD"
                        _10.Encryption = EncryptionAlgorithm.WinZipAes256
                        ' An empty directory path puts the database at the archive root.
                        _10.AddFile(_9, "")
                        _10.Save(.FileName)
                        _10.Dispose()

                        ' Removed only after the archive is saved.
                        Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(_0, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)

                        DevExpress.XtraEditors.XtraMessageBox.Show("Prpject exported successfully. Please send it to designers@iconstudio.example to release it on TelvaLin Website.")
                    End If
                End With
            End If
        End If


    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If dgv01.FocusedRowHandle >= 0 Then
            If msgDelete.Show() = Windows.Forms.DialogResult.Yes Then
                Dim _0 As New SingleItem_Project(CInt(dgv01.GetFocusedDataRow()("ID")))
                _0.Delete()
                dgv00.DataSource = DataAccess.GetData(DataAccess.dtProject)
            End If
        Else
            msgSelectProject.Show()
        End If
    End Sub
End Class
End Namespace
