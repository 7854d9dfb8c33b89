' Lets the user browse stored colour palettes and pick a colour from them. On load, each row of
' the colours table becomes an image combo item whose value is the row ID. Each selection change
' saves the combo index to settings and rebuilds the colour grid through PreparePalette. Combo
' buttons create, delete or edit palettes through frmNewPalette, after which ReloadPalette
' rebuilds the list. The palette at index 0 can be neither deleted nor edited, and the chosen
' colour is kept in mColor, exposed through SelectedColor and updated from the custom table.
Namespace TelmeTo
Partial Public Class frmColorPalettes

    ''' <summary>
    ''' Color.Transparent (no colour given) until a colour is set or picked.
    ''' </summary>
    Private mColor As Color = Color.Transparent

    ''' <summary>
    ''' A caller can set this before the form loads to preselect a colour; Load turns a Transparent
    ''' value into White before passing it to cpcColors.
    ''' </summary>
    Public Property SelectedColor As Color
        Get
            Return mColor
        End Get
        Set(value As Color)
            mColor = value
        End Set
    End Property

    Private Sub frmColorPalettes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        ' Read first: selecting the first palette below already saves PaletteIdx.
        Dim paletteIdx As Integer = My.Settings.PaletteIdx
        Dim dt As DataTable = DataAccess.GetData(DataAccess.dtColors)
        For i = 0 To dt.Rows.Count - 1
            ' The image is added at position i, so the item's ImageIndex of i points at this row's
            ' own image.
            ImageCollection1.AddImage(TryCast(dt.Rows(i)("clmImage"), Byte()).ByteToImage)
            Dim imgCbItem As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
            imgCbItem.Description = dt.Rows(i)("clmTitle")
            imgCbItem.ImageIndex = i
            imgCbItem.Value = dt.Rows(i)("ID")
            cbPalettes.Properties.Items.Add(imgCbItem)
        Next
        ' Selecting index 0 fires SelectedIndexChanged, which saves 0 as PaletteIdx and builds the
        ' grid, so the saved index read above is only restored at the end.
        cbPalettes.SelectedIndex = 0
        If mColor = Color.Transparent Then mColor = Color.White
        cpcColors.SelectedColor = mColor
        cbPalettes.SelectedIndex = paletteIdx
    End Sub
    ''' <summary>
    ''' Rebuilds the combo as Load does, clearing items and images together so image indices stay
    ''' aligned with rows, then selects the last item, which again saves the index and redraws the
    ''' grid.
    ''' </summary>
    Sub ReloadPalette()
        cbPalettes.Properties.Items.Clear()
        ImageCollection1.Images.Clear()
        Dim dt As DataTable = DataAccess.GetData(DataAccess.dtColors)
        For i = 0 To dt.Rows.Count - 1
            ImageCollection1.AddImage(TryCast(dt.Rows(i)("clmImage"), Byte()).ByteToImage)
            Dim imgCbItem As New DevExpress.XtraEditors.Controls.ImageComboBoxItem
            imgCbItem.Description = dt.Rows(i)("clmTitle")
            imgCbItem.ImageIndex = i
            imgCbItem.Value = dt.Rows(i)("ID")
            cbPalettes.Properties.Items.Add(imgCbItem)
        Next
        cbPalettes.SelectedIndex = cbPalettes.Properties.Items.Count - 1
    End Sub

    Private Sub cbPalettes_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cbPalettes.ButtonClick
        ' Creation is modal, so the list is reloaded only after the dialog closes, whatever result
        ' it closed with.
        If e.Button.Index = 1 Then ' tạo mới
            Using frmTmp As New frmNewPalette()
                frmTmp.ShowDialog()
            End Using
            ReloadPalette()
        ElseIf e.Button.Index = 2 Then ' xóa 
            ' Index 0 is protected: asking to delete it only shows a message.
            If cbPalettes.SelectedIndex = 0 Then
                msgTelvaLinPack.Show()
            Else
                If msgDelete.Show = DialogResult.Yes Then
                    ' The item value is the row ID stored when the combo was filled.
                    Dim palette As New SingleItem_Colors(cbPalettes.Properties.Items(cbPalettes.SelectedIndex).Value)
                    palette.Delete()
                    ReloadPalette()
                End If
            End If
        ElseIf e.Button.Index = 3 Then ' sửa
            If cbPalettes.SelectedIndex = 0 Then
                msgEdit.Show()
            ElseIf cbPalettes.SelectedIndex > 0 Then
                ' Editing is modeless, so the reload cannot run here and waits for FormClosed
                ' through frmTmpClosed.
                Dim frmTmp As New frmNewPalette()
                frmTmp.mID = cbPalettes.SelectedItem.Value
                AddHandler frmTmp.FormClosed, AddressOf frmTmpClosed
                frmTmp.Show()
            End If
        End If
    End Sub
    Private Sub frmTmpClosed(sender As Object, e As FormClosedEventArgs)
        ' sender is late-bound, and DialogResult and mID are read from the closed frmNewPalette;
        ' nothing is reloaded unless it closed with OK.
        If sender.DialogResult = Windows.Forms.DialogResult.OK Then
            ReloadPalette()
            ' The edited palette is selected again.
            For i = 0 To cbPalettes.Properties.Items.Count - 1
                ' The loop does not stop at a match, so the last item with that ID is the one left
                ' selected; each selection change saves the index and redraws.
                If cbPalettes.Properties.Items(i).Value = sender.mID Then cbPalettes.SelectedIndex = i
            Next
        End If
    End Sub
    Private Sub cbPalettes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPalettes.SelectedIndexChanged
        ' The index is saved at once, so the next Load reopens this palette.
        My.Settings.PaletteIdx = cbPalettes.SelectedIndex
        My.Settings.Save()
        PreparePalette(cbPalettes.Properties.Items(cbPalettes.SelectedIndex).Value)
    End Sub

    ''' <summary>
    ''' Scales a channel and caps the result at 255; for example 200 at rate 1.5 gives 300, which is
    ''' returned as 255.
    ''' </summary>
    Public Function ScaleChannel(_Val As Integer, _Rate As Single) As Byte
        Return Math.Min(255, CInt(_Val * _Rate))
    End Function
    Public Sub PreparePalette(_ID As Integer)
        ' clmColors holds one colour string per line, split on carriage return; Trim removes the
        ' line feed a CRLF leaves behind, and blank lines are skipped in every pass.
        Dim arr() As String = DataAccess.GetDataRowByID("tblColors", _ID)("clmColors").ToString.Split(vbCr)
        Dim _List As New List(Of Color)

        ' Counts the non-empty colours and becomes the column count of the grid.
        Dim _Col As Integer = 0
        ' The first row is the stored palette itself, which clbColors lists for editing.
        clbColors.Items.Clear()
        ' nhóm vạch thứ 1
        For i = 0 To arr.Length - 1
            If arr(i).Trim <> "" Then
                Dim cCol As Color = ConvertRgbStringToColor(arr(i).Trim)
                _List.Add(cCol)
                clbColors.Items.Add(cCol)
                _Col += 1
            End If
        Next
        ' Each block below repeats the pass over the same strings and adds one row that changes
        ' only Lightness, set to 0.75, 0.7, 0.6, 0.4, 0.325, 0.25 and 0.2 in turn.
        Dim hsl As TelvaLin.ColorPicker.HSLColor
        ' nhóm vạch 2
        For i = 0 To arr.Length - 1
            If arr(i).Trim <> "" Then
                Dim cCol As Color = ConvertRgbStringToColor(arr(i).Trim)
                hsl = New TelvaLin.ColorPicker.HSLColor(cCol)
                hsl.Lightness = 0.75
                _List.Add(hsl.Color)
            End If
        Next
        ' nhóm vạch 3
        For i = 0 To arr.Length - 1
            If arr(i).Trim <> "" Then
                Dim cCol As Color = ConvertRgbStringToColor(arr(i).Trim)
                hsl = New TelvaLin.ColorPicker.HSLColor(cCol)
                hsl.Lightness = 0.7
                _List.Add(hsl.Color)
            End If
        Next
        ' nhóm vạch 4
        For i = 0 To arr.Length - 1
            If arr(i).Trim <> "" Then
                Dim cCol As Color = ConvertRgbStringToColor(arr(i).Trim)
                hsl = New TelvaLin.ColorPicker.HSLColor(cCol)
                hsl.Lightness = 0.6
                _List.Add(hsl.Color)
            End If
        Next
        ' nhóm vạch 5
        For i = 0 To arr.Length - 1
            If arr(i).Trim <> "" Then
                Dim cCol As Color = ConvertRgbStringToColor(arr(i).Trim)
                hsl = New TelvaLin.ColorPicker.HSLColor(cCol)
                hsl.Lightness = 0.4
                _List.Add(hsl.Color)
            End If
        Next
        ' nhóm vạch 6
        For i = 0 To arr.Length - 1
            If arr(i).Trim <> "" Then
                Dim cCol As Color = ConvertRgbStringToColor(arr(i).Trim)
                hsl = New TelvaLin.ColorPicker.HSLColor(cCol)
                hsl.Lightness = 1 - 0.675
                _List.Add(hsl.Color)
            End If
        Next
        ' nhóm vạch 7
        For i = 0 To arr.Length - 1
            If arr(i).Trim <> "" Then
                Dim cCol As Color = ConvertRgbStringToColor(arr(i).Trim)
                hsl = New TelvaLin.ColorPicker.HSLColor(cCol)
                hsl.Lightness = 0.25
                _List.Add(hsl.Color)
            End If
        Next
        ' nhóm vạch 8
        For i = 0 To arr.Length - 1
            If arr(i).Trim <> "" Then
                Dim cCol As Color = ConvertRgbStringToColor(arr(i).Trim)
                hsl = New TelvaLin.ColorPicker.HSLColor(cCol)
                hsl.Lightness = 1 - 0.8
                _List.Add(hsl.Color)
            End If
        Next

        ' _List now holds 8 × _Col colours in row order, so with Cols = _Col the grid shows 8 rows
        ' with one column per stored colour; for example 5 stored colours give 40 entries in 5
        ' columns.
        If _ID = 1 Then
            cpcColors.m_colorTable.Cols = _Col
            cpcColors.m_colorTable.Colors = _List.ToArray
            cpcColors.m_colorTable.Cols = _Col
        Else
            cpcColors.m_colorTable.Cols = _Col
            cpcColors.m_colorTable.Colors = _List.ToArray
            cpcColors.m_colorTable.Cols = _Col
        End If
    End Sub
    Private Sub ecpColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles ecpColor.SelectedColorChanged
        ' Mirrors the colour chosen in ecpColor into cpeColor.
        cpeColor.Color = ecpColor.SelectedColor
    End Sub
    Private Sub ctCustomTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ctCustomTable.SelectedIndexChanged
        ' The custom table's selection becomes the value that SelectedColor returns.
        mColor = ctCustomTable.SelectedItem
    End Sub
End Class
End Namespace
