Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitForm1
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Me.lblWait = New DevExpress.XtraEditors.LabelControl()
        Me.pbWait = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblWait
        '
        Me.lblWait.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblWait.Location = New System.Drawing.Point(12, 12)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(83, 16)
        Me.lblWait.TabIndex = 0
        Me.lblWait.Text = "Please wait..."
        '
        'pbWait
        '
        Me.pbWait.Location = New System.Drawing.Point(12, 38)
        Me.pbWait.MarqueeAnimationSpeed = 30
        Me.pbWait.Name = "pbWait"
        Me.pbWait.Size = New System.Drawing.Size(222, 14)
        Me.pbWait.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbWait.TabIndex = 1
        '
        'WaitForm1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(246, 64)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbWait)
        Me.Controls.Add(Me.lblWait)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "WaitForm1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = ""
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblWait As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbWait As System.Windows.Forms.ProgressBar
End Class
End Namespace
