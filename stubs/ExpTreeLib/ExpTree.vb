' Stand-in for ExpTreeLib (the Explorer-style folder tree): a tree of this machine's folders, from the
' Desktop and the file system root, with the members and event the program uses.
Imports System.IO
Imports System.Windows.Forms

Namespace ExpTreeLib

    ''' <summary>
    ''' A folder of the tree.
    ''' </summary>
    Public Class CShItem

        Public ReadOnly Property Path As String
        Public ReadOnly Property DisplayName As String

        Public Sub New(ByVal path As String, ByVal displayName As String)
            Me.Path = path
            Me.DisplayName = displayName
        End Sub

        ''' <summary>
        ''' The desktop folder, or the home folder where the machine has no desktop folder.
        ''' </summary>
        Public Shared ReadOnly Property DesktopDirectoryPath As String
            Get
                Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                If Directory.Exists(desktop) Then Return desktop
                Return Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
            End Get
        End Property
    End Class

    Public Class ExpTree
        Inherits UserControl

        Public Enum StartDir
            Desktop
        End Enum

        Private ReadOnly tree As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        Private _startUpDirectory As StartDir
        Private refreshing As Boolean

        Public Event ExpTreeNodeSelected(ByVal SelPath As String, ByVal Item As CShItem)

        ''' <summary>
        ''' AllowFolderRename is stored but never read, so folder names in this tree cannot be
        ''' edited, unlike ExpTreeLib, where setting it lets the user rename a folder in place.
        ''' </summary>
        Public Property AllowFolderRename As Boolean
        Public Property ShowHiddenFolders As Boolean

        Public Sub New()
            Controls.Add(tree)
            AddHandler tree.BeforeExpand, Sub(sender, e) ShowSubfolders(e.Node)
            AddHandler tree.AfterSelect, Sub(sender, e)
                                             If Not refreshing Then RaiseEvent ExpTreeNodeSelected(SelectedItem.Path, SelectedItem)
                                         End Sub
            ShowRoots()
        End Sub

        Public Property ShowLines As Boolean
            Get
                Return tree.ShowLines
            End Get
            Set(ByVal value As Boolean)
                tree.ShowLines = value
            End Set
        End Property

        Public Property ShowRootLines As Boolean
            Get
                Return tree.ShowRootLines
            End Get
            Set(ByVal value As Boolean)
                tree.ShowRootLines = value
            End Set
        End Property

        Public Property StartUpDirectory As StartDir
            Get
                Return _startUpDirectory
            End Get
            Set(ByVal value As StartDir)
                _startUpDirectory = value
                ShowRoots()
            End Set
        End Property

        Public ReadOnly Property SelectedItem As CShItem
            Get
                If tree.SelectedNode Is Nothing Then Return Nothing
                Return New CShItem(CStr(tree.SelectedNode.Tag), tree.SelectedNode.Text)
            End Get
        End Property

        ''' <summary>
        ''' Opens the tree down to a folder, and selects it when asked. False when there is no such folder.
        ''' </summary>
        Public Function ExpandANode(ByVal folder As String, ByVal selectIt As Boolean) As Boolean
            If String.IsNullOrEmpty(folder) OrElse Not Directory.Exists(folder) Then Return False
            Dim node As TreeNode = tree.Nodes(tree.Nodes.Count - 1)
            For Each part As String In Path.GetFullPath(folder).Split(New Char() {Path.DirectorySeparatorChar}, StringSplitOptions.RemoveEmptyEntries)
                ShowSubfolders(node)
                node.Expand()
                node = node.Nodes.Cast(Of TreeNode).FirstOrDefault(Function(child) child.Text = part)
                If node Is Nothing Then Return False
            Next
            If selectIt Then tree.SelectedNode = node
            node.EnsureVisible()
            Return True
        End Function

        ''' <summary>
        ''' Reads the folders again, keeping the selected one.
        ''' </summary>
        Public Shadows Sub Refresh()
            Dim selected As CShItem = SelectedItem
            refreshing = True
            tree.BeginUpdate()
            ShowRoots()
            If selected IsNot Nothing AndAlso ExpandANode(selected.Path, False) Then tree.SelectedNode = FindNode(tree.Nodes, selected.Path)
            tree.EndUpdate()
            refreshing = False
            MyBase.Refresh()
        End Sub

        Private Function FindNode(ByVal nodes As TreeNodeCollection, ByVal folder As String) As TreeNode
            For Each node As TreeNode In nodes
                If CStr(node.Tag) = folder Then Return node
                Dim found As TreeNode = FindNode(node.Nodes, folder)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The Desktop, then the file system's root; the Desktop starts selected.
        ''' </summary>
        Private Sub ShowRoots()
            tree.Nodes.Clear()
            tree.Nodes.Add(NewNode(CShItem.DesktopDirectoryPath, "Desktop"))
            tree.Nodes.Add(NewNode(Path.GetPathRoot(CShItem.DesktopDirectoryPath), Path.GetPathRoot(CShItem.DesktopDirectoryPath)))
            tree.SelectedNode = tree.Nodes(0)
        End Sub

        Private Function NewNode(ByVal folder As String, ByVal text As String) As TreeNode
            Dim node As New TreeNode(text) With {.Tag = folder}
            node.Nodes.Add(New TreeNode())
            Return node
        End Function

        ''' <summary>
        ''' Fills a node with its subfolders the first time it opens.
        ''' </summary>
        Private Sub ShowSubfolders(ByVal node As TreeNode)
            If node.Nodes.Count <> 1 OrElse node.Nodes(0).Tag IsNot Nothing Then Return
            node.Nodes.Clear()
            Try
                For Each folder As String In Directory.GetDirectories(CStr(node.Tag)).OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase)
                    Dim info As New DirectoryInfo(folder)
                    If ShowHiddenFolders OrElse Not (info.Name.StartsWith(".") OrElse info.Attributes.HasFlag(FileAttributes.Hidden)) Then
                        node.Nodes.Add(NewNode(folder, info.Name))
                    End If
                Next
            Catch ex As UnauthorizedAccessException
            Catch ex As IOException
            End Try
        End Sub
    End Class

End Namespace
