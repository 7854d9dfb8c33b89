Namespace TelvaLin
Public Class frmAddShape


    Private Sub frmAddShape_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Me.Icon = My.Resources.Icon
            Call chkGroup_CheckedChanged(Nothing, Nothing)

            Dim dt As DataTable = DataAccess.GetData(DataAccess.dtIconMerge, "ID>0", "Distinct(clmPack)")
            lstGroups.Items.Clear()
            For i As Integer = 0 To dt.Rows.Count - 1
                lstGroups.Items.Add(dt.Rows(i)("clmPack"))
            Next

            lstGroups.SelectedIndex = 0

            Call lstGroups_SelectedIndexChanged(Nothing, Nothing)
        Catch : End Try
    End Sub

    Public Property ImagePath As String = ""

    Private _svgContent As String = ""

    Public Property SvgContent As String
        Get
            Return _svgContent
        End Get
        Set(value As String)
            _svgContent = value

        End Set
    End Property
    Private _canvas1 As TelvaLin.Paint.Paint
    Public Property Canvas1 As TelvaLin.Paint.Paint
        Get
            Return _canvas1
        End Get
        Set(value As TelvaLin.Paint.Paint)
            _canvas1 = value

        End Set
    End Property

    Private Sub lstGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGroups.SelectedIndexChanged
        Try
            ' The whole pack name is compared, its apostrophes doubled; any error leaves the grid
            ' empty.
            gc01.DataSource = DataAccess.GetData(DataAccess.dtIconMerge, "clmPack = '" & Replace(CStr(lstGroups.SelectedItem), "'", "''") & "'")
        Catch : gc01.DataSource = Nothing : End Try
    End Sub

    Private Sub chkGroup_CheckedChanged(sender As Object, e As EventArgs) Handles chkGroup.CheckedChanged, chkTotal.CheckedChanged
        Me.lstGroups.Enabled = chkGroup.Checked : Me.SearchControl1.Enabled = chkGroup.Checked : Me.SearchControl1.Text = "" : Me.txtSearch.Enabled = chkTotal.Checked : Me.btnSearch.Enabled = chkTotal.Checked
        If chkGroup.Checked Then
            Call lstGroups_SelectedIndexChanged(Nothing, Nothing)
        ElseIf chkTotal.Checked Then
            gc01.DataSource = DataAccess.GetData(DataAccess.dtIconMerge, "ID=-1")
        End If
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Try
            If dgv02.FocusedRowHandle >= 0 Then
                ' Names start with the time, e.g. 14:05:09 and title Star give
                ' Temp\140509Star.png; picking the same title twice within one second overwrites
                ' the file.
                Dim pngPath As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\" & Now.ToString("HHmmss") & dgv02.GetFocusedDataRow()("clmTitle") & ".png"

                Transactions.IsMergeSvg = False
                Dim img As Image = Transactions.GetIconMerge(dgv02.GetFocusedDataRow()("ID"))
                ' No image is treated as an unregistered pack: nothing is written and the dialog
                ' stays open.
                If img Is Nothing Then
                    msgUnRegistered.Show()
                    Exit Sub
                End If

                Dim bytes = Utilities.ToByte(img)
                img.Dispose()

                FileIO.FileSystem.WriteAllBytes(pngPath, bytes, False)

                ' Both results are set before DialogResult so the caller can read them once
                ' ShowDialog returns OK.
                Me.ImagePath = pngPath

                Me.SvgContent = Transactions.GetSVG(dgv02.GetFocusedDataRow()("ID"))

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ' Quotes are doubled so the text stays one filter literal; no wildcards are added, so
            ' without * or % only exact titles match.
            gc01.DataSource = DataAccess.GetData(DataAccess.dtIconMerge, "clmTitle Like '" & Replace(Me.txtSearch.Text, "'", "''") & "'")
        Catch : gc01.DataSource = Nothing : End Try
    End Sub
End Class
End Namespace
