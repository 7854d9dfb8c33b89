Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIconFactory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIconFactory))
        Me.UcIconFactory1 = New ucIconFactory()
        Me.SuspendLayout()
        '
        'UcIconFactory1
        '
        Me.UcIconFactory1.CoverRegion = Nothing
        Me.UcIconFactory1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcIconFactory1.Location = New System.Drawing.Point(0, 0)
        Me.UcIconFactory1.Name = "UcIconFactory1"
        Me.UcIconFactory1.Paths = CType(resources.GetObject("UcIconFactory1.Paths"), System.Collections.Generic.List(Of String))
        Me.UcIconFactory1.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Me.UcIconFactory1.Size = New System.Drawing.Size(940, 591)
        Me.UcIconFactory1.TabIndex = 0
        Me.UcIconFactory1.TextutePath = ""
        '
        'frmIconFactory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 591)
        Me.Controls.Add(Me.UcIconFactory1)
        Me.MinimumSize = New System.Drawing.Size(950, 625)
        Me.Name = "frmIconFactory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Icon Factory"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UcIconFactory1 As ucIconFactory
End Class
End Namespace
