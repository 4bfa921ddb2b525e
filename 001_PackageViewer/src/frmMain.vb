Imports System.IO.Packaging

Public Class frmMain
    Dim CurrentPackagePath As String

    ''' <summary>
    ''' Builds the tree from scratch for the file at PackagePath. The package is closed again
    ''' before returning, so the tree keeps only path strings.
    ''' </summary>
    Private Sub LoadPackage(ByVal PackagePath As String)
        'Clear the treeview and load it with the package contents 
        treePackageContents.Nodes.Clear()
        ' Kept so DisplayNodeInfo can reopen the same file, because the package opened here
        ' does not stay open.
        CurrentPackagePath = PackagePath
        Dim _Package As Package = Package.Open(PackagePath, IO.FileMode.Open, IO.FileAccess.Read)
        Try
            ' Takes the text after the last backslash, e.g. "C:\Docs\Report.docx" gives
            ' "Report.docx". With no backslash, -1 + 1 = 0 keeps the whole path.
            Dim NodeName As String = PackagePath.Substring(PackagePath.LastIndexOf("\") + 1)
            'Retreive the package relationships and add them al to the root node 
            Dim RootNode As New TreeNode(NodeName, 0, 0)
            Dim PackageInfo As New NodeInfo(PackagePath, NodeTypeEnum.Package)
            RootNode.Tag = PackageInfo
            'Each part will potentially have children relationships - so each part 
            'is best added via recursion - one part at a time 
            For Each ChildRelationship As PackageRelationship In _Package.GetRelationships
                ' Package-level relationships have "/" as their source, so targets resolve
                ' from the package root.
                Dim ChildPartUri As Uri = PackUriHelper.ResolvePartUri(ChildRelationship.SourceUri, ChildRelationship.TargetUri)
                Dim ChildPart = _Package.GetPart(ChildPartUri)
                ' Image index 1 is the part icon. 0 is the package and 2 is an external link,
                ' in imgList order.
                Dim ChildNode As New TreeNode(ChildPart.Uri.OriginalString, 1, 1)
                Dim PartInfo As New NodeInfo(ChildPart.Uri.OriginalString, NodeTypeEnum.Part, NodeName, ChildRelationship.RelationshipType, ChildPart.ContentType)
                ChildNode.Tag = PartInfo
                PopulateChildPartNode(ChildPart, ChildNode)
                RootNode.Nodes.Add(ChildNode)
            Next
            'Load the tree with the nodes and expand all nodes 
            treePackageContents.Nodes.Add(RootNode)
            treePackageContents.ExpandAll()
        Finally
            If Not _Package Is Nothing Then _Package.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a node for each relationship of part under partNode, recursing into internal
    ''' targets.
    ''' </summary>
    Private Sub PopulateChildPartNode(ByVal part As PackagePart, ByVal partNode As TreeNode)
        For Each ChildRelationship As PackageRelationship In part.GetRelationships 'Get the relationship 
            ' External targets are not parts of this package, so they become leaf nodes and
            ' are never passed to GetPart.
            If ChildRelationship.TargetMode = TargetMode.Internal Then 'If the relationship is internal (not to a package) 
                Dim ChildPartUri As Uri = PackUriHelper.ResolvePartUri(ChildRelationship.SourceUri, ChildRelationship.TargetUri)
                Dim ChildPart As PackagePart = part.Package.GetPart(ChildPartUri)
                ' The node text is the target as written in the relationship, which may be
                ' relative. NodePath gets the resolved URI because DisplayNodeInfo looks the
                ' part up by it.
                Dim NewNode As New TreeNode(ChildRelationship.TargetUri.OriginalString, 1, 1)
                Dim PartInfo As New NodeInfo(ChildPartUri.OriginalString, NodeTypeEnum.Part, part.Uri.OriginalString, ChildRelationship.RelationshipType, ChildPart.ContentType)
                NewNode.Tag = PartInfo 'Add the node info to the node's Tag property 
                partNode.Nodes.Add(NewNode)
                ' Relationships can form a cycle (a slide master and its layouts point at each
                ' other), so a part that is already an ancestor of this node is not expanded again.
                Dim Ancestor As TreeNode = partNode
                Do While Ancestor IsNot Nothing AndAlso CType(Ancestor.Tag, NodeInfo).NodePath <> PartInfo.NodePath
                    Ancestor = Ancestor.Parent
                Loop
                If Ancestor Is Nothing Then PopulateChildPartNode(ChildPart, NewNode)
            Else
                'Add a special node for the external relationship Uri 
                Dim NodeName As String = ChildRelationship.TargetUri.OriginalString.Substring(ChildRelationship.TargetUri.OriginalString.LastIndexOf("\") + 1)
                Dim NewNode As New TreeNode(NodeName, 2, 2)
                Dim PartInfo As New NodeInfo(ChildRelationship.TargetUri.OriginalString, NodeTypeEnum.ExternalRelationship, part.Uri.OriginalString, ChildRelationship.RelationshipType)
                NewNode.Tag = PartInfo 'Add the node info to the node's Tag property 
                partNode.Nodes.Add(NewNode)
            End If
        Next
    End Sub

    Private Sub DisplayNodeInfo(ByVal CurrentNode As NodeInfo)
        'Populate the UI 
        txtCurrentNode.Text = CurrentNode.NodePath
        txtNodeType.Text = CurrentNode.NodeType.ToString
        txtParent.Text = CurrentNode.Parent
        txtRelationship.Text = CurrentNode.RelationshipToParent
        txtContentType.Text = CurrentNode.ContentType

        ' Only parts whose path contains ".xml" are read. Everything else blanks the browser.
        If CurrentNode.NodeType = NodeTypeEnum.Part And CurrentNode.NodePath.Contains(".xml") Then
            Dim _Package As Package = Package.Open(CurrentPackagePath, IO.FileMode.Open, IO.FileAccess.Read)
            Try
                ' Part URIs such as "/word/document.xml" are relative to the package, hence
                ' UriKind.Relative.
                Dim _Part As PackagePart = _Package.GetPart(New Uri(CurrentNode.NodePath, UriKind.Relative))
                Dim sReader As IO.Stream = _Part.GetStream(IO.FileMode.Open, IO.FileAccess.Read)
                Dim _Reader As New IO.StreamReader(sReader)
                ' Every selection writes to this same file name, replacing the previous part's
                ' content.
                Dim Path As String = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache) & "\Temp.xml"
                If IO.File.Exists(Path) = True Then
                    IO.File.Delete(Path)
                End If
                Dim _Writer As IO.StreamWriter = IO.File.CreateText(Path)

                Dim XmlString As String = _Reader.ReadToEnd
                _Writer.Write(XmlString)
                ' Closing flushes the text to disk before the browser is pointed at the file.
                _Writer.Close()

                'show output in WebBrowser 
                WebBrowser.Navigate(Path)

                _Reader.Dispose()
                sReader.Dispose()

                Clipboard.Clear()
                Clipboard.SetText(XmlString)
            Finally
                If Not _Package Is Nothing Then _Package.Close()
            End Try
        Else
            WebBrowser.Navigate("about:blank")
        End If
    End Sub

    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        OpenFileDialog.InitialDirectory = System.Environment.CurrentDirectory
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LoadPackage(OpenFileDialog.FileName)
        End If
    End Sub

    Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        Application.Exit()
    End Sub

    Private Sub mnuWindowsAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWindowsAbout.Click
        MessageBox.Show("Package Viewer Demo Application v1.0", "Package Viewer")
    End Sub

    Private Sub treePackageContents_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles treePackageContents.AfterSelect
        'Display the node information for the newly selected node 
        Dim CurrentNode As NodeInfo = CType(e.Node.Tag, NodeInfo)
        DisplayNodeInfo(CurrentNode)
    End Sub

    Public Enum NodeTypeEnum
        Package
        Part
        ExternalRelationship
    End Enum

    Public Structure NodeInfo
        Public NodePath As String
        Public NodeType As NodeTypeEnum
        Public Parent As String
        Public RelationshipToParent As String
        Public ContentType As String

        Public Sub New(ByVal NodePath As String, ByVal NodeType As NodeTypeEnum, Optional ByVal Parent As String = "", Optional ByVal Relationship As String = "", Optional ByVal ContentType As String = "")
            Me.NodePath = NodePath
            Me.NodeType = NodeType
            Me.Parent = Parent
            RelationshipToParent = Relationship
            Me.ContentType = ContentType
        End Sub
    End Structure
End Class
