Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucColorSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cpcColors = New TelvaLin.ColorPicker.ColorPickerCtrl()
        Me.btnPalettes = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'cpcColors
        '
        Me.cpcColors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cpcColors.Location = New System.Drawing.Point(0, 0)
        Me.cpcColors.Name = "cpcColors"
        Me.cpcColors.Size = New System.Drawing.Size(240, 74)
        Me.cpcColors.TabIndex = 0
        '
        'btnPalettes
        '
        Me.btnPalettes.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnPalettes.Image = Global.My.Resources.Resources.paint_palette_16px
        Me.btnPalettes.Location = New System.Drawing.Point(216, 0)
        Me.btnPalettes.Name = "btnPalettes"
        Me.btnPalettes.Size = New System.Drawing.Size(24, 74)
        Me.btnPalettes.TabIndex = 1
        Me.btnPalettes.ToolTip = "Color Palettes"
        '
        'ucColorSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cpcColors)
        Me.Controls.Add(Me.btnPalettes)
        Me.Name = "ucColorSettings"
        Me.Size = New System.Drawing.Size(240, 74)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cpcColors As TelvaLin.ColorPicker.ColorPickerCtrl
    Friend WithEvents btnPalettes As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
