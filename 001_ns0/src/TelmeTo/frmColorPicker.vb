' A small colour dialog that stays on top. Apply copies the mini picker's colour into
' SelectedColor, returns OK and shows the form in Refer. Close returns Cancel and leaves
' SelectedColor unchanged.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Namespace TelmeTo
Public Class frmColorPicker

    Public Property SelectedColor As Drawing.Color

    Public Property Refer As Form

    Private Sub frmColorPicker_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        ' With no control box, the Close and Apply buttons are the only ways to leave the dialog.
        Me.ControlBox = False
        Me.TopMost = True
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        Me.SelectedColor = ColorPickerCtrlMini1.SelectedColor

        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' Refer must be assigned before Apply is clicked, because it is shown without a check.
        Me.Refer.Show()

        Me.Close()
    End Sub

End Class
End Namespace
