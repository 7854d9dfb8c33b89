Namespace TelmeTo
''' <summary>
''' The tool chooser: offers the icon tools for the same folders and opens the chosen tool's window
''' with them, then closes.
''' </summary>
Public Class frmSwitchTo
    ''' <summary>
    ''' The folders the chosen tool applies to; the tool's window gets this same list.
    ''' </summary>
    Public Property Paths As List(Of String) = New List(Of String)

    Private Sub frmSwitchTo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        ' Folder backgrounds are offered only on Windows 7, as in the main window.
        If Not My.Computer.Info.OSFullName.ToLower.Contains("windows 7") Then
            LayoutControlItem10.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        End If
    End Sub

    ''' <summary>
    ''' The tool windows apply to AppSettings.SelectedFolders, so it is set to Paths first.
    ''' </summary>
    Private Sub OpenTool(ByVal toolForm As Form)
        AppSettings.SelectedFolders = Paths
        toolForm.Show()
        Me.Close()
    End Sub

    Private Sub btnIconLibrary_Click(sender As Object, e As EventArgs) Handles btnIconLibrary.Click
        Dim f As New frmIconLibrary
        f.UcLibrary1.Paths = Paths
        OpenTool(f)
    End Sub

    Private Sub btnAnyColor_Click(sender As Object, e As EventArgs) Handles btnAnyColor.Click
        Dim f As New frmAnyColor
        f.UcAnyColor1.Paths = Paths
        OpenTool(f)
    End Sub

    Private Sub btnTexture_Click(sender As Object, e As EventArgs) Handles btnTexture.Click
        Dim f As New frmTexture
        f.UcTexture1.Paths = Paths
        OpenTool(f)
    End Sub

    Private Sub btnIconFactory_Click(sender As Object, e As EventArgs) Handles btnIconFactory.Click
        Dim f As New frmIconFactory
        f.UcIconFactory1.Paths = Paths
        OpenTool(f)
    End Sub

    Private Sub btnIconMerge_Click(sender As Object, e As EventArgs) Handles btnIconMerge.Click
        Dim f As New frmIconMerege
        f.UcIconMerge1.Paths = Paths
        OpenTool(f)
    End Sub

    Private Sub btnCustomSource_Click(sender As Object, e As EventArgs) Handles btnCustomSource.Click
        Dim f As New frmCustomSource
        f.UcFrom1.Paths = Paths
        OpenTool(f)
    End Sub

    Private Sub btnWindowsIcons_Click(sender As Object, e As EventArgs) Handles btnWindowsIcons.Click
        Dim f As New frmChangeWindows
        f.UcWindowsIcons1.Paths = Paths
        OpenTool(f)
    End Sub

    Private Sub btnRandomColor_Click(sender As Object, e As EventArgs) Handles btnRandomColor.Click
        Dim f As New frmRandomChange
        f.Paths = Paths
        OpenTool(f)
    End Sub

    ''' <summary>
    ''' The background window reads AppSettings.SelectedFolders only.
    ''' </summary>
    Private Sub btnBackground_Click(sender As Object, e As EventArgs) Handles btnBackground.Click
        OpenTool(New frmChangeBackground)
    End Sub

    ''' <summary>
    ''' The chooser is shown modeless, where a DialogResult button does not close the form.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
