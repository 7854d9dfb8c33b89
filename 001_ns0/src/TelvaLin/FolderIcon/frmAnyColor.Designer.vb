Namespace TelvaLin.FolderIcon
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnyColor
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.UcAnyColor1 = New TelvaLin.FolderIcon.ucAnyColor()
        Me.SuspendLayout()
        '
        'UcAnyColor1
        '
        Me.UcAnyColor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcAnyColor1.Location = New System.Drawing.Point(0, 0)
        Me.UcAnyColor1.Name = "UcAnyColor1"
        Me.UcAnyColor1.Size = New System.Drawing.Size(940, 566)
        Me.UcAnyColor1.TabIndex = 0
        '
        'frmAnyColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 566)
        Me.Controls.Add(Me.UcAnyColor1)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(950, 600)
        Me.Name = "frmAnyColor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change to custom color"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UcAnyColor1 As ucAnyColor
End Class
End Namespace
