' Lets the user pick an SVG icon pack and gives each chosen folder an icon from that pack, painted
' in its own random colour. On load, the grid lists packs flagged as SVG that have exactly one
' icon-detail row. OK copies Paths into AppSettings.SelectedFolders and paints and applies an icon
' for each existing folder while the progress bar advances. It then records the last icon and
' colour against the settings path. Cancel closes with a Cancel result, and the switch button
' hands Paths to frmSwitchTo.
Imports System.Drawing.IconLib
Imports DevExpress.XtraEditors
Namespace FolderIconMaker
Public Class frmRandomChange
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Property Paths As List(Of String) = New List(Of String)
    Private Sub frmRandomChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        Dim dt = GetData(dtPacks, "clmIsSvg=1")
        Dim allowPacks As New List(Of String)
        ' Seeding -1 means the IN list is never empty, so the filter never becomes "ID IN ()" when
        ' no pack qualifies.
        allowPacks.Add("-1")
        For i = 0 To dt.Rows.Count - 1
            If GetData(dtIconDetails, "clmPackID=" & dt.Rows(i)("ID")).Rows.Count = 1 Then
                allowPacks.Add(dt.Rows(i)("ID"))
            End If
        Next
        gc00.DataSource = GetData(dtPacks, "ID IN (" & Join(allowPacks.ToArray, ",") & ")")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        AppSettings.SelectedFolders = Me.Paths
        Dim newCol As Color
        Dim outImg As MultiIcon = Nothing
        If dgv00.FocusedRowHandle >= 0 Then
            Randomize()
            For j = 0 To AppSettings.SelectedFolders.Count - 1
                If FileIO.FileSystem.DirectoryExists(AppSettings.SelectedFolders(j)) = True Then
                    ' Rnd is below 1, so after CInt rounds, each channel falls between 0 and 255.
                    Dim R As Integer = CInt(Rnd() * 255)
                    Dim G As Integer = CInt(Rnd() * 255)
                    Dim B As Integer = CInt(Rnd() * 255)

                    newCol = Color.FromArgb(R, G, B)
                    Dim template As GetSvgDetails = New GetSvgDetails(CInt(dgv00.GetFocusedDataRow()("ID")), -1)
                    outImg = Conversions.ConvertImgIcon(template.Paint_AutomaticThumbnail(AppSettings.SelectedFolders(j), newCol))
                    Conversions.ChangeFolderIcon(AppSettings.SelectedFolders(j), outImg, False, dgv00.GetFocusedDataRow()("clmPackName"), Conversions.ConvertColorToHex(newCol), "")
                End If
                ' With 4 folders, the pass where j=1 sets 2/4*100 = 50.
                ProgressBarControl1.Position = ((j + 1) / (AppSettings.SelectedFolders.Count) * 100)
                ' DoEvents lets the bar repaint while the loop runs.
                Application.DoEvents()
            Next
            Conversions.ChangeFolderIcon(AppSettings.SettingsPath, outImg, True, dgv00.GetFocusedDataRow()("clmPackName"), Conversions.ConvertColorToHex(newCol), "")

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            XtraMessageBox.Show("To continue, please select the icon pack and then try again.")
        End If


    End Sub

    Private Sub btnSwitchTo_Click(sender As Object, e As EventArgs) Handles btnSwitchTo.Click
        Dim f As New frmSwitchTo
        f.Paths = Me.Paths
        f.Show()
        Me.Close()

    End Sub
End Class
End Namespace
