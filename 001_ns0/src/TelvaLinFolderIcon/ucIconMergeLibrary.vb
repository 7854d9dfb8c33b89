' A user control that lists the icon merge packs stored in the application's database and shows
' the icons of the selected pack in a grid. On load, the list is filled with the distinct pack
' names. Selecting a name queries that pack's rows, and deleting or creating a pack reloads the
' list. Importing reads a pack file's tblIconMerge table through SQLite. It then either hands the
' pack to an installer dialog or copies each row into the database inside a transaction while a
' progress bar advances.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.WinExplorer

Namespace TelvaLinFolderIcon
Public Class ucIconMergeLibrary

    ''' <summary>
    ''' Rebuilds the list from scratch, one entry per distinct clmPack among rows with a positive
    ''' ID. Every handler that changes packs calls it afterwards so the list matches the database.
    ''' </summary>
    Public Sub LoadPacks()
        Dim Packs As DataTable
        Packs = DataAccess.GetData(DataAccess.dtIconMerge, "ID>0", "Distinct(clmPack)")
        lstPacks.Items.Clear()
        For i As Integer = 0 To Packs.Rows.Count - 1
            lstPacks.Items.Add(Packs.Rows(i)("clmPack"))
        Next
    End Sub

    Sub lstPacks_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPacks.SelectedIndexChanged
        Try
            ' Single quotes in the pack name are doubled so the name stays one string literal in
            ' the filter. On any failure the grid is emptied rather than left showing the previous
            ' pack.
            dgv00.DataSource = DataAccess.GetData(DataAccess.dtIconMerge, "clmPack Like '" & Replace(CStr(lstPacks.SelectedItem), "'", "''") & "'")
        Catch ex As Exception
            dgv00.DataSource = Nothing
        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' With no pack selected there is nothing to delete, so the click does nothing.
        If lstPacks.SelectedIndex < 0 Then Exit Sub
        If msgDelete.Show = Windows.Forms.DialogResult.Yes Then
            Transactions.tblIconMerge_BatchDelete(lstPacks.SelectedItem)
            LoadPacks()
        End If
    End Sub

    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        Dim newPack As New frmNewIconMergePack
        If newPack.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadPacks()
            ' Selecting the last entry relies on the new pack appearing at the end of the reloaded
            ' list.
            lstPacks.SelectedIndex = lstPacks.ItemCount - 1
        End If
    End Sub

    Private Sub ucIconMergeLibrary_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadPacks()
    End Sub

    Private Sub lblLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked
        Try
            ' Any failure to open the page is ignored.
            System.Diagnostics.Process.Start("https://iconpacks.example/free-icon-merge/")
        Catch
        End Try
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim openFile As New OpenFileDialog
        With openFile
            .Filter = "Folder Icon Merge Pack (*.fim_pack)|*.fim_pack"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Try
                    Dim Icons As New DataTable
                    ' The chosen file is opened as a SQLite version 3 database, and its whole
                    ' tblIconMerge table is read into memory. The Using block closes the file
                    ' before any row is processed.
                    Using conn As New SQLite.SQLiteConnection("Data Source=" & .FileName & ";Version=3"), adp As New SQLite.SQLiteDataAdapter("Select * From tblIconMerge", conn)
                        adp.Fill(Icons)
                    End Using

                    ' The first row's clmSvg decides whether the whole pack goes to the installer
                    ' dialog; a pack file with no rows throws here, and the Catch reports that the
                    ' pack was not added.
                    If Transactions.GetIconMergeOutsideDbPass(Icons.Rows(0)("clmSvg")) Then
                        'SECURED
                        Dim installer As New frmIconMergeInstaller
                        installer.Icons = Icons
                        installer.PackName = Icons.Rows(0)("clmPack")
                        ' Set because GetIconMergeOutsideDbPass returned True for this pack's
                        ' first row.
                        installer.HasPass = True
                        If installer.ShowDialog = Windows.Forms.DialogResult.OK Then
                            LoadPacks()
                            ' The installed pack is selected by its name, wherever it sorts.
                            lstPacks.SelectedIndex = lstPacks.Items.IndexOf(installer.PackName)
                        End If
                    Else
                        'UNSECURED
                        ' Disposed uncommitted when a row fails, which rolls the import back.
                        Using tr As SQLite.SQLiteTransaction = DataAccess.Connection.BeginTransaction()

                        For i As Integer = 0 To Icons.Rows.Count - 1

                            Dim objIconMerge As New SingleItem_IconMerge
                            With objIconMerge

                                ' Get Image to Bytes
                                .clmImage = Icons.Rows(i)("clmImage")

                                ' Values from DB
                                .clmPack = Icons.Rows(i)("clmPack")
                                ' ToString turns a null serial, svg or title into an empty string,
                                ' while clmPack and clmAllowMerge are assigned as stored.
                                .clmSerial = Icons.Rows(i)("clmSerial").ToString
                                .clmSvg = Icons.Rows(i)("clmSvg").ToString
                                .clmTitle = Icons.Rows(i)("clmTitle").ToString
                                .clmAllowMerge = Icons.Rows(i)("clmAllowMerge")
                                ' The file's own ID is not carried over; each imported row gets -1
                                ' before saving.
                                .ID = -1
                                .Save()
                            End With
                            ' Shows the percentage of rows saved so far. For example, with 4 rows,
                            ' after i = 1 the value is 2 / 4 * 100 = 50. With 3 rows it gives 1 /
                            ' 3 * 100 = 33.33, which CInt rounds to 33.
                            ProgressBarControl1.Position = CInt((i + 1) / Icons.Rows.Count * 100)
                            ' Lets the progress bar repaint during the loop, but also lets other
                            ' UI events run mid-import.
                            Application.DoEvents()

                        Next
                        ' Reached only after every row has saved, so a partly imported pack is
                        ' never committed.
                        tr.Commit()
                        End Using

                        msgInstalled.Show()

                        LoadPacks()
                        ' Selects the pack by its first row's name, wherever it sorts in the list.
                        lstPacks.SelectedIndex = lstPacks.Items.IndexOf(Icons.Rows(0)("clmPack"))
                    End If
                Catch
                    ' Any failure while reading, installing or saving ends here with a message
                    ' naming the file.
                    DevExpress.XtraEditors.XtraMessageBox.Show("The pack could not be added from " & .FileName)
                End Try
            End If
        End With
    End Sub
End Class
End Namespace
