' Edits the colours of the palette chosen in cbPalettes. Adding or removing a colour in clbColors
' saves the palette record again with a new swatch banner and an R;G;B text list, then replaces
' the combo's image. Picking a colour raises SelectedColorChanged, and Apply and Close end the
' dialog with OK or Cancel.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports TelvaLin.Message
Imports TelvaLin.Paint
Imports IconLib

Namespace TelmeTo

Partial Public Class frmColorPalettes

#Region "Add Color"

    Private Sub btnAddColor_Click(sender As Object, e As EventArgs) Handles btnAddColor.Click
        ' A palette holds at most 16 colours; when the list is full, msgListFull is shown and
        ' nothing changes.
        If clbColors.Items.Count < 16 Then
            clbColors.Items.Add(cpeColor.Color)

            ' The record is loaded by the selected combo item's Value, then overwritten with
            ' banner bytes and colour text built from the current list before Save.
            Dim palette As New SingleItem_Colors(cbPalettes.Properties.Items(cbPalettes.SelectedIndex).Value)
            With palette
                .clmImage = CreateBanner.ToByte
                .clmColors = ColorsToString()
                .Save()

                PreparePalette(.ID)
            End With

            ' The combo image at the same index is swapped so the list shows the new banner at
            ' once.
            ImageCollection1.Images(cbPalettes.SelectedIndex) = CreateBanner()

            PreparePalette(palette.ID)

        Else
            msgListFull.Show()
        End If
    End Sub

    ''' <summary>
    ''' Only the first six colours are drawn: each 16-pixel square starts at i*18, so the sixth
    ''' spans 90 to 106, the full bitmap width.
    ''' </summary>
    Public Function CreateBanner() As Image
        Dim img As New Drawing.Bitmap(106, 16)
        Dim graphic As Drawing.Graphics = Drawing.Graphics.FromImage(img)

        For i As Integer = 0 To clbColors.Items.Count - 1
            If i > 5 Then Exit For

            Dim color As Drawing.Color = clbColors.Items(i)
            Using brush As New Drawing.SolidBrush(color)
                graphic.FillRectangle(brush, i * 18, 0, 16, 16)
            End Using
        Next
        graphic.Dispose()

        Return img
    End Function

    Public Function ColorsToString() As String
        Dim result As New List(Of String)

        For i As Integer = 0 To clbColors.Items.Count - 1
            Dim color As Drawing.Color = clbColors.Items(i)
            ' Alpha is dropped; red then blue give "255;0;0" and "0;0;255" on separate lines, and
            ' an empty list gives an empty string.
            result.Add($"{color.R};{color.G};{color.B}")
        Next

        Return Join(result.ToArray, vbNewLine).Trim
    End Function

#End Region

#Region "Remove Color"
    Private Sub btnRemoveIcon_Click(sender As Object, e As EventArgs) Handles btnRemoveIcon.Click
        ' At least one colour must remain; removing the last shows msgColorLimit instead.
        If clbColors.Items.Count > 1 Then
            Dim selectedIndex As Integer = clbColors.SelectedIndex

            ' Nothing is removed without a selected row and a Yes answer to msgDelete.
            If selectedIndex >= 0 Then
                If msgDelete.Show = Windows.Forms.DialogResult.Yes Then
                    clbColors.Items.RemoveAt(clbColors.SelectedIndex)

                    Dim palette As New SingleItem_Colors(cbPalettes.Properties.Items(cbPalettes.SelectedIndex).Value)
                    With palette
                        .clmImage = CreateBanner.ToByte
                        .clmColors = ColorsToString()
                        .Save()

                        PreparePalette(.ID)
                    End With

                    ImageCollection1.Images(cbPalettes.SelectedIndex) = CreateBanner()
                End If
            End If
        Else
            msgColorLimit.Show()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The colour picked in the palette is the form's SelectedColor.
    ''' </summary>
    Private Sub cpcColors_SelectedColorChanged() Handles cpcColors.SelectedColorChanged
        mColor = cpcColors.SelectedColor
        RaiseEvent SelectedColorChanged(mColor)
    End Sub

    Public Delegate Sub SelectedColorChangedEventHandler(_color As Drawing.Color)

    ''' <summary>
    ''' Neither button saves anything, because palettes are already written as each colour is added
    ''' or removed.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub


    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub
End Class

End Namespace
