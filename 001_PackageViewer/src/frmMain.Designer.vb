<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mainContainer = New System.Windows.Forms.SplitContainer
        Me.panelTopRightPadding = New System.Windows.Forms.Panel
        Me.treePackageContents = New System.Windows.Forms.TreeView
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.WebBrowser = New System.Windows.Forms.WebBrowser
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtContentType = New System.Windows.Forms.TextBox
        Me.txtNodeType = New System.Windows.Forms.TextBox
        Me.txtCurrentNode = New System.Windows.Forms.TextBox
        Me.lblNodeType = New System.Windows.Forms.Label
        Me.lblCurrentNode = New System.Windows.Forms.Label
        Me.lblPaneDescription = New System.Windows.Forms.Label
        Me.txtRelationship = New System.Windows.Forms.TextBox
        Me.lblRelationship = New System.Windows.Forms.Label
        Me.txtParent = New System.Windows.Forms.TextBox
        Me.lblParent = New System.Windows.Forms.Label
        Me.lblContentType = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileItemSep1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWindows = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWindowsAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mainContainer.Panel1.SuspendLayout()
        Me.mainContainer.Panel2.SuspendLayout()
        Me.mainContainer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainContainer
        '
        Me.mainContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainContainer.Location = New System.Drawing.Point(0, 0)
        Me.mainContainer.Name = "mainContainer"
        '
        'mainContainer.Panel1
        '
        Me.mainContainer.Panel1.BackColor = System.Drawing.Color.Silver
        Me.mainContainer.Panel1.Controls.Add(Me.panelTopRightPadding)
        Me.mainContainer.Panel1.Controls.Add(Me.treePackageContents)
        '
        'mainContainer.Panel2
        '
        Me.mainContainer.Panel2.Controls.Add(Me.WebBrowser)
        Me.mainContainer.Panel2.Controls.Add(Me.Panel1)
        Me.mainContainer.Size = New System.Drawing.Size(867, 451)
        Me.mainContainer.SplitterDistance = 275
        Me.mainContainer.TabIndex = 0
        '
        'panelTopRightPadding
        '
        Me.panelTopRightPadding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelTopRightPadding.Location = New System.Drawing.Point(0, 0)
        Me.panelTopRightPadding.Name = "panelTopRightPadding"
        Me.panelTopRightPadding.Size = New System.Drawing.Size(279, 24)
        Me.panelTopRightPadding.TabIndex = 1
        '
        'treePackageContents
        '
        Me.treePackageContents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treePackageContents.ImageIndex = 0
        Me.treePackageContents.ImageList = Me.imgList
        Me.treePackageContents.Location = New System.Drawing.Point(0, 27)
        Me.treePackageContents.Name = "treePackageContents"
        Me.treePackageContents.SelectedImageIndex = 0
        Me.treePackageContents.Size = New System.Drawing.Size(272, 424)
        Me.treePackageContents.TabIndex = 0
        '
        'imgList
        '
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList.Images.SetKeyName(0, "ICZIP.GIF")
        Me.imgList.Images.SetKeyName(1, "icc16.gif")
        Me.imgList.Images.SetKeyName(2, "DOCLINK.GIF")
        '
        'WebBrowser
        '
        Me.WebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser.Location = New System.Drawing.Point(0, 153)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(588, 298)
        Me.WebBrowser.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtContentType)
        Me.Panel1.Controls.Add(Me.txtNodeType)
        Me.Panel1.Controls.Add(Me.txtCurrentNode)
        Me.Panel1.Controls.Add(Me.lblNodeType)
        Me.Panel1.Controls.Add(Me.lblCurrentNode)
        Me.Panel1.Controls.Add(Me.lblPaneDescription)
        Me.Panel1.Controls.Add(Me.txtRelationship)
        Me.Panel1.Controls.Add(Me.lblRelationship)
        Me.Panel1.Controls.Add(Me.txtParent)
        Me.Panel1.Controls.Add(Me.lblParent)
        Me.Panel1.Controls.Add(Me.lblContentType)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(588, 153)
        Me.Panel1.TabIndex = 0
        '
        'txtContentType
        '
        Me.txtContentType.BackColor = System.Drawing.Color.White
        Me.txtContentType.Location = New System.Drawing.Point(82, 88)
        Me.txtContentType.Name = "txtContentType"
        Me.txtContentType.ReadOnly = True
        Me.txtContentType.Size = New System.Drawing.Size(500, 20)
        Me.txtContentType.TabIndex = 31
        '
        'txtNodeType
        '
        Me.txtNodeType.BackColor = System.Drawing.Color.White
        Me.txtNodeType.Location = New System.Drawing.Point(82, 69)
        Me.txtNodeType.Name = "txtNodeType"
        Me.txtNodeType.ReadOnly = True
        Me.txtNodeType.Size = New System.Drawing.Size(500, 20)
        Me.txtNodeType.TabIndex = 30
        '
        'txtCurrentNode
        '
        Me.txtCurrentNode.BackColor = System.Drawing.Color.White
        Me.txtCurrentNode.Location = New System.Drawing.Point(82, 50)
        Me.txtCurrentNode.Name = "txtCurrentNode"
        Me.txtCurrentNode.ReadOnly = True
        Me.txtCurrentNode.Size = New System.Drawing.Size(500, 20)
        Me.txtCurrentNode.TabIndex = 29
        '
        'lblNodeType
        '
        Me.lblNodeType.AutoSize = True
        Me.lblNodeType.Location = New System.Drawing.Point(7, 73)
        Me.lblNodeType.Name = "lblNodeType"
        Me.lblNodeType.Size = New System.Drawing.Size(63, 13)
        Me.lblNodeType.TabIndex = 25
        Me.lblNodeType.Text = "Node Type:"
        '
        'lblCurrentNode
        '
        Me.lblCurrentNode.AutoSize = True
        Me.lblCurrentNode.Location = New System.Drawing.Point(6, 54)
        Me.lblCurrentNode.Name = "lblCurrentNode"
        Me.lblCurrentNode.Size = New System.Drawing.Size(73, 13)
        Me.lblCurrentNode.TabIndex = 24
        Me.lblCurrentNode.Text = "Current Node:"
        '
        'lblPaneDescription
        '
        Me.lblPaneDescription.AutoSize = True
        Me.lblPaneDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaneDescription.Location = New System.Drawing.Point(3, 27)
        Me.lblPaneDescription.Name = "lblPaneDescription"
        Me.lblPaneDescription.Size = New System.Drawing.Size(213, 20)
        Me.lblPaneDescription.TabIndex = 23
        Me.lblPaneDescription.Text = "Current Node Information"
        '
        'txtRelationship
        '
        Me.txtRelationship.BackColor = System.Drawing.Color.White
        Me.txtRelationship.Location = New System.Drawing.Point(82, 126)
        Me.txtRelationship.Name = "txtRelationship"
        Me.txtRelationship.ReadOnly = True
        Me.txtRelationship.Size = New System.Drawing.Size(500, 20)
        Me.txtRelationship.TabIndex = 33
        '
        'lblRelationship
        '
        Me.lblRelationship.AutoSize = True
        Me.lblRelationship.Location = New System.Drawing.Point(6, 130)
        Me.lblRelationship.Name = "lblRelationship"
        Me.lblRelationship.Size = New System.Drawing.Size(68, 13)
        Me.lblRelationship.TabIndex = 28
        Me.lblRelationship.Text = "Relationship:"
        '
        'txtParent
        '
        Me.txtParent.BackColor = System.Drawing.Color.White
        Me.txtParent.Location = New System.Drawing.Point(82, 108)
        Me.txtParent.Name = "txtParent"
        Me.txtParent.ReadOnly = True
        Me.txtParent.Size = New System.Drawing.Size(500, 20)
        Me.txtParent.TabIndex = 32
        '
        'lblParent
        '
        Me.lblParent.AutoSize = True
        Me.lblParent.Location = New System.Drawing.Point(7, 111)
        Me.lblParent.Name = "lblParent"
        Me.lblParent.Size = New System.Drawing.Size(41, 13)
        Me.lblParent.TabIndex = 27
        Me.lblParent.Text = "Parent:"
        '
        'lblContentType
        '
        Me.lblContentType.AutoSize = True
        Me.lblContentType.Location = New System.Drawing.Point(7, 92)
        Me.lblContentType.Name = "lblContentType"
        Me.lblContentType.Size = New System.Drawing.Size(74, 13)
        Me.lblContentType.TabIndex = 26
        Me.lblContentType.Text = "Content Type:"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Word Documents (*.docx)|*.docx|Excel Workbooks (*.xlsx)|*.xlsx|PowerPoint Slide De" & _
            "ck (*.pptx)|*.pptx"
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuWindows})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(867, 24)
        Me.mnuMain.TabIndex = 2
        Me.mnuMain.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileItemSep1, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(35, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileOpen.Size = New System.Drawing.Size(194, 22)
        Me.mnuFileOpen.Text = "&Open Package"
        '
        'mnuFileItemSep1
        '
        Me.mnuFileItemSep1.Name = "mnuFileItemSep1"
        Me.mnuFileItemSep1.Size = New System.Drawing.Size(191, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(194, 22)
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuWindows
        '
        Me.mnuWindows.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuWindowsAbout})
        Me.mnuWindows.Name = "mnuWindows"
        Me.mnuWindows.Size = New System.Drawing.Size(62, 20)
        Me.mnuWindows.Text = "&Windows"
        '
        'mnuWindowsAbout
        '
        Me.mnuWindowsAbout.Name = "mnuWindowsAbout"
        Me.mnuWindowsAbout.Size = New System.Drawing.Size(114, 22)
        Me.mnuWindowsAbout.Text = "&About"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(867, 451)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.mainContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Package Viewer - Office Open XML File Formats Demo"
        Me.mainContainer.Panel1.ResumeLayout(False)
        Me.mainContainer.Panel2.ResumeLayout(False)
        Me.mainContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mainContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents treePackageContents As System.Windows.Forms.TreeView
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileItemSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindowsAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panelTopRightPadding As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtContentType As System.Windows.Forms.TextBox
    Friend WithEvents txtNodeType As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrentNode As System.Windows.Forms.TextBox
    Friend WithEvents lblNodeType As System.Windows.Forms.Label
    Friend WithEvents lblCurrentNode As System.Windows.Forms.Label
    Friend WithEvents lblPaneDescription As System.Windows.Forms.Label
    Friend WithEvents txtRelationship As System.Windows.Forms.TextBox
    Friend WithEvents lblRelationship As System.Windows.Forms.Label
    Friend WithEvents txtParent As System.Windows.Forms.TextBox
    Friend WithEvents lblParent As System.Windows.Forms.Label
    Friend WithEvents lblContentType As System.Windows.Forms.Label

End Class
