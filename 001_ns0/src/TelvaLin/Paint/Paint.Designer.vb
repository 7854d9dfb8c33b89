Namespace TelvaLin.Paint
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Paint
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.tsTools = New System.Windows.Forms.ToolStrip()
        Me.lblText = New System.Windows.Forms.ToolStripLabel()
        Me.txtText = New System.Windows.Forms.ToolStripTextBox()
        Me.btnFont = New System.Windows.Forms.ToolStripButton()
        Me.btnTextColor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnBringToFront = New System.Windows.Forms.ToolStripButton()
        Me.btnSendToBack = New System.Windows.Forms.ToolStripButton()
        Me.btnDelete = New System.Windows.Forms.ToolStripButton()
        Me.BaseCanvas = New TelvaLin.Paint.Canvas()
        Me.fdFont = New System.Windows.Forms.FontDialog()
        Me.cdColor = New System.Windows.Forms.ColorDialog()
        Me.tsTools.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsTools
        '
        Me.tsTools.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblText, Me.txtText, Me.btnFont, Me.btnTextColor, Me.ToolStripSeparator1, Me.btnBringToFront, Me.btnSendToBack, Me.btnDelete})
        Me.tsTools.Location = New System.Drawing.Point(0, 0)
        Me.tsTools.Name = "tsTools"
        Me.tsTools.Size = New System.Drawing.Size(420, 25)
        Me.tsTools.TabIndex = 0
        '
        'lblText
        '
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(32, 22)
        Me.lblText.Text = "Text:"
        '
        'txtText
        '
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(90, 25)
        '
        'btnFont
        '
        Me.btnFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(35, 22)
        Me.btnFont.Text = "Font"
        '
        'btnTextColor
        '
        Me.btnTextColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnTextColor.Name = "btnTextColor"
        Me.btnTextColor.Size = New System.Drawing.Size(40, 22)
        Me.btnTextColor.Text = "Color"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnBringToFront
        '
        Me.btnBringToFront.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnBringToFront.Name = "btnBringToFront"
        Me.btnBringToFront.Size = New System.Drawing.Size(40, 22)
        Me.btnBringToFront.Text = "Front"
        '
        'btnSendToBack
        '
        Me.btnSendToBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSendToBack.Name = "btnSendToBack"
        Me.btnSendToBack.Size = New System.Drawing.Size(36, 22)
        Me.btnSendToBack.Text = "Back"
        '
        'btnDelete
        '
        Me.btnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(44, 22)
        Me.btnDelete.Text = "Delete"
        '
        'BaseCanvas
        '
        Me.BaseCanvas.BackColor = System.Drawing.Color.White
        Me.BaseCanvas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BaseCanvas.Location = New System.Drawing.Point(0, 25)
        Me.BaseCanvas.Name = "BaseCanvas"
        Me.BaseCanvas.ProjectMode = TelvaLin.Paint.Enums.ProjectModes.IconFactory
        Me.BaseCanvas.Size = New System.Drawing.Size(420, 495)
        Me.BaseCanvas.TabIndex = 1
        '
        'Paint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BaseCanvas)
        Me.Controls.Add(Me.tsTools)
        Me.Name = "Paint"
        Me.Size = New System.Drawing.Size(420, 520)
        Me.tsTools.ResumeLayout(False)
        Me.tsTools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsTools As System.Windows.Forms.ToolStrip
    Friend WithEvents lblText As System.Windows.Forms.ToolStripLabel
    Friend WithEvents txtText As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnTextColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnBringToFront As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSendToBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents fdFont As System.Windows.Forms.FontDialog
    Friend WithEvents cdColor As System.Windows.Forms.ColorDialog
    Public WithEvents BaseCanvas As TelvaLin.Paint.Canvas
End Class
End Namespace
