Namespace TelvaLin
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdates
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdates))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.prgDownloadProgress = New System.Windows.Forms.ProgressBar()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lstUpdates = New System.Windows.Forms.ListBox()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.lblSoftware = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.tbTitle = New TelvaLin.Toolbox.TitleBar()
        Me.fdlDownloader = New TelvaLin.Toolbox.FileDownloader()
        Me.msgDownloadComplete = New TelvaLin.Toolbox.MessageBox()
        Me.Panel1.SuspendLayout
        Me.SuspendLayout
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.prgDownloadProgress)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.lstUpdates)
        Me.Panel1.Controls.Add(Me.btnDownload)
        Me.Panel1.Controls.Add(Me.lblSoftware)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.tbTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(439, 315)
        Me.Panel1.TabIndex = 3
        '
        'prgDownloadProgress
        '
        Me.prgDownloadProgress.Location = New System.Drawing.Point(14, 279)
        Me.prgDownloadProgress.Name = "prgDownloadProgress"
        Me.prgDownloadProgress.Size = New System.Drawing.Size(167, 23)
        Me.prgDownloadProgress.TabIndex = 14
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(187, 53)
        Me.TextBox1.Multiline = true
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(239, 220)
        Me.TextBox1.TabIndex = 13
        '
        'lstUpdates
        '
        Me.lstUpdates.FormattingEnabled = true
        Me.lstUpdates.IntegralHeight = false
        Me.lstUpdates.Location = New System.Drawing.Point(14, 53)
        Me.lstUpdates.Name = "lstUpdates"
        Me.lstUpdates.Size = New System.Drawing.Size(167, 220)
        Me.lstUpdates.TabIndex = 12
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnDownload.BackColor = System.Drawing.Color.Gainsboro
        Me.btnDownload.FlatAppearance.BorderSize = 0
        Me.btnDownload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownload.Location = New System.Drawing.Point(187, 279)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(158, 23)
        Me.btnDownload.TabIndex = 11
        Me.btnDownload.Text = "Download the Update"
        Me.btnDownload.UseVisualStyleBackColor = false
        '
        'lblSoftware
        '
        Me.lblSoftware.AutoSize = true
        Me.lblSoftware.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblSoftware.Location = New System.Drawing.Point(11, 31)
        Me.lblSoftware.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSoftware.Name = "lblSoftware"
        Me.lblSoftware.Size = New System.Drawing.Size(124, 16)
        Me.lblSoftware.TabIndex = 5
        Me.lblSoftware.Text = "Available Updates"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Gainsboro
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(351, 279)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Cancel"
        Me.btnClose.UseVisualStyleBackColor = false
        '
        'tbTitle
        '
        Me.tbTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(46,Byte),Integer), CType(CType(46,Byte),Integer), CType(CType(46,Byte),Integer))
        Me.tbTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178,Byte))
        Me.tbTitle.ForeColor = System.Drawing.Color.White
        Me.tbTitle.Location = New System.Drawing.Point(0, 0)
        Me.tbTitle.Name = "tbTitle"
        Me.tbTitle.ShowMinimize = false
        Me.tbTitle.ShowSettings = false
        Me.tbTitle.Size = New System.Drawing.Size(437, 25)
        Me.tbTitle.TabIndex = 0
        Me.tbTitle.TitleContextMenu = Nothing
        '
        'fdlDownloader
        '
        Me.fdlDownloader.IsDownloading = false
        Me.fdlDownloader.Path = ""
        Me.fdlDownloader.URL = ""
        '
        'msgDownloadComplete
        '
        Me.msgDownloadComplete.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgDownloadComplete.Message = "The download finished successfully. To run the update file and exit the software" & _ 
    ", please click ""OK""."
        Me.msgDownloadComplete.Title = ""
        '
        'frmUpdates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(439, 315)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "frmUpdates"
        Me.Text = "Updates"
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lstUpdates As System.Windows.Forms.ListBox
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents lblSoftware As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tbTitle As TelvaLin.Toolbox.TitleBar
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents prgDownloadProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents fdlDownloader As TelvaLin.Toolbox.FileDownloader
    Friend WithEvents msgDownloadComplete As TelvaLin.Toolbox.MessageBox
End Class
End Namespace
