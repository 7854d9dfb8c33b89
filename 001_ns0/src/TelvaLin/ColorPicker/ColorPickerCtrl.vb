Namespace TelvaLin.ColorPicker
''' <summary>
''' A colour table (m_colorTable, whose Cols and Colors the owner fills) beside a preview of
''' SelectedColor; a click on a swatch sets SelectedColor and raises SelectedColorChanged.
''' </summary>
Public Class ColorPickerCtrl
    Inherits UserControl

    Public Event SelectedColorChanged()

    Public ReadOnly m_colorTable As New ColorTable With {.Dock = DockStyle.Fill}
    Protected ReadOnly pnlPreview As New Panel With {.Dock = DockStyle.Right, .Width = 40, .BorderStyle = BorderStyle.FixedSingle}
    Private mSelectedColor As Color = Color.Empty

    Public Sub New()
        Size = New Size(260, 110)
        Controls.Add(m_colorTable)
        Controls.Add(pnlPreview)
        AddHandler m_colorTable.SelectedIndexChanged, AddressOf m_colorTable_SelectedIndexChanged
    End Sub

    ''' <summary>Setting a different colour raises SelectedColorChanged.</summary>
    Public Property SelectedColor As Color
        Get
            Return mSelectedColor
        End Get
        Set(value As Color)
            If value = mSelectedColor Then Exit Property
            mSelectedColor = value
            pnlPreview.BackColor = If(value.IsEmpty, BackColor, Color.FromArgb(255, value))
            RaiseEvent SelectedColorChanged()
        End Set
    End Property

    Private Sub m_colorTable_SelectedIndexChanged(sender As Object, e As EventArgs)
        If m_colorTable.SelectedIndex >= 0 Then SelectedColor = m_colorTable.SelectedItem
    End Sub
End Class
End Namespace
