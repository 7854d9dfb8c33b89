' Collects PNG or SVG file paths into a list and, on confirmation, stores each file as an icon row
' under one pack name. Holding Alt, Ctrl and Shift while adding switches the file picker from PNG
' to SVG. Confirming rejects a blank name and asks before reusing an existing pack name. It then
' inserts one row per file inside a transaction opened on the shared DataAccess connection,
' advancing a progress bar. A file that fails shows a message and the loop moves on to the next.
Imports DevExpress.XtraEditors
Imports System.Data.SQLite
Imports System.Drawing.Imaging

Namespace TelmeTo
Public Class frmNewIconMergePack


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' All three modifier keys must be held at click time; otherwise only PNG files are
        ' offered.
        If (My.Computer.Keyboard.AltKeyDown And My.Computer.Keyboard.CtrlKeyDown And My.Computer.Keyboard.ShiftKeyDown) Then
            ofdImage.Filter = "SVG Files (*.svg)|*.svg"
        Else
            ofdImage.Filter = "PNG Files (*.png)|*.png"
        End If
        If ofdImage.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' AddRange appends, so picking the same file twice lists it twice and inserts it
            ' twice.
            lstFiles.Items.AddRange(ofdImage.FileNames)
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If (txtPackName.Text.Trim() = "") Then
            msgPackName.Show()
        Else
            ' Single quotes are doubled so the name can sit inside the quoted filter literal.
            Dim Tbl As DataTable = DataAccess.GetData(DataAccess.dtIconMerge, "clmPack Like '" & txtPackName.Text.Trim.Replace("'", "''") & "'")
            If (Tbl.Rows.Count > 0) Then
                ' Answering No leaves the dialog open with its list intact; any other answer adds
                ' the files to the existing pack.
                If (msgDuplicate.Show() = Windows.Forms.DialogResult.No) Then
                    Exit Sub
                End If
            End If

            Dim trans As SQLiteTransaction = DataAccess.Connection.BeginTransaction()
            For i As Integer = 0 To lstFiles.Items.Count - 1
                ' A ".svg" ending in any case takes this branch; every other path is read as
                ' image bytes.
                If (lstFiles.Items(i).ToString().ToLower.EndsWith(".svg")) Then
                    Try
                        ' The SVG text itself is stored, while the image comes from a 48x48 render.
                        Using rendered As Image = Conversions.ConvertSvgPng(FileIO.FileSystem.ReadAllText(lstFiles.Items(i)), New Size(48, 48)), Small As Image = Utilities.ResizeImage(rendered, New Size(48, 48), True)
                            Transactions.tblIconMerge_Insert(-1, txtPackName.Text.Trim, Utilities.ToByte(Small), GetName(lstFiles.Items(i)), FileIO.FileSystem.ReadAllText(lstFiles.Items(i)), "", "", True)
                        End Using
                        ' The position is the percentage of files done: the 2nd of 4 files gives
                        ' (2 / 4) * 100 = 50.
                        prgProgess.Position = (((i + 1) / lstFiles.ItemCount) * 100)
                        ' Lets the progress bar repaint while the loop still holds the UI thread.
                        Application.DoEvents()
                    Catch
                        XtraMessageBox.Show("Could not add " & lstFiles.Items(i).ToString)
                    End Try
                Else
                    Try
                        Using picture As Image = Utilities.ByteToImage(FileIO.FileSystem.ReadAllBytes(lstFiles.Items(i))), Small As Image = Utilities.ResizeImage(picture, New Size(48, 48), True)
                            ' For raster files, the full-size image is re-encoded and stored as
                            ' Base64 alongside the 48x48 thumbnail.
                            Transactions.tblIconMerge_Insert(-1, txtPackName.Text.Trim, Utilities.ToByte(Small), GetName(lstFiles.Items(i)), Convert.ToBase64String(Utilities.ToByte(picture)), "", "", True)
                        End Using
                        prgProgess.Position = (((i + 1) / lstFiles.ItemCount) * 100)
                        Application.DoEvents()
                    Catch
                        XtraMessageBox.Show("Could not add " & lstFiles.Items(i).ToString)
                    End Try
                End If
            Next
            ' Runs even when some files failed, because each failure is caught inside the loop.
            trans.Commit()
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        End If
    End Sub
    Public Function GetName(ByVal _Path As String) As String
        Dim fileName As String = FileIO.FileSystem.GetName(_Path)
        Dim Ext As String = FileIO.FileSystem.GetFileInfo(_Path).Extension
        ' Replace removes every occurrence of the extension text, not only the ending, so
        ' "a.png.png" becomes "a".
        Return fileName.Replace(Ext, "").Trim()
    End Function

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If msgRemove.Show() = Windows.Forms.DialogResult.Yes Then
            ' Walking backward keeps the remaining indexes valid while SelectedItems shrinks with
            ' each removal.
            For i As Integer = lstFiles.SelectedItems.Count - 1 To 0 Step -1
                lstFiles.Items.Remove(lstFiles.SelectedItems(i))
            Next
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmNewIconMergePack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = My.Resources.Resources.Icon
    End Sub
End Class
End Namespace
