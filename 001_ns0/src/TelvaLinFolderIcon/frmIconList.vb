' Dialog that lets the user tick between 1 and 20 icon rows from a DataTable the caller supplies,
' with an optional color and text entry. The caller sets IconDataTable and Icons before showing
' it. On load, each row whose ID appears in Icons is marked in clmSel. On OK, the ticked IDs are
' written back into Icons. Check recounts the ticks after every change and enables OK only within
' that range.
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports DevExpress.XtraLayout.Utils

Namespace TelvaLinFolderIcon
Public Class frmIconList

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private _Icons() As String = {}
    Private _IconDataTable As New DataTable
    Public Property Icons() As String()
        Get
            Return _Icons
        End Get
        Set(ByVal value As String())
            _Icons = value
        End Set
    End Property
    Public Property IconDataTable() As DataTable
        Get
            Return _IconDataTable
        End Get
        Set(ByVal value As DataTable)
            _IconDataTable = value
        End Set
    End Property


    ''' <summary>
    ''' Closes with Cancel, so Icons keeps whatever the caller passed in.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmIconList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        For i As Integer = 0 To _IconDataTable.Rows.Count - 1
            If _Icons.Contains(CStr(_IconDataTable.Rows(i)("ID"))) Then
                _IconDataTable.Rows(i)("clmSel") = True
            Else
                _IconDataTable.Rows(i)("clmSel") = False
            End If
        Next
        ' Only row 0's clmNormal decides whether the color and text items are shown, and an empty
        ' table throws here.
        If _IconDataTable.Rows(0)("clmNormal").ToString <> "" Then
            LayoutControlItem8.Visibility = LayoutVisibility.Always
            LayoutControlItem7.Visibility = LayoutVisibility.Always
            Try
                ' In this mode Icons(0) should hold "R;G;B|text" or just the color. Any failure,
                ' including an empty Icons array, falls back to row 0's clmColor.
                If _Icons(0).Contains("|") Then
                    Dim parts = _Icons(0).Split("|"c)
                    Me.TextEdit1.Text = parts(1).Trim
                    Me.cpeColor.SelectedColor = Conversions.ConvertRgbStringToColor(parts(0).Trim)
                Else
                    Me.cpeColor.SelectedColor = Conversions.ConvertRgbStringToColor(_Icons(0))
                End If
            Catch
                Me.cpeColor.SelectedColor = Conversions.ConvertRgbStringToColor(CStr(_IconDataTable.Rows(0)("clmColor")))
            End Try

        Else
            LayoutControlItem8.Visibility = LayoutVisibility.Never
            LayoutControlItem7.Visibility = LayoutVisibility.Never
        End If
        Check()
        ' The grid is bound only after the rows are marked, so it opens with the restored ticks.
        dgv00.DataSource = _IconDataTable
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim list As New List(Of String)
        For i As Integer = 0 To _IconDataTable.Rows.Count - 1
            ' clmSel must hold a Boolean-convertible value for this comparison.
            If _IconDataTable.Rows(i)("clmSel") = True Then
                list.Add(CStr(_IconDataTable.Rows(i)("ID")))
            End If
        Next
        If LayoutControlItem8.Visibility = LayoutVisibility.Always Then
            ' The color and text entry goes first. For example, color 255,0,0 with text "A" gives
            ' "255;0;0|A", the same shape Load parses.
            list.Insert(0, String.Format("{0};{1};{2}|{3}", cpeColor.SelectedColor.R, cpeColor.SelectedColor.G, cpeColor.SelectedColor.B, Me.TextEdit1.Text))
        End If
        _Icons = list.ToArray()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub dgv01_ItemClick(sender As Object, e As WinExplorerViewItemClickEventArgs) Handles dgv01.ItemClick
        ' Writes the opposite of the clicked item's current check state into the focused row, then
        ' recounts.
        dgv01.SetRowCellValue(dgv01.FocusedRowHandle, "clmSel", Not e.ItemInfo.IsChecked)
        Check()
    End Sub

    Public Sub Check()
        Dim selected As Integer = 0
        For i As Integer = 0 To _IconDataTable.Rows.Count - 1
            If _IconDataTable.Rows(i)("clmSel") = True Then
                selected += 1
            End If
        Next
        LabelControl1.Text = "Minimum Selected Icon = 1 and Maximum Selected Icons = 20"
        ' For example, 0 or 21 ticks disable OK, while 1 to 20 enable it.
        If selected > 20 Or selected = 0 Then
            btnOK.Enabled = False
        Else
            btnOK.Enabled = True
        End If

    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        For i As Integer = 0 To IconDataTable.Rows.Count - 1
            ' Ticking every row disables OK through Check when the table has more than 20 rows.
            IconDataTable.Rows(i)("clmSel") = True
        Next
        Check()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        For i As Integer = 0 To IconDataTable.Rows.Count - 1
            ' Clearing every row leaves zero ticks, so Check disables OK.
            IconDataTable.Rows(i)("clmSel") = False
        Next
        Check()
    End Sub
End Class
End Namespace
