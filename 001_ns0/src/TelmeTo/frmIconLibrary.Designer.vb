Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIconLibrary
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIconLibrary))
        Me.UcLibrary1 = New ucLibrary()
        Me.SuspendLayout()
        '
        'UcLibrary1
        '
        Me.UcLibrary1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcLibrary1.Location = New System.Drawing.Point(0, 0)
        Me.UcLibrary1.Name = "UcLibrary1"
        Me.UcLibrary1.Paths = CType(resources.GetObject("UcLibrary1.Paths"), System.Collections.Generic.List(Of String))
        Me.UcLibrary1.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Me.UcLibrary1.Size = New System.Drawing.Size(940, 591)
        Me.UcLibrary1.TabIndex = 0
        '
        'frmIconLibrary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 591)
        Me.Controls.Add(Me.UcLibrary1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(950, 625)
        Me.Name = "frmIconLibrary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Icon Library"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcLibrary1 As ucLibrary
End Class
End Namespace
