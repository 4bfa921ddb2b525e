Imports System.IO
Imports System.IO.Packaging
Imports System.Windows.Forms
Imports Xunit

' Drives the real frmMain through its menu items and tree events, as a user would; needs an X display.
Public Class frmMainTests
    Private Const OfficeDocument As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"
    Private Const Hyperlink As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships/hyperlink"
    Private Const DocumentXml As String = "<document>text</document>"
    Private ReadOnly PackagePath As String = Path.Combine(Path.GetTempPath(), "PackageViewerTests.docx")

    ' /word/document.xml holds an internal relationship to /word/media/image1.png, which points
    ' back at it, and an external hyperlink; /docProps/core.xml is a second top part.
    Public Sub New()
        Using TestPackage As Package = Package.Open(PackagePath, FileMode.Create)
            Dim Document As PackagePart = TestPackage.CreatePart(New Uri("/word/document.xml", UriKind.Relative), "application/xml")
            Using Writer As New StreamWriter(Document.GetStream())
                Writer.Write(DocumentXml)
            End Using
            TestPackage.CreateRelationship(Document.Uri, TargetMode.Internal, OfficeDocument)
            Dim Image As PackagePart = TestPackage.CreatePart(New Uri("/word/media/image1.png", UriKind.Relative), "image/png")
            Image.CreateRelationship(New Uri("../document.xml", UriKind.Relative), TargetMode.Internal, "urn:cycle")
            Document.CreateRelationship(New Uri("media/image1.png", UriKind.Relative), TargetMode.Internal, "urn:image")
            Document.CreateRelationship(New Uri("http://example.com/", UriKind.Absolute), TargetMode.External, Hyperlink)
            TestPackage.CreatePart(New Uri("/docProps/core.xml", UriKind.Relative), "application/xml")
            TestPackage.CreateRelationship(New Uri("/docProps/core.xml", UriKind.Relative), TargetMode.Internal, "urn:core")
        End Using
    End Sub

    ' File > Open Package shows a modal dialog; a timer that ticks inside its loop presses its
    ' Open or Cancel button.
    Private Function OpenPackage() As frmMain
        Dim Form As New frmMain
        Form.Show()
        Form.OpenFileDialog.FileName = PackagePath
        PressDialogButton(Form, True)
        Return Form
    End Function

    Private Sub PressDialogButton(ByVal Form As frmMain, ByVal Accept As Boolean)
        Dim Answerer As New Timer With {.Interval = 200}
        AddHandler Answerer.Tick, Sub()
                                      Answerer.Stop()
                                      Dim Dialog As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                      If Accept Then Dialog.AcceptButton.PerformClick() Else Dialog.CancelButton.PerformClick()
                                  End Sub
        Answerer.Start()
        Form.mnuFileOpen.PerformClick()
    End Sub

    <Fact>
    Public Sub OpenPackageBuildsTheTreeAndCancelKeepsIt()
        Dim Form As frmMain = OpenPackage()
        Dim Root As TreeNode = Form.treePackageContents.Nodes.Cast(Of TreeNode).Single()
        Assert.Equal(frmMain.NodeTypeEnum.Package, CType(Root.Tag, frmMain.NodeInfo).NodeType)
        Assert.Equal({"/word/document.xml", "/docProps/core.xml"}, Root.Nodes.Cast(Of TreeNode).Select(Function(Node) Node.Text))
        Dim Document As frmMain.NodeInfo = Root.Nodes(0).Tag
        Assert.Equal(OfficeDocument, Document.RelationshipToParent)
        Assert.Equal(Root.Text, Document.Parent)

        Dim Image As TreeNode = Root.Nodes(0).Nodes(0)
        Dim ImageInfo As frmMain.NodeInfo = Image.Tag
        Assert.Equal("media/image1.png", Image.Text)
        Assert.Equal("/word/media/image1.png", ImageInfo.NodePath)
        Assert.Equal("/word/document.xml", ImageInfo.Parent)
        Assert.Equal("image/png", ImageInfo.ContentType)
        Assert.Empty(Image.Nodes.Cast(Of TreeNode).Single().Nodes)

        Dim Link As TreeNode = Root.Nodes(0).Nodes(1)
        Dim LinkInfo As frmMain.NodeInfo = Link.Tag
        Assert.Equal(2, Link.ImageIndex)
        Assert.Equal(frmMain.NodeTypeEnum.ExternalRelationship, LinkInfo.NodeType)
        Assert.Equal("http://example.com/", LinkInfo.NodePath)
        Assert.Equal("/word/document.xml", LinkInfo.Parent)
        Assert.True(Link.Parent.IsExpanded)

        PressDialogButton(Form, False)
        Assert.Same(Root, Form.treePackageContents.Nodes.Cast(Of TreeNode).Single())
        Form.Dispose()
    End Sub

    <Fact>
    Public Sub SelectingNodesFillsThePanelAndReadsOnlyXmlParts()
        Dim Form As frmMain = OpenPackage()
        Dim Root As TreeNode = Form.treePackageContents.Nodes(0)
        Dim TempXml As String = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache) & "\Temp.xml"

        Form.treePackageContents.SelectedNode = Root.Nodes(0)
        Assert.Equal({"/word/document.xml", "Part", "application/xml", Root.Text, OfficeDocument},
                     {Form.txtCurrentNode.Text, Form.txtNodeType.Text, Form.txtContentType.Text, Form.txtParent.Text, Form.txtRelationship.Text})
        Assert.Equal(DocumentXml, File.ReadAllText(TempXml))
        Assert.Equal(DocumentXml, Clipboard.GetText())

        File.Delete(TempXml)
        Form.treePackageContents.SelectedNode = Root
        Assert.Equal({PackagePath, "Package", ""}, {Form.txtCurrentNode.Text, Form.txtNodeType.Text, Form.txtParent.Text})
        Form.treePackageContents.SelectedNode = Root.Nodes(0).Nodes(0)
        Assert.Equal("image/png", Form.txtContentType.Text)
        Form.treePackageContents.SelectedNode = Root.Nodes(0).Nodes(1)
        Assert.Equal({"ExternalRelationship", "/word/document.xml", Hyperlink}, {Form.txtNodeType.Text, Form.txtParent.Text, Form.txtRelationship.Text})
        Assert.False(File.Exists(TempXml))
        Form.Dispose()
    End Sub

    <Fact>
    Public Sub ExitEndsTheMessageLoop()
        Dim Form As New frmMain
        AddHandler Form.Shown, Sub() Form.mnuFileExit.PerformClick()
        Application.Run(Form)
        Assert.True(Form.IsDisposed)
    End Sub
End Class
