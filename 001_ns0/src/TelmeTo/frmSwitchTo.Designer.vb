Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSwitchTo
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.btnIconLibrary = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAnyColor = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTexture = New DevExpress.XtraEditors.SimpleButton()
        Me.btnIconFactory = New DevExpress.XtraEditors.SimpleButton()
        Me.btnIconMerge = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCustomSource = New DevExpress.XtraEditors.SimpleButton()
        Me.btnWindowsIcons = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRandomColor = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBackground = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.lblTitle)
        Me.LayoutControl1.Controls.Add(Me.btnIconLibrary)
        Me.LayoutControl1.Controls.Add(Me.btnAnyColor)
        Me.LayoutControl1.Controls.Add(Me.btnTexture)
        Me.LayoutControl1.Controls.Add(Me.btnIconFactory)
        Me.LayoutControl1.Controls.Add(Me.btnIconMerge)
        Me.LayoutControl1.Controls.Add(Me.btnCustomSource)
        Me.LayoutControl1.Controls.Add(Me.btnWindowsIcons)
        Me.LayoutControl1.Controls.Add(Me.btnRandomColor)
        Me.LayoutControl1.Controls.Add(Me.btnBackground)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(260, 333)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'lblTitle
        '
        Me.lblTitle.Location = New System.Drawing.Point(7, 7)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(199, 13)
        Me.lblTitle.StyleController = Me.LayoutControl1
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Change the icon of the selected folders with:"
        '
        'btnIconLibrary
        '
        Me.btnIconLibrary.Image = Global.My.Resources.Resources.book_shelf_16px
        Me.btnIconLibrary.Location = New System.Drawing.Point(5, 28)
        Me.btnIconLibrary.Name = "btnIconLibrary"
        Me.btnIconLibrary.Size = New System.Drawing.Size(250, 26)
        Me.btnIconLibrary.StyleController = Me.LayoutControl1
        Me.btnIconLibrary.TabIndex = 1
        Me.btnIconLibrary.Text = "Icon Library"
        '
        'btnAnyColor
        '
        Me.btnAnyColor.Image = Global.My.Resources.Resources.paint_palette_16px
        Me.btnAnyColor.Location = New System.Drawing.Point(5, 58)
        Me.btnAnyColor.Name = "btnAnyColor"
        Me.btnAnyColor.Size = New System.Drawing.Size(250, 26)
        Me.btnAnyColor.StyleController = Me.LayoutControl1
        Me.btnAnyColor.TabIndex = 2
        Me.btnAnyColor.Text = "Any Color"
        '
        'btnTexture
        '
        Me.btnTexture.Image = Global.My.Resources.Resources.stack_of_photos_16px
        Me.btnTexture.Location = New System.Drawing.Point(5, 88)
        Me.btnTexture.Name = "btnTexture"
        Me.btnTexture.Size = New System.Drawing.Size(250, 26)
        Me.btnTexture.StyleController = Me.LayoutControl1
        Me.btnTexture.TabIndex = 3
        Me.btnTexture.Text = "Texture"
        '
        'btnIconFactory
        '
        Me.btnIconFactory.Image = Global.My.Resources.Resources.design_16px
        Me.btnIconFactory.Location = New System.Drawing.Point(5, 118)
        Me.btnIconFactory.Name = "btnIconFactory"
        Me.btnIconFactory.Size = New System.Drawing.Size(250, 26)
        Me.btnIconFactory.StyleController = Me.LayoutControl1
        Me.btnIconFactory.TabIndex = 4
        Me.btnIconFactory.Text = "Icon Factory"
        '
        'btnIconMerge
        '
        Me.btnIconMerge.Image = Global.My.Resources.Resources.merge_16px
        Me.btnIconMerge.Location = New System.Drawing.Point(5, 148)
        Me.btnIconMerge.Name = "btnIconMerge"
        Me.btnIconMerge.Size = New System.Drawing.Size(250, 26)
        Me.btnIconMerge.StyleController = Me.LayoutControl1
        Me.btnIconMerge.TabIndex = 5
        Me.btnIconMerge.Text = "Icon Merge"
        '
        'btnCustomSource
        '
        Me.btnCustomSource.Image = Global.My.Resources.Resources.pictures_folder_16px
        Me.btnCustomSource.Location = New System.Drawing.Point(5, 178)
        Me.btnCustomSource.Name = "btnCustomSource"
        Me.btnCustomSource.Size = New System.Drawing.Size(250, 26)
        Me.btnCustomSource.StyleController = Me.LayoutControl1
        Me.btnCustomSource.TabIndex = 6
        Me.btnCustomSource.Text = "From Any Source"
        '
        'btnWindowsIcons
        '
        Me.btnWindowsIcons.Image = Global.My.Resources.Resources.windows_10_16px
        Me.btnWindowsIcons.Location = New System.Drawing.Point(5, 208)
        Me.btnWindowsIcons.Name = "btnWindowsIcons"
        Me.btnWindowsIcons.Size = New System.Drawing.Size(250, 26)
        Me.btnWindowsIcons.StyleController = Me.LayoutControl1
        Me.btnWindowsIcons.TabIndex = 7
        Me.btnWindowsIcons.Text = "Windows Icons"
        '
        'btnRandomColor
        '
        Me.btnRandomColor.Image = Global.My.Resources.Resources.color_dropper_16px
        Me.btnRandomColor.Location = New System.Drawing.Point(5, 238)
        Me.btnRandomColor.Name = "btnRandomColor"
        Me.btnRandomColor.Size = New System.Drawing.Size(250, 26)
        Me.btnRandomColor.StyleController = Me.LayoutControl1
        Me.btnRandomColor.TabIndex = 8
        Me.btnRandomColor.Text = "Random Color"
        '
        'btnBackground
        '
        Me.btnBackground.Image = Global.My.Resources.Resources.panorama_16px
        Me.btnBackground.Location = New System.Drawing.Point(5, 268)
        Me.btnBackground.Name = "btnBackground"
        Me.btnBackground.Size = New System.Drawing.Size(250, 26)
        Me.btnBackground.StyleController = Me.LayoutControl1
        Me.btnBackground.TabIndex = 9
        Me.btnBackground.Text = "Folder Background"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = Global.My.Resources.Resources.close_window_16px
        Me.btnCancel.Location = New System.Drawing.Point(165, 302)
        Me.btnCancel.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(260, 333)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.lblTitle
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(254, 21)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnIconLibrary
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 21)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnAnyColor
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 51)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnTexture
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 81)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnIconFactory
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 111)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnIconMerge
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 141)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnCustomSource
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 171)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnWindowsIcons
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 201)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.btnRandomColor
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 231)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.btnBackground
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 261)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(254, 30)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.btnCancel
        Me.LayoutControlItem11.Location = New System.Drawing.Point(160, 295)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'frmSwitchTo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(260, 333)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSwitchTo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Switch to..."
        Me.TopMost = True
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnIconLibrary As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAnyColor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTexture As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIconFactory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnIconMerge As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCustomSource As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnWindowsIcons As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRandomColor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBackground As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
