Imports System.IO

Namespace TelmeTo
''' <summary>
''' The path bar of the main window: the folder picked in the tree, the icon that folder has now,
''' and a button that removes that icon again.
''' </summary>
Public Class ucPath
    ''' <summary>
    ''' Raised whenever the path text changes (a folder picked in the tree, or cleared).
    ''' </summary>
    Public Event SelectedPathChanged()

    ''' <summary>
    ''' Get or Set the selected folder path (the text of txtSelectedPath)
    ''' </summary>
    ''' <returns></returns>
    Public Property Path As String
        Get
            Return txtSelectedPath.Text
        End Get
        Set(value As String)
            txtSelectedPath.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the folder's current icon: the .ico its desktop.ini names in IconResource (relative to
    ''' the folder, or a full path), else the plain folder image.
    ''' </summary>
    Public Sub RefreshIcon()
        Dim img As Image = My.Resources.folder_open
        Try
            Dim ini_file As String = Path & "\desktop.ini"
            If Path <> "" AndAlso File.Exists(ini_file) Then
                For Each line As String In File.ReadAllLines(ini_file)
                    If Not line.Trim.ToLower.StartsWith("iconresource=") Then Continue For
                    ' "IconResource=name.ico,0": the file name is before the icon index.
                    Dim iconName As String = line.Trim.Substring("IconResource=".Length).Split(","c)(0).Trim
                    Dim iconFile As String = If(iconName.Contains(":\"), iconName, Path & "\" & iconName)
                    If iconName.ToLower.EndsWith(".ico") AndAlso File.Exists(iconFile) Then
                        ' Read into memory, so the icon file is not held open.
                        Using ms As New MemoryStream(File.ReadAllBytes(iconFile))
                            img = New Icon(ms, New Size(48, 48)).ToBitmap
                        End Using
                    End If
                    Exit For
                Next
            End If
        Catch
            ' An unreadable desktop.ini or icon file shows the plain folder image.
        End Try
        pbIcon.Image = img
    End Sub

    Private Sub txtSelectedPath_TextChanged(sender As Object, e As EventArgs) Handles txtSelectedPath.TextChanged
        RefreshIcon()
        RaiseEvent SelectedPathChanged()
    End Sub

    ''' <summary>
    ''' The main window removes the icon of the folder shown here.
    ''' </summary>
    Private Sub btnRemoveIcon_Click(sender As Object, e As EventArgs) Handles btnRemoveIcon.Click
        AppSettings.MainForm.RemoveIcon()
        RefreshIcon()
    End Sub
End Class
End Namespace
