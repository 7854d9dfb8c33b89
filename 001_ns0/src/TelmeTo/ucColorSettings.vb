Namespace TelmeTo
''' <summary>
''' The colour setting of the icon tools: a table of colours to pick from and a preview of the
''' picked one. Setting SelectedColor to a new colour, or picking one, raises SelectedColorChanged.
''' </summary>
Public Class ucColorSettings

    Public Event SelectedColorChanged()

    ''' <summary>The folder yellow the designers start with.</summary>
    Private mSelectedColor As Color = Color.FromArgb(246, 220, 111)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        cpcColors.SelectedColor = mSelectedColor
    End Sub

    Public Property SelectedColor As Color
        Get
            Return mSelectedColor
        End Get
        Set(value As Color)
            If value = mSelectedColor Then Exit Property
            mSelectedColor = value
            cpcColors.SelectedColor = value
            RaiseEvent SelectedColorChanged()
        End Set
    End Property

    Private Sub cpcColors_SelectedColorChanged() Handles cpcColors.SelectedColorChanged
        SelectedColor = cpcColors.SelectedColor
    End Sub

    ''' <summary>
    ''' Picks the colour from the stored palettes instead; Apply there sets SelectedColor.
    ''' </summary>
    Private Sub btnPalettes_Click(sender As Object, e As EventArgs) Handles btnPalettes.Click
        Using frm As New frmColorPalettes
            frm.SelectedColor = SelectedColor
            If frm.ShowDialog() = DialogResult.OK Then SelectedColor = frm.SelectedColor
        End Using
    End Sub
End Class
End Namespace
