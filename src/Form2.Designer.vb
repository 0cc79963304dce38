<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ControlsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseThisWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CEXWB1 = New csExWB.cEXWB()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ControlsToolStripMenuItem
        '
        Me.ControlsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem1, Me.CloseThisWindowToolStripMenuItem})
        Me.ControlsToolStripMenuItem.Name = "ControlsToolStripMenuItem"
        Me.ControlsToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.ControlsToolStripMenuItem.Text = "&File"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(167, 6)
        '
        'CloseThisWindowToolStripMenuItem
        '
        Me.CloseThisWindowToolStripMenuItem.Name = "CloseThisWindowToolStripMenuItem"
        Me.CloseThisWindowToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.CloseThisWindowToolStripMenuItem.Text = "&Close this window"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "P&rint Preview"
        '
        'CEXWB1
        '
        Me.CEXWB1.Border3DEnabled = False
        Me.CEXWB1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CEXWB1.DocumentSource = "<HTML><HEAD></HEAD>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<BODY></BODY></HTML>"
        Me.CEXWB1.DocumentTitle = ""
        Me.CEXWB1.DownloadActiveX = True
        Me.CEXWB1.DownloadFrames = True
        Me.CEXWB1.DownloadImages = True
        Me.CEXWB1.DownloadJava = True
        Me.CEXWB1.DownloadScripts = True
        Me.CEXWB1.DownloadSounds = True
        Me.CEXWB1.DownloadVideo = True
        Me.CEXWB1.FileDownloadDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments) & "\"
        Me.CEXWB1.Location = New System.Drawing.Point(0, 24)
        Me.CEXWB1.LocationUrl = "about:blank"
        Me.CEXWB1.Name = "CEXWB1"
        Me.CEXWB1.ObjectForScripting = Nothing
        Me.CEXWB1.OffLine = False
        Me.CEXWB1.RegisterAsBrowser = False
        Me.CEXWB1.RegisterAsDropTarget = False
        Me.CEXWB1.RegisterForInternalDragDrop = False
        Me.CEXWB1.ScrollBarsEnabled = True
        Me.CEXWB1.SendSourceOnDocumentCompleteWBEx = False
        Me.CEXWB1.Silent = False
        Me.CEXWB1.Size = New System.Drawing.Size(792, 442)
        Me.CEXWB1.TabIndex = 2
        Me.CEXWB1.Text = "CEXWB1"
        Me.CEXWB1.TextSize = IfacesEnumsStructsClasses.TextSizeWB.Medium
        Me.CEXWB1.UseInternalDownloadManager = True
        Me.CEXWB1.WBDOCDOWNLOADCTLFLAG = 112
        Me.CEXWB1.WBDOCHOSTUIDBLCLK = IfacesEnumsStructsClasses.DOCHOSTUIDBLCLK.Default
        Me.CEXWB1.WBDOCHOSTUIFLAG = 262276
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 466)
        Me.Controls.Add(Me.CEXWB1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form2"
        Me.Text = "Zaltarex"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ControlsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseThisWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CEXWB1 As csExWB.cEXWB
End Class
