' Shows stored projects in a grid and lets the user add, export or delete them. The load handler
' prepares the project storage before binding the grid, and it is called again to refresh the grid
' after a project is added. Export copies the focused project row into a new SQLite file with a
' single tblProject table in the temp folder. It then zips that file with AES-256 encryption to
' the path the user picks and deletes the temp file.
Imports System.Data.SQLite
Imports Ionic.Zip

Namespace TelmeTo
Public Class ucProjectCenter

    Private Sub ucProjectCenter_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Storage is prepared before it is read. Any exception is swallowed, so a failure leaves
        ' the grid as it was.
        Try
            Transactions.CreateProjectRequirements()
            dgv00.DataSource = DataAccess.GetData(DataAccess.dtProject)
        Catch

        End Try
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim frm As New frmAddProject
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The grid is refreshed only when the add dialog returns OK.
            ucProjectCenter_Load(Me, New EventArgs())
        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        If dgv01.FocusedRowHandle >= 0 Then
            ' Only rows whose password column is empty are exported; for other rows the button
            ' does nothing.
            If dgv01.GetFocusedRow()("clmPassword").ToString = "" Then                      ''''''''''''''Export NORMAL Projects'''''''''''''''''''''''''''''''''''''''''''''
                Dim sfd As New SaveFileDialog
                With sfd
                    .Filter = "Folder Icon Pro Base Project (*.fipx_project)|*.fipx_project"
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' The name is stamped to the second, so two exports within the same second
                        ' get the same path.
                        Dim tempFile As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\_prg_" + Now.ToString("yy_MM_dd_HH_mm_ss") + ".fip_project"
                        SQLiteConnection.CreateFile(tempFile)
                        Dim cnn As New SQLiteConnection("Data Source=" + tempFile + ";Version=3")
                        cnn.Open()

                        ' The column order must match the eight values that are added by position
                        ' below.
                        Dim createTable As New SQLiteCommand("CREATE TABLE tblProject(ID integer NOT NULL PRIMARY KEY AUTOINCREMENT UNIQUE,clmTitle text,clmPreview blob,clmBack blob, 'clmTemplate' Text, 'clmColor' Text, 'clmBackColor' Text, 'clmPassword' Text)", cnn)
                        createTable.ExecuteNonQuery()
                        createTable.Dispose()

                        Dim adapter As New SQLiteDataAdapter("Select * From tblProject", cnn)
                        Dim table As New DataTable
                        ' Filling from the new, empty table gives the DataTable its schema.
                        adapter.Fill(table)

                        Dim row = dgv01.GetFocusedRow()
                        ' Copies the focused row's first eight columns by position, ID included,
                        ' so the exported row keeps its ID.
                        table.Rows.Add(row(0), row(1), row(2), row(3), row(4), row(5), row(6), row(7))

                        Dim builder As New SQLiteCommandBuilder(adapter)
                        adapter.InsertCommand = builder.GetInsertCommand()
                        adapter.DeleteCommand = builder.GetDeleteCommand()
                        adapter.UpdateCommand = builder.GetUpdateCommand()
                        ' The builder's insert command sends the one added row as an INSERT.
                        adapter.Update(table)
                        adapter.Dispose()

                        table.Dispose()
                        ' The connection is closed before zipping so the database file is
                        ' complete.
                        cnn.Close()
                        cnn.Dispose()

                        ' A new archive, which Save writes over any file of that name.
                        Dim zip As New ZipFile()
                        zip.Password = "YOUR_PROJECT_ARCHIVE_PASSWORD"
                        zip.Encryption = EncryptionAlgorithm.WinZipAes256
                        ' The empty directory path puts the database at the archive root.
                        zip.AddFile(tempFile, "")
                        zip.Save(.FileName)
                        zip.Dispose()

                        Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(tempFile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)

                        DevExpress.XtraEditors.XtraMessageBox.Show("Prpject exported successfully. Please send it to designers@iconstudio.example to release it on TelvaLin Website.")
                    End If
                End With
            End If
        End If


    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If dgv01.FocusedRowHandle >= 0 Then
            If msgDelete.Show() = Windows.Forms.DialogResult.Yes Then
                ' Deletes by the focused row's ID, then rebinds the grid from storage instead of
                ' removing the row locally.
                Dim project As New SingleItem_Project(CInt(dgv01.GetFocusedDataRow()("ID")))
                project.Delete()
                dgv00.DataSource = DataAccess.GetData(DataAccess.dtProject)
            End If
        Else
            msgSelectProject.Show()
        End If
    End Sub
End Class
End Namespace
