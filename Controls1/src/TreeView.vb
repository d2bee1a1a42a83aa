' Extends the Windows Forms tree view with a run-time layout editor (Editable) that moves and
' resizes the control by mouse, a multi-selection mode that cancels the base selection and keeps
' its own list and highlight colours, keyboard node commands gated by the Allow flags and reported
' through the Node events, a lazily filled file-system mode, and XML load and save. Selection
' state in oSelectedNode and aoSelectedNodes is shared by the mouse, keyboard and Select helpers,
' while tMode steers Refresh, OnBeforeExpand and dragging. OnMouseMove must run before
' OnMouseDown, because its edge flags decide resize versus move. Most failures are caught and only
' their message is kept in LastError.
Imports System.ComponentModel
Imports System.Drawing.Design

<ToolboxBitmap(GetType(TreeView), "TreeView.png")> _
Partial Public Class TreeView
    Inherits System.Windows.Forms.TreeView

#Region "Enumerations"

    Public Enum eKeyType
        None
        GUID
        FullPath
    End Enum

    ''' <summary>
    ''' Normal leaves nodes to the caller; any other value makes Refresh build drive or BasePath
    ''' roots and OnBeforeExpand read folders from disk. Directory lists folders only, and its
    ''' expand glyphs ignore files. File, ADS and FileADS also list files; ADS and FileADS add "name
    ''' | stream" nodes for alternate data streams, and ADS keeps only files that have at least one.
    ''' Only File turns dragged nodes into a file-drop list.
    ''' </summary>
    Public Enum eTreeMode As Integer
        Normal = 0
        Directory = 1
        File = 2
        ADS = 3 ' Alternate Data Streams
        FileADS = 4
    End Enum

#End Region

#Region "Structures"

    ''' <summary>
    ''' Receives the result of SHGetFileInfo in GetIcon. The two strings are inline character
    ''' buffers of fixed size, 260 and 80 characters, so the marshalled size passed as cbFileInfo
    ''' matches what the shell writes; only hIcon is read afterwards.
    ''' </summary>
    Private Structure SHFILEINFO
        Dim hIcon As IntPtr ' : icon 
        Dim iIcon As Int32 ' : icon index 
        Dim dwAttributes As Integer ' : SFGAO_ flags 
        <System.Runtime.InteropServices.MarshalAs( _
        System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
        SizeConst:=260)> _
        Dim szDisplayName As String
        <System.Runtime.InteropServices.MarshalAs( _
        System.Runtime.InteropServices.UnmanagedType.ByValTStr, _
        SizeConst:=80)> _
        Dim szTypeName As String
    End Structure

    ''' <summary>
    ''' Header that BackupRead returns ahead of each stream of a file or folder. ListADS reads
    ''' exactly its marshalled size, five Integers or 20 bytes, then reads StreamNameSize bytes of
    ''' name separately; StreamSizeLow and StreamSizeHigh are the two 32-bit halves of the stream
    ''' length.
    ''' </summary>
    Private Structure WIN32_STREAM_ID
        Dim StreamID As Integer
        Dim StreamAttributes As Integer
        Dim StreamSizeLow As Integer
        Dim StreamSizeHigh As Integer
        Dim StreamNameSize As Integer
    End Structure

#End Region

#Region "Constants"

    ''' <summary>
    ''' Flags for SHGetFileInfo: ICON asks for an icon handle, SMALLICON or LARGEICON picks the
    ''' size, and USEFILEATTRIBUTES lets the shell choose the icon from the name instead of opening
    ''' the item.
    ''' </summary>
    Private Const SHGFI_ICON As UInteger = &H100
    Private Const SHGFI_SMALLICON As UInteger = &H1
    Private Const SHGFI_LARGEICON As UInteger = &H0
    Private Const SHGFI_USEFILEATTRIBUTES As UInteger = &H10
    ''' <summary>
    ''' Arguments for CreateFile in ListADS. Backup semantics lets folders be opened as well as
    ''' files, which ListADS needs because it is called on drive and folder paths too; read access
    ''' with read sharing is enough for BackupRead.
    ''' </summary>
    Private Const FILE_FLAG_BACKUP_SEMANTICS As Integer = &H2000000
    Private Const FILE_SHARE_READ As Integer = &H1
    Private Const GENERIC_READ As UInteger = &H80000000UI
    Private Const OPEN_EXISTING As UInteger = 3
    ''' <summary>
    ''' Compared with the CreateFile handle converted to Int32; a failed open makes ListADS return
    ''' an empty list.
    ''' </summary>
    Private Const INVALID_HANDLE_VALUE As Integer = -1

#End Region

#Region "Events"

    ''' <summary>
    ''' Node command notifications, all raised with Me as sender. NodeCopy fires for Ctrl+C and also
    ''' for Ctrl+X before the node is removed; NodePaste fires before the clone is added, so
    ''' handlers still see the target without it; NodeDelete fires after the removal step with the
    ''' node that was selected.
    ''' </summary>
    Public Event NodeCopy(ByRef oSender As Object, ByVal oTreeNode As System.Windows.Forms.TreeNode)
    Public Event NodePaste(ByRef oSender As Object, ByVal oTreeNodeParent As System.Windows.Forms.TreeNode, ByVal oTreeNode As System.Windows.Forms.TreeNode)
    Public Event NodeDelete(ByRef oSender As Object, ByVal oTreeNode As System.Windows.Forms.TreeNode)
    ''' <summary>
    ''' NodeBeginRename fires after BeginEdit from F2 or a double-click, and NodeEndRename from
    ''' OnAfterLabelEdit. NodeNew passes the parent, which can be Nothing, and the new node.
    ''' </summary>
    Public Event NodeBeginRename(ByRef oSender As Object, ByVal oTreeNode As System.Windows.Forms.TreeNode)
    Public Event NodeEndRename(ByRef oSender As Object, ByVal oTreeNode As System.Windows.Forms.TreeNode)
    Public Event NodeNew(ByRef oSender As Object, ByVal oTreeNodeParent As System.Windows.Forms.TreeNode, ByVal oTreeNode As System.Windows.Forms.TreeNode)

#End Region

#Region "Properties"

#Region "Behavior"

    ''' <summary>
    ''' The text lives in the ttToolTip component rather than a field. The first assignment applies
    ''' only if the tooltip is still empty, so text already present when this setter first runs is
    ''' kept; every later assignment applies.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ToolTipText() As String
        Get
            Return ttToolTip.GetToolTip(Me)
        End Get
        Set(ByVal value As String)
            If bFirst = False OrElse String.IsNullOrEmpty(ttToolTip.GetToolTip(Me)) Then
                ttToolTip.SetToolTip(Me, value)

            End If
            bFirst = False
        End Set
    End Property

    ''' <summary>
    ''' Stored per control in the hpHelp component rather than in a field; HelpString and
    ''' HelpNamespace also switch it as they change.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property ShowHelp() As Boolean
        Get
            Return hpHelp.GetShowHelp(Me)
        End Get
        Set(ByVal value As Boolean)
            hpHelp.SetShowHelp(Me, value)
        End Set
    End Property

    ''' <summary>
    ''' ShowHelp is switched off only when the new string and HelpNamespace are both empty; for
    ''' example an empty HelpString while HelpNamespace holds a file name leaves ShowHelp True.
    ''' ShowHelp is set before the string is stored.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpString() As String
        Get
            Return hpHelp.GetHelpString(Me)
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(HelpNamespace) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.SetHelpString(Me, value)
        End Set
    End Property

    ''' <summary>
    ''' Same rule from the other side: ShowHelp turns off only when the new namespace and HelpString
    ''' are both empty. The namespace is a property of the hpHelp component itself, not stored per
    ''' control like HelpString.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpNamespace() As String
        Get
            Return hpHelp.HelpNamespace
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(HelpString) Then
                ShowHelp = False
            Else
                ShowHelp = True
            End If
            hpHelp.HelpNamespace = value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpNavigator() As System.Windows.Forms.HelpNavigator
        Get
            Return hpHelp.GetHelpNavigator(Me)
        End Get
        Set(ByVal value As System.Windows.Forms.HelpNavigator)
            hpHelp.SetHelpNavigator(Me, value)
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property HelpKeyword() As String
        Get
            Return hpHelp.GetHelpKeyword(Me)
        End Get
        Set(ByVal value As String)
            hpHelp.SetHelpKeyword(Me, value)
        End Set
    End Property

    ''' <summary>
    ''' Lets the first ToolTipText assignment yield to text already on the tooltip; that first
    ''' assignment clears it.
    ''' </summary>
    Private bFirst As Boolean = True

    ''' <summary>
    ''' Current browsing mode, read by Refresh, OnBeforeExpand, OnItemDrag, OnDragEnter, OnDragDrop
    ''' and the directory readers.
    ''' </summary>
    Private tMode As eTreeMode
    ''' <summary>
    ''' Every assignment, even of the same value, clears all nodes and calls Refresh, which rebuilds
    ''' drive or BasePath roots in any mode but Normal. Set BasePath before the mode, or call
    ''' Refresh again after changing it; in Normal mode the tree is simply left empty.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property TreeViewMode As eTreeMode
        Get
            Return tMode
        End Get
        Set(ByVal value As eTreeMode)
            tMode = value
            Nodes.Clear()
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Turning it on restarts the list with the base control's current selection; SelectedNode
    ''' still returns MyBase.SelectedNode here because bMultiselect changes last. Before that, with
    ''' no anchor, ToggleNode makes TopNode the anchor and colours it. Turning it off leaves the
    ''' list and node colours as they are.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Multiselect() As Boolean
        Get
            Return bMultiselect
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                If oSelectedNode Is Nothing AndAlso TopNode IsNot Nothing Then
                    ToggleNode(TopNode, True)
                End If
                aoSelectedNodes.Clear()
                If SelectedNode IsNot Nothing Then aoSelectedNodes.Add(SelectedNode)
            End If
            bMultiselect = value
        End Set
    End Property
    Private bMultiselect As Boolean = False

    ''' <summary>
    ''' Message of the last exception passed to HandleException; nothing here resets it, so a later
    ''' success does not clear an earlier error.
    ''' </summary>
    Private sLastError As String = ""
    Public ReadOnly Property LastError() As String
        Get
            Return sLastError
        End Get
    End Property

    ''' <summary>
    ''' Nodes highlighted in multi-selection mode, each at most once, in the order ToggleNode added
    ''' them. Each constructor creates it; SelectedNodes and ToggleNode use it without a null check.
    ''' </summary>
    Private aoSelectedNodes As System.Collections.Generic.List(Of System.Windows.Forms.TreeNode) = Nothing
    ''' <summary>
    ''' The getter returns the internal list itself, so a caller's edits change selection state
    ''' without recolouring nodes. Outside multi-selection the list is refilled on each read with
    ''' the base selection, giving one Nothing entry when nothing is selected. The setter highlights
    ''' each node given, leaving the last as anchor; in single mode it takes the first item, and an
    ''' empty or Nothing list clears the selection through the caught exception.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedNodes() As System.Collections.Generic.List(Of System.Windows.Forms.TreeNode)
        Get
            If bMultiselect Then
                Return aoSelectedNodes
            Else
                aoSelectedNodes.Clear()
                aoSelectedNodes.Add(SelectedNode)
                Return aoSelectedNodes
            End If
        End Get
        Set(ByVal value As System.Collections.Generic.List(Of System.Windows.Forms.TreeNode))
            If bMultiselect Then
                ClearSelectedNodes()
                If value IsNot Nothing Then
                    For Each oTreeNode As System.Windows.Forms.TreeNode In value
                        ToggleNode(oTreeNode, True)
                    Next
                End If
            Else
                Try
                    SelectedNode = value(0)
                Catch
                    SelectedNode = Nothing
                End Try
            End If
        End Set
    End Property
    ''' <summary>
    ''' Shadows the base property, so code holding a base TreeView reference still reaches the
    ''' native selection. In multi-selection the getter returns the anchor, and the setter clears
    ''' every highlight and then passes the node to SelectNode, which toggles it on because the
    ''' anchor was just cleared.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Shadows Property SelectedNode() As System.Windows.Forms.TreeNode
        Get
            If bMultiselect Then
                Return oSelectedNode
            Else
                Return MyBase.SelectedNode
            End If
        End Get
        Set(ByVal value As System.Windows.Forms.TreeNode)
            If bMultiselect Then
                ClearSelectedNodes()
                If value IsNot Nothing Then
                    SelectNode(value)
                End If
            Else
                MyBase.SelectedNode = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Node kept by Ctrl+C or Ctrl+X for later pastes. It is a reference to the live node, cloned
    ''' only when pasted, so changes made to it before a paste appear in the copy.
    ''' </summary>
    Private oBackupNode As System.Windows.Forms.TreeNode
#Region "Permission"

    ''' <summary>
    ''' Text given to nodes made by Insert and Shift+Insert; the constructors set it to "New".
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property NewNodeName() As String
        Get
            Return _NewNodeName
        End Get
        Set(ByVal value As String)
            _NewNodeName = value
        End Set
    End Property
    Private _NewNodeName As String

#Region "Delete"

    ''' <summary>
    ''' Anchor of the multi-selection: the last node ToggleNode switched on, the start of Shift
    ''' ranges and the node keyboard navigation moves from. ClearSelectedNodes sets it to Nothing.
    ''' </summary>
    Private oSelectedNode As System.Windows.Forms.TreeNode
    ''' <summary>
    ''' Each Allow flag without "End" has a partner with "End" that applies only to nodes with no
    ''' descendants; the property setters keep each pair exclusive.
    ''' </summary>
    Private bAllowUserRenameNode As Boolean = False
    Private bAllowUserRenameEndNode As Boolean = False
    Private bAllowUserNewNode As Boolean = False
    Private bAllowUserNewEndNode As Boolean = False
    Private bAllowUserDeleteNode As Boolean = False
    Private bAllowUserDeleteEndNode As Boolean = False
    Private bAllowUserCopyPasteNode As Boolean = False
    Private bAllowUserCopyPasteEndNode As Boolean = False
    ''' <summary>
    ''' Enables Delete without Shift for any selected node. Assigning either flag of the pair, False
    ''' included, clears the other: after AllowUserDeleteNode = True, assigning
    ''' AllowUserDeleteEndNode = False turns both off.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserDeleteNode() As Boolean
        Get
            Return bAllowUserDeleteNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserDeleteNode = value
            If bAllowUserDeleteEndNode = True Then
                bAllowUserDeleteEndNode = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Leaf-only variant of Delete: OnKeyDown checks GetNodeCount(True) = 0 before removing.
    ''' Assigning it clears AllowUserDeleteNode.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserDeleteEndNode() As Boolean
        Get
            Return bAllowUserDeleteEndNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserDeleteEndNode = value
            If bAllowUserDeleteNode = True Then
                bAllowUserDeleteNode = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decides what Delete or Ctrl+X does to a root node that is the only root: without this flag
    ''' it stays, with it the whole tree is cleared. A root with siblings, or any child node, is
    ''' removed regardless.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserDeleteLastNode() As Boolean
        Get
            Return _AllowUserDeleteLastNode
        End Get
        Set(ByVal value As Boolean)
            _AllowUserDeleteLastNode = value
        End Set
    End Property
    Private _AllowUserDeleteLastNode As Boolean
    ''' <summary>
    ''' Enables Shift+Delete, which removes every child of the selected node and raises NodeDelete
    ''' for each.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserDeleteSubNodes() As Boolean
        Get
            Return _AllowUserDeleteSubNodes
        End Get
        Set(ByVal value As Boolean)
            _AllowUserDeleteSubNodes = value
        End Set
    End Property
    Private _AllowUserDeleteSubNodes As Boolean

#End Region

#Region "Copy and Paste"

    ''' <summary>
    ''' Enables Ctrl+C and Ctrl+V for any node; assigning it clears AllowUserCopyPasteEndNode, as
    ''' with the other pairs.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserCopyPasteNode() As Boolean
        Get
            Return bAllowUserCopyPasteNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserCopyPasteNode = value
            If bAllowUserCopyPasteEndNode = True Then
                bAllowUserCopyPasteEndNode = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ctrl+C and Ctrl+V act only when the selected node has no descendants, so both the copied
    ''' node and the paste target must be leaves.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserCopyPasteEndNode() As Boolean
        Get
            Return bAllowUserCopyPasteEndNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserCopyPasteEndNode = value
            If bAllowUserCopyPasteNode = True Then
                bAllowUserCopyPasteNode = False
            End If
        End Set
    End Property
    Private bAllowUserCutNode As Boolean = False
    Private bAllowUserCutEndNode As Boolean = False
    ''' <summary>
    ''' Enables Ctrl+X: the node is kept for pasting and removed with the same selection rules as
    ''' Delete. Assigning it clears AllowUserCutEndNode.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserCutNode() As Boolean
        Get
            Return bAllowUserCutNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserCutNode = value
            If bAllowUserCutEndNode = True Then
                bAllowUserCutEndNode = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ctrl+X only for nodes with no descendants; assigning it clears AllowUserCutNode.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserCutEndNode() As Boolean
        Get
            Return bAllowUserCutEndNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserCutEndNode = value
            If bAllowUserCutNode = True Then
                bAllowUserCutNode = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Enables Shift+V, which pastes clones of the children of the kept node, not the node itself,
    ''' under the selected node with one NodePaste per child.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserPasteSubNode() As Boolean
        Get
            Return _AllowUserPasteSubNode
        End Get
        Set(ByVal value As Boolean)
            _AllowUserPasteSubNode = value
        End Set
    End Property
    Private _AllowUserPasteSubNode As Boolean

#End Region

#Region "Rename"

    ''' <summary>
    ''' Enables F2 and double-click renaming of any node; assigning it clears
    ''' AllowUserRenameEndNode.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserRenameNode() As Boolean
        Get
            Return bAllowUserRenameNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserRenameNode = value
            If bAllowUserRenameEndNode = True Then
                bAllowUserRenameEndNode = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Renaming is offered only for nodes with no children; assigning it clears
    ''' AllowUserRenameNode.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserRenameEndNode() As Boolean
        Get
            Return bAllowUserRenameEndNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserRenameEndNode = value
            If bAllowUserRenameNode = True Then
                bAllowUserRenameNode = False
            End If
        End Set
    End Property

#End Region

#Region "New Node"

    ''' <summary>
    ''' Enables Insert without Shift, adding a child named NewNodeName under the selection, or a
    ''' root node when nothing is selected. Assigning it clears AllowUserNewEndSubNode.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserNewSubNode() As Boolean
        Get
            Return bAllowUserNewNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserNewNode = value
            If bAllowUserNewEndNode = True Then
                bAllowUserNewEndNode = False
            End If
        End Set
    End Property
    ''' <summary>
    ''' Insert adds a child only when the selected node has no descendants, or a root node when
    ''' nothing is selected. Assigning it clears AllowUserNewSubNode.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserNewEndSubNode() As Boolean
        Get
            Return bAllowUserNewEndNode
        End Get
        Set(ByVal value As Boolean)
            bAllowUserNewEndNode = value
            If bAllowUserNewNode = True Then
                bAllowUserNewNode = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Enables Shift+Insert, which adds a sibling of the selection; for a root selection the Parent
    ''' access fails and the node is added at root level instead.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserNewNode() As Boolean
        Get
            Return _AllowUserNewNode
        End Get
        Set(ByVal value As Boolean)
            _AllowUserNewNode = value
        End Set
    End Property
    Private _AllowUserNewNode As Boolean

#End Region

#Region "Move Node"

    ''' <summary>
    ''' Enables Shift+Up, Shift+Down and Shift+Left; AllowUserMoveUpDownNode enables only the first
    ''' two.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserMoveNode() As Boolean
        Get
            Return _AllowUserMoveNode
        End Get
        Set(ByVal value As Boolean)
            _AllowUserMoveNode = value
        End Set
    End Property
    Private _AllowUserMoveNode As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property AllowUserMoveUpDownNode() As Boolean
        Get
            Return _AllowUserMoveUpDownNode
        End Get
        Set(ByVal value As Boolean)
            _AllowUserMoveUpDownNode = value
        End Set
    End Property
    Private _AllowUserMoveUpDownNode As Boolean

#End Region

#End Region

#Region "Paths and Filters"

    ''' <summary>
    ''' Reads and writes the base selection, not the multi-selection anchor, as node texts joined by
    ''' PathSeparator.
    ''' </summary>
    <DefaultValue("")> _
    Public Property SelectedPath() As String
        Get
            If MyBase.SelectedNode Is Nothing Then
                Return String.Empty
            Else
                Return MyBase.SelectedNode.FullPath
            End If
        End Get
        Set(ByVal sPath As String)
            If String.IsNullOrEmpty(sPath) Then
                MyBase.SelectedNode = Nothing
            Else
                ' Each segment is looked up among the children of the last match, the first Text
                ' match winning. For "Root\Child" with separator "\", Root is found in Nodes and
                ' Child among Root's children.
                Dim aSplits As String() = sPath.Split(PathSeparator)
                Dim oBase As TreeNodeCollection = Nothing
                Dim oFound As TreeNode = Nothing
                For Each s As String In aSplits
                    If oBase Is Nothing Then
                        oBase = Me.Nodes
                    Else
                        If oFound IsNot Nothing Then
                            oBase = oFound.Nodes
                        End If
                    End If
                    For Each o As TreeNode In oBase
                        If o.Text = s Then
                            oFound = o
                            Exit For
                        End If
                    Next
                Next
                ' A missing segment leaves oFound unchanged and the next segment is searched in
                ' the same children, so only this FullPath comparison rejects a path such as
                ' "Root\X\Child" when X does not exist.
                If oFound IsNot Nothing AndAlso sPath = oFound.FullPath Then
                    MyBase.SelectedNode = oFound
                Else
                    Throw New ArgumentOutOfRangeException("SelectedPath", sPath, "SelectedPath not found")
                End If
            End If
        End Set
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property KeyType() As eKeyType
        Get
            Return _KeyType
        End Get
        Set(ByVal value As eKeyType)
            _KeyType = value
        End Set
    End Property
    Private _KeyType As eKeyType

    ''' <summary>
    ''' When set, RefreshDrives shows one root for this folder, named after its last folder and
    ''' tagged with the full path, instead of one root per drive. It is read only when the tree is
    ''' refreshed.
    ''' </summary>
    <DefaultValue("")> _
    Public Property BasePath() As String
        Get
            Return _BasePath
        End Get
        Set(ByVal value As String)
            _BasePath = value
        End Set
    End Property
    Private _BasePath As String

    ''' <summary>
    ''' Lower-cased extensions parsed from FileFilter, used as both key and value. Read_Directory
    ''' looks up each file's lower-cased extension with its dot, so entries must look like ".txt".
    ''' </summary>
    Private dicFileFilter As New System.Collections.Generic.Dictionary(Of String, String)
    Private sFileFilter As String = ""
    ''' <summary>
    ''' Split on "|": ".TXT|.Log" yields ".txt" and ".log". A repeated entry makes Add throw, and
    ''' the caught exception drops it and every entry after it, so ".txt|.txt|.log" keeps only
    ''' ".txt". An empty or Nothing value lets Read_Directory show every file.
    ''' </summary>
    <DefaultValue("")> _
    Public Property FileFilter() As String
        Get
            Return sFileFilter
        End Get
        Set(ByVal value As String)
            dicFileFilter.Clear()
            sFileFilter = value
            Try
                Dim sFilters As String() = sFileFilter.Split("|")
                For Each s As String In sFilters
                    dicFileFilter.Add(s.ToLower, s.ToLower)
                Next
            Catch

            End Try
        End Set
    End Property

#End Region

#Region "Edit Controls"

    ''' <summary>
    ''' Mouse edit state shared by OnMouseDown, OnMouseMove and OnMouseUp: the cursor to restore
    ''' after a move, the press point in client coordinates, and whether a move or a resize is in
    ''' progress.
    ''' </summary>
    Private oCursorStore As Cursor
    Private oCursorOffset As Point
    Private bMoving As Boolean = False
    Private bResizing As Boolean = False
    ''' <summary>
    ''' When True, only the left and right edges act as resize handles.
    ''' </summary>
    Private bLeftRightOnly As Boolean = False
    ''' <summary>
    ''' Set on each hover in OnMouseMove and read by OnMouseDown to choose between resizing and
    ''' moving; oActualSize keeps the size at the press for right and bottom resizing.
    ''' </summary>
    Private bLeftEdge As Boolean = False
    Private bRightEdge As Boolean = False
    Private bTopEdge As Boolean = False
    Private bBottomEdge As Boolean = False
    Private oActualSize As Size

    Private bEditable As Boolean = False
    ''' <summary>
    ''' Assigning it ends any move or resize and restores the stored cursor. While True the
    ''' background is LightBlue (LightCoral with focus, Blue when marked), mouse and key input drive
    ''' the layout editor, and the mouse overrides do not call the base handlers.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Property Editable() As Boolean
        Get
            Return bEditable
        End Get
        Set(ByVal value As Boolean)
            ' The colour to restore is captured on each switch from False to True.
            Dim bWasEditable As Boolean = bEditable
            bEditable = value

            If bEditable Then
                If Not bWasEditable Then oBackColor = Me.BackColor
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If

            bMoving = False
            bResizing = False
            MyBase.Cursor = oCursorStore
        End Set
    End Property

    Private bMark As Boolean = False
    ''' <summary>
    ''' Background restored when editing ends, or when Mark is set outside edit mode; Editable
    ''' captures it on each switch into edit mode.
    ''' </summary>
    Private oBackColor As Color
    ''' <summary>
    ''' In edit mode, right-click edits only the tooltip text, left-click neither moves nor resizes,
    ''' and keys go to the node commands instead of the control commands. It is checked before
    ''' ReducedEditable.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property TextOnlyEditable() As Boolean
        Get
            Return _TextOnlyEditable
        End Get
        Set(ByVal value As Boolean)
            _TextOnlyEditable = value
        End Set
    End Property
    Private _TextOnlyEditable As Boolean
    ''' <summary>
    ''' In edit mode, right-click edits text, tooltip, location and size but not name or anchor;
    ''' moving, resizing and Ctrl+click marking still work, and keys go to the node commands as with
    ''' TextOnlyEditable.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property ReducedEditable() As Boolean
        Get
            Return _ReducedEditable
        End Get
        Set(ByVal value As Boolean)
            _ReducedEditable = value
        End Set
    End Property
    Private _ReducedEditable As Boolean

    ''' <summary>
    ''' Toggled by Ctrl+left-click in edit mode. Colours: Blue when editable and marked, LightBlue
    ''' when only editable, otherwise the stored background.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property Mark() As Boolean
        Get
            Return bMark
        End Get
        Set(ByVal value As Boolean)
            bMark = value
            If bEditable And bMark Then
                Me.BackColor = Color.Blue
            ElseIf bEditable Then
                Me.BackColor = Color.LightBlue
            Else
                Me.BackColor = oBackColor
            End If
        End Set
    End Property

    ''' <summary>
    ''' Makes Location assignments and the end of a mouse move snap to FitToGridSize; resizing and
    ''' the intermediate positions of a drag are not snapped.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property FitToGrid() As Boolean
        Get
            Return _FitToGrid
        End Get
        Set(ByVal value As Boolean)
            _FitToGrid = value
        End Set
    End Property
    Private _FitToGrid As Boolean

    ''' <summary>
    ''' Grid spacing, X horizontally and Y vertically; the constructors set 10 by 23. Both must be
    ''' non-zero while FitToGrid is on, since dividing by zero gives an infinite Double that CInt
    ''' cannot convert.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property FitToGridSize() As Point
        Get
            Return _FitToGridSize
        End Get
        Set(ByVal value As Point)
            _FitToGridSize = value
        End Set
    End Property
    Private _FitToGridSize As Point

    ''' <summary>
    ''' CInt rounds to the nearest multiple, halves to even: with a 10 by 23 grid, X 27 gives 30, X
    ''' 25 gives 20 and Y 34 gives 23. Declared Overloads, so code holding a Control reference sets
    ''' the base location without snapping.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    Public Overloads Property Location() As Point
        Get
            Return MyBase.Location
        End Get
        Set(ByVal value As Point)
            If FitToGrid Then
                MyBase.Location = New Point(CInt(value.X / FitToGridSize.X) * FitToGridSize.X, CInt(value.Y / FitToGridSize.Y) * FitToGridSize.Y)
            Else
                MyBase.Location = value
            End If
        End Set
    End Property

#End Region

#End Region

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Defaults: normal tree mode, no editing, no grid snapping. aoSelectedNodes is created here,
    ''' before any selection member can run.
    ''' </summary>
    Public Sub New()

        InitializeComponent()
        Me.ReducedEditable = False
        Me.FitToGrid = False
        Me.Editable = False
        oCursorStore = MyBase.Cursor
        aoSelectedNodes = New System.Collections.Generic.List(Of System.Windows.Forms.TreeNode)
        MyBase.SelectedNode = Nothing
        Me.NewNodeName = "New"
        Me.TreeViewMode = eTreeMode.Normal
        Me.FitToGridSize = New Point(10, 23)

    End Sub

    ''' <summary>
    ''' Same defaults with the given mode; a non-Normal mode lists drives while the control is being
    ''' built, since TreeViewMode calls Refresh.
    ''' </summary>
    Public Sub New(ByVal tTreeMode As eTreeMode)

        InitializeComponent()
        Me.ReducedEditable = False
        Me.FitToGrid = False
        Me.Editable = False
        oCursorStore = MyBase.Cursor
        aoSelectedNodes = New System.Collections.Generic.List(Of System.Windows.Forms.TreeNode)
        MyBase.SelectedNode = Nothing
        Me.NewNodeName = "New"
        Me.TreeViewMode = tTreeMode
        Me.FitToGridSize = New Point(10, 23)

    End Sub
    ''' <summary>
    ''' Run-time creation: the control joins oParent, starts in edit mode with grid snapping on and
    ''' takes focus in front of its siblings. The grid size is assigned before any Location, so no
    ''' snap runs with an unset grid.
    ''' </summary>
    Public Sub New(ByVal oParent As Control)

        InitializeComponent()
        Me.Parent = oParent
        Me.Parent.Controls.Add(Me)
        Me.FitToGrid = True
        Me.Editable = True
        oCursorStore = MyBase.Cursor
        aoSelectedNodes = New System.Collections.Generic.List(Of System.Windows.Forms.TreeNode)
        MyBase.SelectedNode = Nothing
        Me.NewNodeName = "New"
        Me.TreeViewMode = eTreeMode.Normal
        Me.FitToGridSize = New Point(10, 23)

        ' A name is needed because the control looks itself up in its parent by Name here.
        If String.IsNullOrEmpty(Me.Name) Then
            Me.Name = Guid.NewGuid.ToString
        End If

        Me.Parent.Controls(Me.Name).Select()
        Me.BringToFront()

    End Sub

#End Region

#Region "Editor Classes"

    ''' <summary>
    ''' Property bag shown in PropertyViewer on right-click in full edit mode. OnMouseDown copies
    ''' the control's values in and, after the modal dialog closes, copies all of them back, so
    ''' Location passes through the snapping setter. The Category attributes group the fields under
    ''' Appearance and Layout.
    ''' </summary>
    Public Class Settings

#Region "Fields"

        Private _Name As String
        Private _Text As String
        Private _Anchor As AnchorStyles
        Private _Location As Point
        Private _Size As Size

#End Region

#Region "Properties"

        <CategoryAttribute("Appearance")> _
        Public Property Name As String
            Get
                Return _Name
            End Get
            Set(value As String)
                _Name = value
            End Set
        End Property

        <CategoryAttribute("Appearance")> _
        Public Property Text As String
            Get
                Return _Text
            End Get
            Set(value As String)
                _Text = value
            End Set
        End Property

        <CategoryAttribute("Layout")> _
        Public Property Anchor As AnchorStyles
            Get
                Return _Anchor
            End Get
            Set(value As AnchorStyles)
                _Anchor = value
            End Set
        End Property

        <CategoryAttribute("Layout")> _
        Public Property Location As Point
            Get
                Return _Location
            End Get
            Set(value As Point)
                _Location = value
            End Set
        End Property

        <CategoryAttribute("Layout")> _
        Public Property Size As Size
            Get
                Return _Size
            End Get
            Set(value As Size)
                _Size = value
            End Set
        End Property

#End Region

    End Class

    ''' <summary>
    ''' Tooltip-only bag for TextOnlyEditable; its single value is copied back after the dialog
    ''' closes.
    ''' </summary>
    Public Class SettingsText

#Region "Fields"

        Private _ToolTipText As String

#End Region

#Region "Properties"

        <CategoryAttribute("Appearance")> _
        Public Property ToolTipText As String
            Get
                Return _ToolTipText
            End Get
            Set(value As String)
                _ToolTipText = value
            End Set
        End Property

#End Region

    End Class

    ''' <summary>
    ''' Bag for ReducedEditable, without Name and Anchor, so those cannot be changed from the dialog
    ''' in that mode.
    ''' </summary>
    Public Class SettingsReduced


#Region "Fields"

        Private _Text As String
        Private _ToolTipText As String
        Private _Location As Point
        Private _Size As Size

#End Region

#Region "Properties"

        <CategoryAttribute("Appearance")> _
        Public Property Text As String
            Get
                Return _Text
            End Get
            Set(value As String)
                _Text = value
            End Set
        End Property

        <CategoryAttribute("Appearance")> _
        Public Property ToolTipText As String
            Get
                Return _ToolTipText
            End Get
            Set(value As String)
                _ToolTipText = value
            End Set
        End Property

        <CategoryAttribute("Layout")> _
        Public Property Location As Point
            Get
                Return _Location
            End Get
            Set(value As Point)
                _Location = value
            End Set
        End Property

        <CategoryAttribute("Layout")> _
        Public Property Size As Size
            Get
                Return _Size
            End Get
            Set(value As Size)
                _Size = value
            End Set
        End Property

#End Region
    End Class

#End Region

#Region "Methods"

#Region "File Functions"

    ''' <summary>
    ''' Replaces all nodes with the document's element tree; the root element itself becomes no
    ''' node. XmlResolver is Nothing so external DTDs and entities are not fetched. Nodes are
    ''' cleared only after Load succeeds, so an unreadable or malformed file leaves the tree as it
    ''' was, returns False and sets LastError.
    ''' </summary>
    Public Function LoadXml(ByVal sFilename As String) As Boolean

        Dim oDocument As New System.Xml.XmlDocument
        oDocument.XmlResolver = Nothing

        Try

            oDocument.Load(sFilename)
            Me.Nodes.Clear()
            FillTreeView(Me.Nodes, oDocument.DocumentElement)

        Catch ex As Exception
            Call HandleException(ex)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Writes the tree under a &lt;Nodes&gt; root, one element per node named by its text.
    ''' CreateElement checks names, so a text such as "My Node" or "1st" throws, SaveXml returns
    ''' False and nothing is written because Save comes last.
    ''' </summary>
    Public Function SaveXml(ByVal sFilename As String) As Boolean
        Dim oDocument As New System.Xml.XmlDocument

        Try

            oDocument.LoadXml("<Nodes></Nodes>")
            SaveNodes(oDocument.DocumentElement, Me.Nodes)
            oDocument.Save(sFilename)

        Catch ex As Exception
            Call HandleException(ex)
            Return False
        End Try

        Return True
    End Function

#End Region

#Region "Override Methods"

    ''' <summary>
    ''' In multi-selection, focus without an anchor highlights TopNode so keyboard navigation has a
    ''' starting point.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)

        If Me.Editable Then
            ' LightCoral marks the focused control, and OnLostFocus turns it back to LightBlue.
            Me.Select()
            Me.BackColor = Color.LightCoral
        End If

        If bMultiselect Then
            Try

                If oSelectedNode Is Nothing AndAlso TopNode IsNot Nothing Then
                    ToggleNode(TopNode, True)
                End If

                MyBase.OnGotFocus(e)

            Catch ex As Exception
                HandleException(ex)
            End Try
        Else
            MyBase.OnGotFocus(e)
        End If
    End Sub

    ''' <summary>
    ''' Leaving focus returns an editable control from the LightCoral focus colour to LightBlue,
    ''' even when Mark had made it Blue.
    ''' </summary>
    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)

        If Me.Editable Then
            Me.BackColor = Color.LightBlue
        End If

        MyBase.OnLostFocus(e)

    End Sub

    ''' <summary>
    ''' Base first, so AfterLabelEdit handlers can inspect or cancel the edit before NodeEndRename.
    ''' The node's Text still holds the old label here; the base control applies e.Label after this
    ''' method returns. LabelEdit is switched off again so label editing stays limited to the F2 and
    ''' double-click paths.
    ''' </summary>
    Protected Overrides Sub OnAfterLabelEdit(ByVal e As NodeLabelEditEventArgs)

        MyBase.OnAfterLabelEdit(e)
        RaiseEvent NodeEndRename(Me, e.Node)
        If MyBase.LabelEdit = True Then
            MyBase.LabelEdit = False
        End If
    End Sub

    ''' <summary>
    ''' Edit mode skips the base handler, so clicks do not select nodes. Right-click opens a modal
    ''' property dialog whose fields depend on TextOnlyEditable and ReducedEditable, and copies the
    ''' values back afterwards.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)

        If Me.Editable Then

            If Me.TextOnlyEditable Then

                If e.Button = Windows.Forms.MouseButtons.Right Then

                    Dim oText As New SettingsText
                    oText.ToolTipText = Me.ToolTipText
                    Dim oViewer As New PropertyViewer(oText)
                    oViewer.ShowDialog()
                    oViewer.Dispose()
                    Me.ToolTipText = oText.ToolTipText

                End If

            ElseIf Me.ReducedEditable Then

                If e.Button = Windows.Forms.MouseButtons.Right Then

                    Dim oSettingsReduced As New SettingsReduced

                    oSettingsReduced.Text = Me.Text
                    oSettingsReduced.ToolTipText = Me.ToolTipText
                    oSettingsReduced.Location = Me.Location
                    oSettingsReduced.Size = Me.Size

                    Dim oViewer As New PropertyViewer(oSettingsReduced)
                    oViewer.ShowDialog()
                    oViewer.Dispose()

                    Me.Text = oSettingsReduced.Text
                    Me.ToolTipText = oSettingsReduced.ToolTipText
                    Me.Location = oSettingsReduced.Location
                    Me.Size = oSettingsReduced.Size

                End If

                If e.Button = Windows.Forms.MouseButtons.Left Then

                    ' Ctrl alone toggles Mark and returns before a drag starts; Ctrl with another
                    ' modifier falls through to the drag.
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then

                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If

                        Return

                    End If

                    ' Press point in client coordinates; OnMouseMove subtracts it to keep the
                    ' grabbed point under the pointer and to measure resize distances.
                    oCursorOffset = e.Location

                    ' The edge flags come from the last OnMouseMove hover: a press near an edge
                    ' resizes with oActualSize as the base, otherwise the cursor is saved and the
                    ' control is moved.
                    If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then

                        oActualSize = Me.Size
                        bResizing = True
                        bMoving = False

                    Else

                        oCursorStore = MyBase.Cursor
                        MyBase.Cursor = Cursors.SizeAll
                        bMoving = True
                        bResizing = False

                    End If

                End If

            Else

                ' Full edit mode: the dialog also edits Name and Anchor; the left-button handling
                ' below matches the ReducedEditable branch.
                If e.Button = Windows.Forms.MouseButtons.Right Then

                    Dim oSettings As New Settings
                    oSettings.Name = Me.Name
                    oSettings.Text = Me.Text
                    oSettings.Anchor = Me.Anchor
                    oSettings.Location = Me.Location
                    oSettings.Size = Me.Size
                    Dim oViewer As New PropertyViewer(oSettings)
                    oViewer.ShowDialog()
                    oViewer.Dispose()

                    Me.Name = oSettings.Name
                    Me.Text = oSettings.Text
                    Me.Anchor = oSettings.Anchor
                    Me.Location = oSettings.Location
                    Me.Size = oSettings.Size

                End If

                If e.Button = Windows.Forms.MouseButtons.Left Then

                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control Then

                        If Me.Mark Then
                            Me.Mark = False
                        Else
                            Me.Mark = True
                        End If

                        Return

                    End If

                    oCursorOffset = e.Location

                    If bLeftEdge OrElse bRightEdge OrElse bTopEdge OrElse bBottomEdge Then

                        oActualSize = Me.Size
                        bResizing = True
                        bMoving = False

                    Else

                        oCursorStore = MyBase.Cursor
                        MyBase.Cursor = Cursors.SizeAll
                        bMoving = True
                        bResizing = False

                    End If

                End If

            End If

        Else

            ' Multi-selection: the base selection is cleared, and a hit node counts only if the
            ' pointer lies between its left bound and 10 pixels past its right bound; with
            ' Bounds.X 40 and Right 100, x from 41 to 109 counts.
            If bMultiselect Then
                Try

                    MyBase.SelectedNode = Nothing

                    Dim oTreeNode As System.Windows.Forms.TreeNode = MyBase.GetNodeAt(e.Location)
                    If oTreeNode IsNot Nothing Then
                        Dim iLeft As Integer = oTreeNode.Bounds.X
                        Dim iRight As Integer = oTreeNode.Bounds.Right + 10
                        If e.Location.X > iLeft AndAlso e.Location.X < iRight Then
                            ' A plain press on a node that is already selected changes nothing
                            ' here, so pressing on a selected node to drag keeps the whole
                            ' selection for OnItemDrag; OnMouseUp reduces it later. Any modifier,
                            ' or an unselected node, goes to SelectNode now.
                            If (System.Windows.Forms.Control.ModifierKeys <> Keys.None OrElse aoSelectedNodes.Contains(oTreeNode) = False) Then
                                Call SelectNode(oTreeNode)
                            End If
                        End If
                    End If

                    MyBase.OnMouseDown(e)

                Catch ex As Exception
                    HandleException(ex)
                End Try
            Else
                MyBase.OnMouseDown(e)
            End If

        End If

    End Sub

    ''' <summary>
    ''' After a move or resize the cursor stored at the press is restored. In multi-selection,
    ''' releasing a plain click on an already selected node, within the same horizontal band as
    ''' OnMouseDown, collapses the selection to that node through SelectNode.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)

        If Me.Editable Then

            If bMoving = True AndAlso FitToGrid = True Then


                ' Snapping after a drag uses FitToGridSize when FitToGrid is set;
                ' resizing is not snapped.
                MyBase.Location = New Point(CInt(Me.Location.X / FitToGridSize.X) * FitToGridSize.X, CInt(Me.Location.Y / FitToGridSize.Y) * FitToGridSize.Y)

            End If

            bMoving = False
            bResizing = False

            MyBase.Cursor = oCursorStore

        Else

            If bMultiselect Then
                Try

                    Dim oTreeNode As System.Windows.Forms.TreeNode = MyBase.GetNodeAt(e.Location)
                    If oTreeNode IsNot Nothing AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.None AndAlso aoSelectedNodes.Contains(oTreeNode) Then
                        Dim iLeft As Integer = oTreeNode.Bounds.X
                        Dim iRight As Integer = oTreeNode.Bounds.Right + 10
                        If e.Location.X > iLeft AndAlso e.Location.X < iRight Then
                            Call SelectNode(oTreeNode)
                        End If
                    End If

                    MyBase.OnMouseUp(e)

                Catch ex As Exception
                    HandleException(ex)
                End Try
            Else
                MyBase.OnMouseUp(e)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Three states in edit mode: moving, resizing, or hovering to find an edge. The base handler
    ''' runs only outside edit mode.
    ''' </summary>
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)

        If Me.Editable Then

            If bMoving = True And bResizing = False Then

                Me.BringToFront()

                ' Pointer in parent coordinates minus the press offset keeps the grabbed point
                ' fixed: pressed at (5, 8) with the pointer at (105, 58) in the parent, the
                ' control moves to (100, 50). The position is not snapped until OnMouseUp.
                Dim p As Point = Me.Parent.PointToClient(Cursor.Position)

                MyBase.Location = New Point(p.X - oCursorOffset.X, p.Y - oCursorOffset.Y)

            ElseIf bResizing = True Then

                Me.BringToFront()

                If bLeftRightOnly Then

                    If bLeftEdge Then

                        ' Left and top edges shift the origin by the pointer's offset from the
                        ' press point; since client coordinates move with the control, that offset
                        ' returns to zero after each step.
                        Me.Width = Me.Width - (e.X - oCursorOffset.X)
                        Me.Left = Me.Left + (e.X - oCursorOffset.X)

                    ElseIf bRightEdge Then

                        ' Right and bottom edges leave the origin fixed, so the size is the size
                        ' at the press plus the drag distance: pressed at x 198 on a 200-wide
                        ' control and moved to x 230 gives a width of 232.
                        Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width

                    End If

                Else

                    If bLeftEdge Then

                        If bTopEdge Then

                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)

                        ElseIf bBottomEdge Then

                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height

                        Else

                            Me.Width = Me.Width - (e.X - oCursorOffset.X)
                            Me.Left = Me.Left + (e.X - oCursorOffset.X)

                        End If

                    ElseIf bRightEdge Then

                        If bTopEdge Then

                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)

                        ElseIf bBottomEdge Then

                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width
                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height

                        Else

                            Me.Width = (e.X - oCursorOffset.X) + oActualSize.Width

                        End If

                    Else

                        If bTopEdge Then

                            Me.Height = Me.Height - (e.Y - oCursorOffset.Y)
                            Me.Top = Me.Top + (e.Y - oCursorOffset.Y)

                        ElseIf bBottomEdge Then

                            Me.Height = (e.Y - oCursorOffset.Y) + oActualSize.Height

                        End If

                    End If

                End If


            Else

                Dim oPoint As New Point(e.X, e.Y)

                ' Hover bands: within 3 pixels of the left or top edge, or 7 of the right or
                ' bottom; on a 200-wide control x 195 counts as the right edge because 5 is at
                ' most 7.
                bLeftEdge = Math.Abs(oPoint.X) <= 3
                bRightEdge = Math.Abs(oPoint.X - Me.Width) <= 7
                bTopEdge = Math.Abs(oPoint.Y) <= 3
                bBottomEdge = Math.Abs(oPoint.Y - Me.Height) <= 7

                If bLeftRightOnly Then

                    If bLeftEdge Then

                        MyBase.Cursor = Cursors.SizeWE

                    ElseIf bRightEdge Then

                        MyBase.Cursor = Cursors.SizeWE

                    Else

                        MyBase.Cursor = Cursors.Default

                    End If

                Else

                    ' Corner cursors pair opposite corners: top-left and bottom-right use
                    ' SizeNWSE, bottom-left and top-right SizeNESW.
                    If bLeftEdge Then

                        If bTopEdge Then

                            MyBase.Cursor = Cursors.SizeNWSE

                        ElseIf bBottomEdge Then

                            MyBase.Cursor = Cursors.SizeNESW

                        Else

                            MyBase.Cursor = Cursors.SizeWE

                        End If

                    ElseIf bRightEdge Then

                        If bTopEdge Then

                            MyBase.Cursor = Cursors.SizeNESW

                        ElseIf bBottomEdge Then

                            MyBase.Cursor = Cursors.SizeNWSE

                        Else

                            MyBase.Cursor = Cursors.SizeWE

                        End If

                    ElseIf bTopEdge OrElse bBottomEdge Then

                        MyBase.Cursor = Cursors.SizeNS

                    Else

                        MyBase.Cursor = Cursors.Default

                    End If

                End If

            End If


        Else

            MyBase.OnMouseMove(e)

        End If

    End Sub

    ''' <summary>
    ''' In multi-selection, dragging a node outside the selection makes it the only selected node,
    ''' while a selected node keeps the whole selection. The file drag below still carries only the
    ''' dragged node.
    ''' </summary>
    Protected Overrides Sub OnItemDrag(ByVal e As ItemDragEventArgs)

        If bMultiselect Then
            Try
                Dim oTreeNode As System.Windows.Forms.TreeNode = TryCast(e.Item, System.Windows.Forms.TreeNode)
                If oTreeNode IsNot Nothing AndAlso aoSelectedNodes.Contains(oTreeNode) = False Then
                    Call SelectSingleNode(oTreeNode)
                    Call ToggleNode(oTreeNode, True)
                End If
                MyBase.OnItemDrag(e)
            Catch ex As Exception
                HandleException(ex)
            End Try

            If tMode = eTreeMode.File Then

                ' File mode hands the node to other applications as a file-drop list. FullPath
                ' joins node texts with PathSeparator, so it is a disk path when the roots are
                ' drive names and the separator is "\": "C:", "Data", "a.txt" give
                ' "C:\Data\a.txt".
                Dim oNode As System.Windows.Forms.TreeNode = e.Item
                Dim aDataObject As New System.Windows.Forms.DataObject
                Dim aStringObject As New System.Collections.Specialized.StringCollection
                Dim sFullPath As String = oNode.FullPath
                aStringObject.Add(sFullPath)
                aDataObject.SetFileDropList(aStringObject)
                ' AllowDrop is off during DoDragDrop so the tree is not a drop target of its own
                ' drag; DoDragDrop returns only when the drag ends.
                Me.AllowDrop = False
                Dim iEffect As DragDropEffects = Me.DoDragDrop(aDataObject, DragDropEffects.All)
                Me.AllowDrop = True

                ' After Move the node is removed; after None it is removed only when nothing
                ' exists at the path any more; Copy and Link keep it.
                If iEffect = DragDropEffects.None Then

                    If Not IO.File.Exists(sFullPath) AndAlso Not IO.Directory.Exists(sFullPath) Then
                        oNode.Remove()
                    End If

                ElseIf iEffect = DragDropEffects.Move Then

                    oNode.Remove()

                End If

            End If

        Else

            ' Same file drag for single selection; in File mode the base ItemDrag event is not
            ' raised here.
            If tMode = eTreeMode.File Then

                Dim oNode As System.Windows.Forms.TreeNode = e.Item
                Dim aDataObject As New System.Windows.Forms.DataObject
                Dim aStringObject As New System.Collections.Specialized.StringCollection
                Dim sFullPath As String = oNode.FullPath
                aStringObject.Add(sFullPath)
                aDataObject.SetFileDropList(aStringObject)
                Me.AllowDrop = False
                Dim iEffect As DragDropEffects = Me.DoDragDrop(aDataObject, DragDropEffects.All)
                Me.AllowDrop = True

                If iEffect = DragDropEffects.None Then

                    If Not IO.File.Exists(sFullPath) AndAlso Not IO.Directory.Exists(sFullPath) Then
                        oNode.Remove()
                    End If

                ElseIf iEffect = DragDropEffects.Move Then

                    oNode.Remove()

                End If

            Else

                MyBase.OnItemDrag(e)


            End If

        End If

    End Sub

    ''' <summary>
    ''' In File mode the base handler is not called, so DragDrop subscribers are not notified of
    ''' drops in that mode.
    ''' </summary>
    Protected Overrides Sub OnDragDrop(ByVal drgevent As System.Windows.Forms.DragEventArgs)

        If tMode = eTreeMode.File Then

            Try
                Dim aFiles() As String = CType(drgevent.Data.GetData("FileDrop", True), String())

                For Each sFile In aFiles

                Next

            Catch

            End Try

        Else

            MyBase.OnDragDrop(drgevent)

        End If

    End Sub

    ''' <summary>
    ''' File mode offers Link for any data entering, without calling the base handler, so DragEnter
    ''' subscribers are not asked.
    ''' </summary>
    Protected Overrides Sub OnDragEnter(ByVal drgevent As System.Windows.Forms.DragEventArgs)

        If tMode = eTreeMode.File Then

            drgevent.Effect = DragDropEffects.Link

        Else

            MyBase.OnDragEnter(drgevent)

        End If

    End Sub

    ''' <summary>
    ''' In file modes each call rebuilds all roots, so expansions, selections and loaded folders are
    ''' lost and drives are read again; Normal mode only repaints.
    ''' </summary>
    Public Overrides Sub Refresh()
        If tMode <> eTreeMode.Normal Then
            Call RefreshDrives()
        End If
        MyBase.Refresh()
    End Sub

    ''' <summary>
    ''' In file modes every expand re-reads the folder from disk, replacing the "o" placeholder or
    ''' earlier children; the base event fires afterwards with the fresh children.
    ''' </summary>
    Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)

        If tMode <> eTreeMode.Normal Then
            Call Read_Directory(e.Node)
        End If

        MyBase.OnBeforeExpand(e)

    End Sub

    ''' <summary>
    ''' Multi-selection cancels every native selection so only the custom highlight shows. The base
    ''' handler runs after Cancel is set, so BeforeSelect subscribers see e.Cancel True.
    ''' </summary>
    Protected Overrides Sub OnBeforeSelect(ByVal e As TreeViewCancelEventArgs)
        If bMultiselect Then
            Try
                MyBase.SelectedNode = Nothing
                e.Cancel = True
                MyBase.OnBeforeSelect(e)
            Catch ex As Exception
                HandleException(ex)
            End Try
        Else
            MyBase.OnBeforeSelect(e)
        End If
    End Sub

    ''' <summary>
    ''' AfterSelect subscribers are notified before the native selection is cleared again.
    ''' SelectNode also calls this with the anchor, so subscribers hear about custom selections.
    ''' </summary>
    Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
        If bMultiselect Then
            Try
                MyBase.OnAfterSelect(e)
                MyBase.SelectedNode = Nothing
            Catch ex As Exception
                HandleException(ex)
            End Try
        Else
            MyBase.OnAfterSelect(e)
        End If
    End Sub

    ''' <summary>
    ''' Renaming uses the shadowed SelectedNode, which is the anchor in multi-selection. LabelEdit
    ''' is switched on only for this edit and OnAfterLabelEdit switches it off; the base event still
    ''' fires afterwards.
    ''' </summary>
    Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)

        If Me.AllowUserRenameNode AndAlso MyBase.LabelEdit = False AndAlso SelectedNode IsNot Nothing Then
            MyBase.LabelEdit = True
            SelectedNode.BeginEdit()
            RaiseEvent NodeBeginRename(Me, SelectedNode)
        ElseIf Me.AllowUserRenameEndNode AndAlso MyBase.LabelEdit = False AndAlso SelectedNode IsNot Nothing AndAlso SelectedNode.Nodes.Count = 0 Then
            MyBase.LabelEdit = True
            SelectedNode.BeginEdit()
            RaiseEvent NodeBeginRename(Me, SelectedNode)
        End If

        MyBase.OnDoubleClick(e)

    End Sub

    ''' <summary>
    ''' Full edit mode handles only control commands: Delete removes and disposes the control,
    ''' Ctrl+C and Ctrl+X pass it to CopyPasteControls. Otherwise multi-selection navigation runs
    ''' first, then each node command block is checked in turn, all reading the shadowed
    ''' SelectedNode. Modifiers are compared for equality, so Ctrl+Shift+C matches no command.
    ''' </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)

        If Me.Editable And Not Me.TextOnlyEditable And Not Me.ReducedEditable Then

            If e.KeyCode = Keys.Delete Then
                Me.Parent.Controls.Remove(Me)
                e.Handled = True
                ' Dispose comes last, after the control is out of its parent and the key is marked
                ' handled.
                Me.Dispose()
            ElseIf e.KeyCode = Keys.C AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                Call CopyPasteControls.CopyControl2ClipBoard(Me)
                e.Handled = True
            ElseIf e.KeyCode = Keys.X AndAlso System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                Call CopyPasteControls.MoveControl2ClipBoard(Me)
                e.Handled = True
            End If

        Else

            If bMultiselect Then

                ' The base handler runs first; its own selection changes are cancelled by
                ' OnBeforeSelect, so only the code below moves the custom selection. Shift pressed
                ' alone returns so the anchor stays put for a following Shift range.
                MyBase.OnKeyDown(e)

                If e.KeyCode = Keys.ShiftKey Then
                    Return
                End If

                Dim bShift As Boolean = System.Windows.Forms.Control.ModifierKeys = Keys.Shift

                Try

                    ' Same anchor seeding as OnGotFocus; with an empty tree there is still no
                    ' anchor and the key is ignored.
                    If oSelectedNode Is Nothing AndAlso TopNode IsNot Nothing Then
                        ToggleNode(TopNode, True)
                    End If

                    If oSelectedNode Is Nothing Then
                        Return
                    End If

                    ' Left collapses an expanded node with children, otherwise moves to its
                    ' parent; Right expands, or moves to the first child of an expanded node, and
                    ' SelectSingleNode ignores a Nothing child.
                    If e.KeyCode = Keys.Left And Not System.Windows.Forms.Control.ModifierKeys = Keys.Shift Then
                        If oSelectedNode.IsExpanded AndAlso oSelectedNode.Nodes.Count > 0 Then
                            oSelectedNode.Collapse()
                        ElseIf oSelectedNode.Parent IsNot Nothing Then
                            Call SelectSingleNode(oSelectedNode.Parent)
                        End If
                    ElseIf e.KeyCode = Keys.Right And Not System.Windows.Forms.Control.ModifierKeys = Keys.Shift Then
                        If oSelectedNode.IsExpanded = False Then
                            oSelectedNode.Expand()
                        Else
                            Call SelectSingleNode(oSelectedNode.FirstNode)
                        End If
                    ElseIf e.KeyCode = Keys.Up And Not System.Windows.Forms.Control.ModifierKeys = Keys.Shift Then
                        ' Up and Down go through SelectNode, so plain keys move a single selection
                        ' and Ctrl toggles the neighbour in or out of the selection.
                        If oSelectedNode.PrevVisibleNode IsNot Nothing Then
                            Call SelectNode(oSelectedNode.PrevVisibleNode())
                        End If
                    ElseIf e.KeyCode = Keys.Down And Not System.Windows.Forms.Control.ModifierKeys = Keys.Shift Then
                        If oSelectedNode.NextVisibleNode IsNot Nothing Then
                            Call SelectNode(oSelectedNode.NextVisibleNode())
                        End If
                    ElseIf e.KeyCode = Keys.Home Then
                        ' Home and End: with Shift, a range from the anchor to the first or last
                        ' sibling, or root, through SelectNode; without Shift, a single jump to
                        ' the first root or the last visible node.
                        If bShift Then
                            If oSelectedNode.Parent Is Nothing Then
                                If Me.Nodes.Count > 0 Then
                                    Call SelectNode(Me.Nodes(0))
                                End If
                            Else
                                Call SelectNode(oSelectedNode.Parent.FirstNode)
                            End If
                        Else
                            If Me.Nodes.Count > 0 Then
                                Call SelectSingleNode(Me.Nodes(0))
                            End If
                        End If
                    ElseIf e.KeyCode = Keys.End Then
                        If bShift Then
                            If oSelectedNode.Parent Is Nothing Then
                                If Me.Nodes.Count > 0 Then
                                    Call SelectNode(Me.Nodes(Me.Nodes.Count - 1))
                                End If
                            Else
                                Call SelectNode(oSelectedNode.Parent.LastNode)
                            End If
                        Else
                            If Me.Nodes.Count > 0 Then
                                ' The last visible node is reached by descending through expanded
                                ' last children: with the last root R expanded, its last child C
                                ' expanded and C's last child D, End selects D.
                                Dim oTreeNode As System.Windows.Forms.TreeNode = Me.Nodes(Me.Nodes.Count - 1)
                                Do While oTreeNode.IsExpanded AndAlso oTreeNode.LastNode IsNot Nothing
                                    oTreeNode = oTreeNode.LastNode
                                Loop
                                Call SelectSingleNode(oTreeNode)
                            End If
                        End If
                    ElseIf e.KeyCode = Keys.PageUp Then
                        ' PageUp and PageDown step VisibleCount visible nodes or stop at the end:
                        ' with ten visible rows and the anchor fourth from the top, PageUp selects
                        ' the first node.
                        Dim iCount As Integer = VisibleCount
                        Dim oTreeNode As System.Windows.Forms.TreeNode = oSelectedNode
                        Do While iCount > 0 AndAlso oTreeNode.PrevVisibleNode IsNot Nothing
                            oTreeNode = oTreeNode.PrevVisibleNode
                            iCount -= 1
                        Loop
                        Call SelectSingleNode(oTreeNode)
                    ElseIf e.KeyCode = Keys.PageDown Then
                        Dim iCount As Integer = VisibleCount
                        Dim oTreeNode As System.Windows.Forms.TreeNode = oSelectedNode
                        Do While iCount > 0 AndAlso oTreeNode.NextVisibleNode IsNot Nothing
                            oTreeNode = oTreeNode.NextVisibleNode
                            iCount -= 1
                        Loop
                        Call SelectSingleNode(oTreeNode)
                    Else
                        ' Type-ahead: the key value becomes one character and the next visible
                        ' node whose text starts with it is selected, without wrapping. StartsWith
                        ' is case-sensitive and letter keys give upper-case values, so A finds
                        ' "Apple" but not "apple".
                        Dim s As String = Convert.ToChar(e.KeyValue).ToString()
                        Dim oTreeNode As System.Windows.Forms.TreeNode = oSelectedNode
                        While oTreeNode.NextVisibleNode IsNot Nothing
                            oTreeNode = oTreeNode.NextVisibleNode
                            If oTreeNode.Text.StartsWith(s) Then
                                Call SelectSingleNode(oTreeNode)
                                Exit While
                            End If
                        End While
                    End If

                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try

            Else

                MyBase.OnKeyDown(e)

            End If

            ' Ctrl+C keeps a reference to the selection and raises NodeCopy; Ctrl+V raises
            ' NodePaste and then adds a clone, which copies the subtree, under the selection.
            ' Pasting twice adds two independent clones.
            If AllowUserCopyPasteNode Then
                Try
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.C Then
                        oBackupNode = SelectedNode
                        RaiseEvent NodeCopy(Me, oBackupNode)
                    ElseIf System.Windows.Forms.Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.V Then
                        RaiseEvent NodePaste(Me, SelectedNode, oBackupNode)
                        SelectedNode.Nodes.Add(DirectCast(oBackupNode.Clone(), TreeNode))
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            ElseIf AllowUserCopyPasteEndNode Then
                ' Leaf-only copy and paste: both the source and the paste target are checked with
                ' GetNodeCount(True).
                Try
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.C Then
                        If SelectedNode.GetNodeCount(True) = 0 Then
                            oBackupNode = SelectedNode
                            RaiseEvent NodeCopy(Me, oBackupNode)
                        End If
                    ElseIf System.Windows.Forms.Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.V Then
                        If SelectedNode.GetNodeCount(True) = 0 Then
                            RaiseEvent NodePaste(Me, SelectedNode, oBackupNode)
                            SelectedNode.Nodes.Add(DirectCast(oBackupNode.Clone(), TreeNode))
                        End If
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            End If

            ' Ctrl+X keeps the node, raises NodeCopy and removes it. The selection moves to the
            ' sibling now at the same index or to the new last sibling: with A, B, C, cutting B
            ' selects C and cutting C selects B.
            If AllowUserCutNode Then
                Try
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.X Then
                        oBackupNode = SelectedNode
                        RaiseEvent NodeCopy(Me, oBackupNode)
                        Dim oNode As System.Windows.Forms.TreeNode = SelectedNode
                        Dim oTreeNode As System.Windows.Forms.TreeNode = oNode.Parent
                        Dim iIndex As Integer = oNode.Index
                        If oTreeNode IsNot Nothing Then
                            oTreeNode.Nodes(iIndex).Remove()
                            If iIndex <= oTreeNode.Nodes.Count - 1 Then
                                Me.SelectedNode = oTreeNode.Nodes(iIndex)
                            ElseIf oTreeNode.Nodes.Count > 0 Then
                                Me.SelectedNode = oTreeNode.Nodes(oTreeNode.Nodes.Count - 1)
                            End If
                        ElseIf Me.Nodes.Count > 1 Then
                            ' At root level the same rule applies while other roots exist; a sole
                            ' root is cleared only with AllowUserDeleteLastNode.
                            Me.Nodes(iIndex).Remove()
                            If iIndex <= Me.Nodes.Count - 1 Then
                                Me.SelectedNode = Me.Nodes(iIndex)
                            ElseIf Me.Nodes.Count > 0 Then
                                Me.SelectedNode = Me.Nodes(Me.Nodes.Count - 1)
                            End If
                        ElseIf AllowUserDeleteLastNode Then
                            Me.Nodes.Clear()
                        End If
                        RaiseEvent NodeDelete(Me, oNode)
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            ElseIf AllowUserCutEndNode Then
                Try
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Control AndAlso e.KeyCode = Keys.X Then
                        If SelectedNode.GetNodeCount(True) = 0 Then
                            oBackupNode = SelectedNode
                            RaiseEvent NodeCopy(Me, oBackupNode)
                            Dim oNode As System.Windows.Forms.TreeNode = SelectedNode
                            Dim oTreeNode As System.Windows.Forms.TreeNode = oNode.Parent
                            Dim iIndex As Integer = oNode.Index
                            If oTreeNode IsNot Nothing Then
                                oTreeNode.Nodes(iIndex).Remove()
                                If iIndex <= oTreeNode.Nodes.Count - 1 Then
                                    Me.SelectedNode = oTreeNode.Nodes(iIndex)
                                ElseIf oTreeNode.Nodes.Count > 0 Then
                                    Me.SelectedNode = oTreeNode.Nodes(oTreeNode.Nodes.Count - 1)
                                End If
                            ElseIf Me.Nodes.Count > 1 Then
                                Me.Nodes(iIndex).Remove()
                                If iIndex <= Me.Nodes.Count - 1 Then
                                    Me.SelectedNode = Me.Nodes(iIndex)
                                ElseIf Me.Nodes.Count > 0 Then
                                    Me.SelectedNode = Me.Nodes(Me.Nodes.Count - 1)
                                End If
                            ElseIf AllowUserDeleteLastNode Then
                                Me.Nodes.Clear()
                            End If
                            RaiseEvent NodeDelete(Me, oNode)
                        End If
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            End If

            ' Delete without Shift removes the selection with the cut rules but keeps nothing for
            ' pasting; Shift+Delete belongs to AllowUserDeleteSubNodes.
            If AllowUserDeleteNode Then
                Try
                    If e.KeyCode = Keys.Delete AndAlso System.Windows.Forms.Control.ModifierKeys <> Keys.Shift Then
                        Dim oNode As System.Windows.Forms.TreeNode = SelectedNode
                        Dim oTreeNode As System.Windows.Forms.TreeNode = oNode.Parent
                        Dim iIndex As Integer = oNode.Index
                        If oTreeNode IsNot Nothing Then
                            oTreeNode.Nodes(iIndex).Remove()
                            If iIndex <= oTreeNode.Nodes.Count - 1 Then
                                Me.SelectedNode = oTreeNode.Nodes(iIndex)
                            ElseIf oTreeNode.Nodes.Count > 0 Then
                                Me.SelectedNode = oTreeNode.Nodes(oTreeNode.Nodes.Count - 1)
                            End If
                        ElseIf Me.Nodes.Count > 1 Then
                            Me.Nodes(iIndex).Remove()
                            If iIndex <= Me.Nodes.Count - 1 Then
                                Me.SelectedNode = Me.Nodes(iIndex)
                            ElseIf Me.Nodes.Count > 0 Then
                                Me.SelectedNode = Me.Nodes(Me.Nodes.Count - 1)
                            End If
                        ElseIf AllowUserDeleteLastNode Then
                            Me.Nodes.Clear()
                        End If
                        RaiseEvent NodeDelete(Me, oNode)
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            ElseIf AllowUserDeleteEndNode Then
                Try
                    If e.KeyCode = Keys.Delete AndAlso System.Windows.Forms.Control.ModifierKeys <> Keys.Shift Then
                        If SelectedNode.GetNodeCount(True) = 0 Then
                            Dim oNode As System.Windows.Forms.TreeNode = SelectedNode
                            Dim oTreeNode As System.Windows.Forms.TreeNode = oNode.Parent
                            Dim iIndex As Integer = oNode.Index
                            If oTreeNode IsNot Nothing Then
                                oTreeNode.Nodes(iIndex).Remove()
                                If iIndex <= oTreeNode.Nodes.Count - 1 Then
                                    Me.SelectedNode = oTreeNode.Nodes(iIndex)
                                ElseIf oTreeNode.Nodes.Count > 0 Then
                                    Me.SelectedNode = oTreeNode.Nodes(oTreeNode.Nodes.Count - 1)
                                End If
                            ElseIf Me.Nodes.Count > 1 Then
                                Me.Nodes(iIndex).Remove()
                                If iIndex <= Me.Nodes.Count - 1 Then
                                    Me.SelectedNode = Me.Nodes(iIndex)
                                ElseIf Me.Nodes.Count > 0 Then
                                    Me.SelectedNode = Me.Nodes(Me.Nodes.Count - 1)
                                End If
                            ElseIf AllowUserDeleteLastNode Then
                                Me.Nodes.Clear()
                            End If
                            RaiseEvent NodeDelete(Me, oNode)
                        End If
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            End If

            ' F2 starts a label edit on the selection, turning LabelEdit on just for it; the
            ' leaf-only variant requires no descendants.
            If AllowUserRenameNode Then
                Try
                    If e.KeyCode = Keys.F2 Then
                        MyBase.LabelEdit = True
                        SelectedNode.BeginEdit()
                        RaiseEvent NodeBeginRename(Me, SelectedNode)
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            ElseIf AllowUserRenameEndNode Then
                Try
                    If e.KeyCode = Keys.F2 AndAlso SelectedNode.GetNodeCount(True) = 0 Then
                        MyBase.LabelEdit = True
                        SelectedNode.BeginEdit()
                        RaiseEvent NodeBeginRename(Me, SelectedNode)
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            End If

            ' A GUID Name keys each inserted node distinctly. With a selection a clone is added,
            ' and NodeNew receives the uncloned node, which matches the added one by Text and
            ' Name; with no selection the exception path adds oNode itself at root level.
            If AllowUserNewSubNode Then
                Try
                    If e.KeyCode = Keys.Insert And Not Windows.Forms.Control.ModifierKeys = Keys.Shift Then
                        Dim oNode As New System.Windows.Forms.TreeNode()
                        oNode.Text = Me.NewNodeName
                        oNode.Name = Guid.NewGuid.ToString
                        Try
                            SelectedNode.Nodes.Add(DirectCast(oNode.Clone(), TreeNode))
                        Catch
                            Me.Nodes.Add(oNode)
                        End Try
                        RaiseEvent NodeNew(Me, SelectedNode, oNode)
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            ElseIf AllowUserNewEndSubNode Then
                Try
                    If e.KeyCode = Keys.Insert And Not Windows.Forms.Control.ModifierKeys = Keys.Shift Then
                        ' Leaf-only variant; nodes it creates get no GUID Name.
                        Dim oNode As New System.Windows.Forms.TreeNode()
                        oNode.Text = Me.NewNodeName
                        Try
                            If SelectedNode.GetNodeCount(True) = 0 Then
                                SelectedNode.Nodes.Add(DirectCast(oNode.Clone(), TreeNode))
                            End If
                        Catch
                            Me.Nodes.Add(oNode)
                        End Try
                        RaiseEvent NodeNew(Me, SelectedNode, oNode)
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            End If

            If AllowUserDeleteSubNodes Then
                Try
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Shift AndAlso e.KeyCode = Keys.Delete Then
                        ' The children are copied into an array first, so removing them does not
                        ' alter the collection being enumerated.
                        Dim aoSubNodes(SelectedNode.Nodes.Count - 1) As System.Windows.Forms.TreeNode
                        SelectedNode.Nodes.CopyTo(aoSubNodes, 0)
                        For Each oTreeNode As System.Windows.Forms.TreeNode In aoSubNodes
                            Me.Nodes.Remove(oTreeNode)
                            RaiseEvent NodeDelete(Me, oTreeNode)
                        Next
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            End If

            If AllowUserPasteSubNode Then
                Try
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Shift AndAlso e.KeyCode = Keys.V Then
                        ' Children of the kept node are cloned one by one, each after its own
                        ' NodePaste event.
                        For Each oTreeNode As System.Windows.Forms.TreeNode In oBackupNode.Nodes
                            RaiseEvent NodePaste(Me, SelectedNode, oTreeNode)
                            SelectedNode.Nodes.Add(DirectCast(oTreeNode.Clone(), TreeNode))
                        Next
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            End If

            If AllowUserNewNode Then
                Try
                    ' Shift+Insert adds a sibling under the selection's parent; NodeNew gets that
                    ' parent, Nothing at root level.
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Shift AndAlso e.KeyCode = Keys.Insert Then
                        Dim oNode As New System.Windows.Forms.TreeNode()
                        oNode.Text = Me.NewNodeName
                        Try
                            SelectedNode.Parent.Nodes.Add(DirectCast(oNode.Clone(), TreeNode))
                        Catch
                            Me.Nodes.Add(oNode)
                        End Try
                        RaiseEvent NodeNew(Me, SelectedNode.Parent, oNode)
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try
            End If

            If AllowUserMoveNode OrElse AllowUserMoveUpDownNode Then

                Try
                    ' Moving inserts a clone and removes the node, so the moved node is a new
                    ' object and references held in oBackupNode or the selection list still point
                    ' at the removed one. Shift+Up inserts the clone one place earlier.
                    If System.Windows.Forms.Control.ModifierKeys = Keys.Shift AndAlso e.KeyCode = Keys.Up Then
                        Dim oNode As System.Windows.Forms.TreeNode = SelectedNode
                        Dim oTreeNode As System.Windows.Forms.TreeNode = oNode.Parent
                        If oNode.Parent IsNot Nothing Then
                            oNode.Parent.Nodes.Insert(oNode.Index - 1, DirectCast(oNode.Clone(), TreeNode))
                            oNode.Remove()
                            Me.SelectedNode = oTreeNode.Nodes(oNode.Index - 1)
                        Else
                            Me.Nodes.Insert(oNode.Index - 1, DirectCast(oNode.Clone(), TreeNode))
                            oNode.Remove()
                            Me.SelectedNode = Me.Nodes(oNode.Index - 1)
                        End If
                    ElseIf System.Windows.Forms.Control.ModifierKeys = Keys.Shift AndAlso e.KeyCode = Keys.Down Then
                        Dim oNode As System.Windows.Forms.TreeNode = SelectedNode
                        Dim oTreeNode As System.Windows.Forms.TreeNode = oNode.Parent
                        If oNode.Parent IsNot Nothing Then
                            ' Shift+Down inserts at Index + 2 because the node is still present:
                            ' in A, B, C, moving A inserts its clone at 2, giving A, B, A', C, and
                            ' removing A leaves B, A', C.
                            oNode.Parent.Nodes.Insert(oNode.Index + 2, DirectCast(oNode.Clone(), TreeNode))
                            oNode.Remove()
                            Me.SelectedNode = oTreeNode.Nodes(oNode.Index)
                        Else
                            Me.Nodes.Insert(oNode.Index + 2, DirectCast(oNode.Clone(), TreeNode))
                            oNode.Remove()
                            Me.SelectedNode = Me.Nodes(oNode.Index)
                        End If
                    End If
                Catch ex As Exception
                    HandleException(ex)
                Finally
                    MyBase.EndUpdate()
                End Try

                If AllowUserMoveNode Then

                    Try
                        ' Shift+Left outdents: the clone goes right after the node's parent among
                        ' that parent's siblings, or among the roots when the parent is a root; if
                        ' P holds X, X's clone follows P.
                        If System.Windows.Forms.Control.ModifierKeys = Keys.Shift AndAlso e.KeyCode = Keys.Left Then
                            Dim oNode As System.Windows.Forms.TreeNode = SelectedNode
                            Dim oTreeNode As System.Windows.Forms.TreeNode = oNode.Parent
                            Dim sPlace As String = oNode.Name
                            If oTreeNode.Parent IsNot Nothing Then
                                Dim iLeft As Integer = oNode.Parent.Index + 1
                                oTreeNode.Parent.Nodes.Insert(iLeft, DirectCast(oNode.Clone(), TreeNode))
                                oTreeNode.Nodes(oNode.Index).Remove()
                                Me.SelectedNode = oTreeNode.Parent.Nodes(iLeft)
                            ElseIf oTreeNode IsNot Nothing Then
                                Dim iLeft As Integer = oNode.Parent.Index + 1
                                Me.Nodes.Insert(iLeft, DirectCast(oNode.Clone(), TreeNode))
                                oNode.Remove()
                                Me.SelectedNode = Me.Nodes(iLeft)
                            End If
                        ElseIf System.Windows.Forms.Control.ModifierKeys = Keys.Shift AndAlso e.KeyCode = Keys.Right Then
                            Dim o As System.Windows.Forms.TreeNode = SelectedNode
                            Dim oTreeNode As System.Windows.Forms.TreeNode = o.Parent
                        End If
                    Catch ex As Exception
                        HandleException(ex)
                    Finally
                        MyBase.EndUpdate()
                    End Try

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Central multi-selection step used by clicks, arrow keys and the SelectedNode setter. With no
    ''' anchor or Ctrl alone the node is toggled; Shift alone selects a range from the anchor; any
    ''' other modifier state selects just this node. Ctrl-deselecting a node leaves it as the
    ''' anchor. Repainting is suspended until the end, and OnAfterSelect reports the resulting
    ''' anchor.
    ''' </summary>
    Private Sub SelectNode(ByVal oTreeNode As System.Windows.Forms.TreeNode)
        Try
            MyBase.BeginUpdate()

            If oSelectedNode Is Nothing OrElse System.Windows.Forms.Control.ModifierKeys = Keys.Control Then
                Dim bCurrent As Boolean = aoSelectedNodes.Contains(oTreeNode)
                ToggleNode(oTreeNode, Not bCurrent)
            ElseIf System.Windows.Forms.Control.ModifierKeys = Keys.Shift Then
                Dim oPrev As System.Windows.Forms.TreeNode = oSelectedNode
                Dim oCurrent As System.Windows.Forms.TreeNode = oTreeNode
                ' Range between siblings: walk visible nodes from the anchor toward the target,
                ' adding each, stopping early at the start or end of the visible list; earlier
                ' selections are kept.
                If oPrev.Parent Is oCurrent.Parent Then
                    If oPrev.Index < oCurrent.Index Then
                        While oPrev IsNot oCurrent
                            Dim oNext As System.Windows.Forms.TreeNode = oPrev.NextVisibleNode
                            If oNext Is Nothing Then
                                Exit While
                            End If
                            Call ToggleNode(oNext, True)
                            oPrev = oNext
                        End While
                    ElseIf oPrev.Index > oCurrent.Index Then
                        While oPrev IsNot oCurrent
                            Dim oParent As System.Windows.Forms.TreeNode = oPrev.PrevVisibleNode
                            If oParent Is Nothing Then
                                Exit While
                            End If
                            Call ToggleNode(oParent, True)
                            oPrev = oParent
                        End While
                    End If
                Else
                    ' Different parents: both nodes are lifted to the shallower level and then to
                    ' ancestors that share a parent, whose indexes give the direction. From A.1 to
                    ' a root B after A, A.1 is lifted to A, A precedes B, so the walk runs
                    ' forward.
                    Dim oPrevParent As System.Windows.Forms.TreeNode = oPrev
                    Dim oNextParent As System.Windows.Forms.TreeNode = oCurrent
                    Dim iLevel As Integer = Math.Min(oPrevParent.Level, oNextParent.Level)
                    Do While oPrevParent.Level > iLevel
                        oPrevParent = oPrevParent.Parent
                    Loop
                    Do While oNextParent.Level > iLevel
                        oNextParent = oNextParent.Parent
                    Loop
                    Do While oPrevParent.Parent IsNot oNextParent.Parent
                        oPrevParent = oPrevParent.Parent
                        oNextParent = oNextParent.Parent
                    Loop
                    If oPrevParent.Index < oNextParent.Index Then
                        While oPrev IsNot oCurrent
                            Dim oNext As System.Windows.Forms.TreeNode = oPrev.NextVisibleNode
                            If oNext Is Nothing Then
                                Exit While
                            End If
                            Call ToggleNode(oNext, True)
                            oPrev = oNext
                        End While
                    ElseIf oPrevParent.Index > oNextParent.Index Then
                        While oPrev IsNot oCurrent
                            Dim oParent As System.Windows.Forms.TreeNode = oPrev.PrevVisibleNode
                            If oParent Is Nothing Then
                                Exit While
                            End If
                            Call ToggleNode(oParent, True)
                            oPrev = oParent
                        End While
                    ElseIf oPrev.Level < oCurrent.Level Then
                        ' Equal ancestors mean one node lies inside the other's branch, so a
                        ' deeper target lies forward and a shallower one backward.
                        While oPrev IsNot oCurrent
                            Dim oNext As System.Windows.Forms.TreeNode = oPrev.NextVisibleNode
                            If oNext Is Nothing Then
                                Exit While
                            End If
                            Call ToggleNode(oNext, True)
                            oPrev = oNext
                        End While
                    Else
                        While oPrev IsNot oCurrent
                            Dim oParent As System.Windows.Forms.TreeNode = oPrev.PrevVisibleNode
                            If oParent Is Nothing Then
                                Exit While
                            End If
                            Call ToggleNode(oParent, True)
                            oPrev = oParent
                        End While
                    End If
                End If
            Else
                Call SelectSingleNode(oTreeNode)
            End If

            ' AfterSelect is raised with the anchor, which after a range walk is the last node the
            ' walk reached.
            OnAfterSelect(New TreeViewEventArgs(oSelectedNode))
        Finally
            MyBase.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Restores every listed node to the control's colours, not to any colour it had before; the
    ''' Finally still empties the list and anchor if recolouring throws.
    ''' </summary>
    Private Sub ClearSelectedNodes()
        Try
            For Each oTreeNode As System.Windows.Forms.TreeNode In aoSelectedNodes
                oTreeNode.BackColor = Me.BackColor
                oTreeNode.ForeColor = Me.ForeColor
            Next
        Finally
            aoSelectedNodes.Clear()
            oSelectedNode = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the whole selection with one node and scrolls it into view; Nothing is ignored,
    ''' leaving the selection unchanged.
    ''' </summary>
    Private Sub SelectSingleNode(ByVal oTreeNode As System.Windows.Forms.TreeNode)
        If oTreeNode IsNot Nothing Then
            Call ClearSelectedNodes()
            Call ToggleNode(oTreeNode, True)
            oTreeNode.EnsureVisible()
        End If
    End Sub

    ''' <summary>
    ''' Selecting makes the node the anchor, lists it once and paints it with the system highlight
    ''' colours; deselecting unlists it and paints it in the control's colours but leaves the anchor
    ''' alone.
    ''' </summary>
    Private Sub ToggleNode(ByVal oTreeNode As System.Windows.Forms.TreeNode, ByVal bSelectNode As Boolean)
        If bSelectNode Then
            oSelectedNode = oTreeNode
            If aoSelectedNodes.Contains(oTreeNode) = False Then
                aoSelectedNodes.Add(oTreeNode)
            End If
            oTreeNode.BackColor = System.Drawing.SystemColors.Highlight
            oTreeNode.ForeColor = System.Drawing.SystemColors.HighlightText
        Else
            aoSelectedNodes.Remove(oTreeNode)
            oTreeNode.BackColor = Me.BackColor
            oTreeNode.ForeColor = Me.ForeColor
        End If
    End Sub

    ''' <summary>
    ''' Caught exceptions passed here keep only their message, in LastError.
    ''' </summary>
    Private Sub HandleException(ex As Exception)
        sLastError = ex.Message
    End Sub

    ''' <summary>
    ''' Adds one node per child of oNode, named by the XML node name, and recurses. A text child
    ''' appears as a "#text" node holding its decoded, non-blank value, and an element without
    ''' children ends at the caught exception from its Nothing Value.
    ''' </summary>
    Private Sub FillTreeView(ByVal oCurrentCollection As System.Windows.Forms.TreeNodeCollection, ByVal oNode As System.Xml.XmlNode)
        Dim aXmlValue As String()
        Dim oTreeNode As System.Windows.Forms.TreeNode

        ' When the node's markup contains "=", the text before the first ">" is its start tag,
        ' added with ">" restored if it is more than the bare tag: <Item id="1"> adds that start
        ' tag as a node. A parent whose markup has "=" only in descendants has a bare start tag
        ' and adds nothing.
        If Not String.IsNullOrEmpty(oNode.OuterXml) AndAlso oNode.OuterXml.IndexOf("=") > 0 Then
            aXmlValue = oNode.OuterXml.Split(">")
            If aXmlValue(0).Contains(oNode.Name) = True AndAlso "<" & oNode.Name & ">" <> aXmlValue(0) & ">" Then
                oCurrentCollection.Add(XmlDecode(aXmlValue(0)) & ">")
            End If
        End If

        For Each XmlNode As System.Xml.XmlNode In oNode.ChildNodes
            oTreeNode = oCurrentCollection.Add(XmlNode.Name)
            FillTreeView(oTreeNode.Nodes, XmlNode)
        Next

        If oNode.HasChildNodes = False Then
            Try
                If Not oNode.Value.Trim = "" Then
                    oCurrentCollection.Add(XmlDecode(oNode.Value))
                End If
            Catch

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Depth-first, so element order and nesting match the tree; XmlRemoveChar strips markup
    ''' characters, but CreateElement still rejects other invalid names.
    ''' </summary>
    Private Sub SaveNodes(ByVal oNode As System.Xml.XmlNode, ByVal oCurrentNodes As System.Windows.Forms.TreeNodeCollection)
        Dim oSaveNode As System.Xml.XmlNode

        For Each oTreeNode As System.Windows.Forms.TreeNode In oCurrentNodes
            oSaveNode = oNode.AppendChild(oNode.OwnerDocument.CreateElement(XmlRemoveChar(oTreeNode.Text)))
            SaveNodes(oSaveNode, oTreeNode.Nodes)
        Next
    End Sub

#Region "Macthing Directories"

    ''' <summary>
    ''' Rebuilds the roots for the file modes. The ImageList is emptied, or created at 32-bit depth
    ''' when none is assigned, and an icon from shell32.dll is stored under the "Folder16x16.png"
    ''' key that folder nodes use.
    ''' </summary>
    Private Sub RefreshDrives()
        Dim oTreeNode As System.Windows.Forms.TreeNode
        Dim oDriveInfo As System.IO.DriveInfo

        MyBase.Nodes.Clear()

        Try
            MyBase.ImageList.Images.Clear()
        Catch
            MyBase.ImageList = New System.Windows.Forms.ImageList
            MyBase.ImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        End Try

        MyBase.ImageList.Images.Add("Folder16x16.png", GetIcon("shell32.dll", False, 3))

        If String.IsNullOrEmpty(BasePath) Then

            ' One root per drive, its text without the backslash ("C:\" gives "C:") while Tag
            ' keeps "C:\" for Read_Directory; each drive's icon is keyed by that text.
            For Each oDriveInfo In System.IO.DriveInfo.GetDrives()
                oTreeNode = MyBase.Nodes.Add(oDriveInfo.Name.Replace("\", ""), oDriveInfo.Name.Replace("\", ""))

                oTreeNode.Tag = oDriveInfo.Name

                Try
                    MyBase.ImageList.Images.Add(oTreeNode.FullPath, GetIcon(oTreeNode.FullPath, False))
                    oTreeNode.SelectedImageKey = oTreeNode.FullPath
                    oTreeNode.StateImageKey = oTreeNode.FullPath
                    oTreeNode.ImageKey = oTreeNode.FullPath
                Catch

                End Try

                ' A drive other than A: that has subfolders, or in file modes files, gets an "o"
                ' placeholder child so it shows an expand glyph; OnBeforeExpand replaces it with
                ' real content.
                If oTreeNode.FullPath <> "A:" AndAlso Me.DirectoryHasSubs(oDriveInfo.Name, Not tMode = eTreeMode.Directory) Then

                    oTreeNode.Nodes.Add("o", "o")
                    oTreeNode.ToolTipText = oDriveInfo.VolumeLabel

                    Try
                        MyBase.ImageList.Images.Add(oTreeNode.FullPath, GetIcon(oTreeNode.FullPath, False))
                        oTreeNode.SelectedImageKey = oTreeNode.FullPath
                        oTreeNode.StateImageKey = oTreeNode.FullPath
                        oTreeNode.ImageKey = oTreeNode.FullPath
                    Catch

                    End Try

                End If

                If tMode = eTreeMode.FileADS Or tMode = eTreeMode.ADS Then

                    ' Stream listing is skipped for A:, for drives that are not ready and for
                    ' FAT32 volumes; the streams of a drive root become extra root nodes "C: |
                    ' name" that reuse the drive's icon.
                    If Not oTreeNode.FullPath = "A:" AndAlso oDriveInfo.IsReady AndAlso Not oDriveInfo.DriveFormat = "FAT32" Then
                        Try

                            Dim aAlternateDataStreams As System.Collections.Generic.List(Of String) = ListADS(oTreeNode.FullPath.Replace("\\", "\"))

                            If aAlternateDataStreams.Count > 0 Then
                                Dim sFolder As String = oTreeNode.FullPath
                                For Each sFileADS In aAlternateDataStreams
                                    oTreeNode = MyBase.Nodes.Add(sFolder & " | " & sFileADS, sFolder & " | " & sFileADS)
                                    oTreeNode.Tag = sFolder & " | " & sFileADS
                                    oTreeNode.SelectedImageKey = sFolder
                                    oTreeNode.StateImageKey = sFolder
                                    oTreeNode.ImageKey = sFolder
                                Next
                            End If
                        Catch

                        End Try
                    End If
                End If

            Next

        Else

            ' With BasePath, one root named after its last folder: "C:\Data\Sub" gives "Sub",
            ' tagged with the full path and shown with the folder icon.
            Dim oDirectories As String() = SplitDirectoryPath(BasePath)

            Dim oDriveANI As New System.IO.DriveInfo(BasePath)
            oTreeNode = MyBase.Nodes.Add(oDirectories(oDirectories.Length - 1), oDirectories(oDirectories.Length - 1))
            oTreeNode.Tag = BasePath
            Try
                oTreeNode.SelectedImageKey = "Folder16x16.png"
                oTreeNode.StateImageKey = "Folder16x16.png"
                oTreeNode.ImageKey = "Folder16x16.png"
            Catch

            End Try

            If Not oTreeNode.FullPath = "A:" AndAlso DirectoryHasSubs(BasePath, Not tMode = eTreeMode.Directory) Then

                oTreeNode.Nodes.Add("o", "o")
                oTreeNode.ToolTipText = BasePath

                Try
                    oTreeNode.SelectedImageKey = "Folder16x16.png"
                    oTreeNode.StateImageKey = "Folder16x16.png"
                    oTreeNode.ImageKey = "Folder16x16.png"
                Catch

                End Try

            End If

            If tMode = eTreeMode.FileADS OrElse tMode = eTreeMode.ADS Then

                If Not oTreeNode.FullPath = "A:" AndAlso oDriveANI.IsReady AndAlso Not oDriveANI.DriveFormat = "FAT32" Then


                    Try
                        Dim aAlternateDataStreams As System.Collections.Generic.List(Of String) = ListADS(oTreeNode.FullPath.Replace("\\", "\"))

                        If aAlternateDataStreams.Count > 0 Then
                            Dim sFolder As String = oTreeNode.FullPath
                            For Each sFileADS In aAlternateDataStreams
                                oTreeNode = MyBase.Nodes.Add(sFolder & " | " & sFileADS, sFolder & " | " & sFileADS)
                                oTreeNode.Tag = sFolder & " | " & sFileADS
                                oTreeNode.SelectedImageKey = sFolder
                                oTreeNode.StateImageKey = sFolder
                                oTreeNode.ImageKey = sFolder
                            Next
                        End If
                    Catch

                    End Try
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills a folder node from the path in its Tag, which RefreshDrives and this method set.
    ''' Children are cleared first, removing the placeholder, and folders come before files.
    ''' Repainting is suspended and the wait cursor shown; an exception stops filling, keeping the
    ''' nodes added so far.
    ''' </summary>
    Private Sub Read_Directory(ByVal oDirectoryNode As System.Windows.Forms.TreeNode)
        Dim oDirectoryInfo As New System.IO.DirectoryInfo(oDirectoryNode.Tag)
        Dim oTreeNode As System.Windows.Forms.TreeNode
        Dim oDriveInfo As System.IO.DriveInfo = Nothing

        ' Finds the drive holding the folder so the stream listing can test IsReady and
        ' DriveFormat.
        For Each oDriveItem In System.IO.DriveInfo.GetDrives()
            oDriveInfo = oDriveItem
            If oDriveInfo.Name = oDirectoryInfo.Root.ToString Then
                Exit For
            End If
        Next

        MyBase.BeginUpdate()
        oDirectoryNode.Nodes.Clear()

        Try

            Me.Cursor = Cursors.WaitCursor


            For Each oDirectoryInfoItem In oDirectoryInfo.GetDirectories()

                ' Each folder node is keyed by full path and tagged with it for its own later
                ' expansion; a placeholder child marks folders with content.
                oTreeNode = oDirectoryNode.Nodes.Add(oDirectoryInfoItem.FullName, oDirectoryInfoItem.Name)
                oTreeNode.Tag = oDirectoryInfoItem.FullName

                Try
                    oTreeNode.SelectedImageKey = "Folder16x16.png"
                    oTreeNode.StateImageKey = "Folder16x16.png"
                    oTreeNode.ImageKey = "Folder16x16.png"
                Catch

                End Try

                If DirectoryHasSubs(oDirectoryInfoItem.FullName, Not tMode = eTreeMode.Directory) Then
                    oTreeNode.Nodes.Add(oDirectoryInfo.FullName, oDirectoryInfo.Name)
                    Try
                        oTreeNode.SelectedImageKey = "Folder16x16.png"
                        oTreeNode.StateImageKey = "Folder16x16.png"
                        oTreeNode.ImageKey = "Folder16x16.png"
                    Catch

                    End Try
                End If

                ' In ADS modes a folder's streams become siblings "Name | stream" right after it,
                ' with only the stream name in Tag.
                If tMode = eTreeMode.FileADS Or tMode = eTreeMode.ADS Then

                    Try
                        Dim aAlternateDataStreams As System.Collections.Generic.List(Of String) = ListADS(oTreeNode.FullPath.Replace("\\", "\"))

                        If aAlternateDataStreams.Count > 0 Then
                            For Each sFileADS In aAlternateDataStreams
                                oTreeNode = oDirectoryNode.Nodes.Add(oDirectoryInfoItem.FullName & " | " & sFileADS, oDirectoryInfoItem.Name & " | " & sFileADS)
                                oTreeNode.Tag = sFileADS

                                oTreeNode.SelectedImageKey = "Folder16x16.png"
                                oTreeNode.StateImageKey = "Folder16x16.png"
                                oTreeNode.ImageKey = "Folder16x16.png"
                            Next
                        End If
                    Catch

                    End Try
                End If

            Next

            If tMode <> eTreeMode.Directory Then

                For Each oFileInfoItem In oDirectoryInfo.GetFiles()

                    ' A file is listed when no filter is set or its lower-cased extension is a
                    ' filter key; in ADS mode it is listed only if it has at least one stream.
                    If String.IsNullOrEmpty(sFileFilter) OrElse dicFileFilter.ContainsKey(GetFileExtension(oFileInfoItem.FullName).ToLower) Then

                        Dim aFileADS As System.Collections.Generic.List(Of String) = Nothing

                        If tMode = eTreeMode.FileADS Or tMode = eTreeMode.ADS Then

                            If oDriveInfo.IsReady AndAlso Not oDriveInfo.DriveFormat = "FAT32" Then

                                aFileADS = ListADS(oFileInfoItem.FullName)

                            End If
                        End If

                        If Not tMode = eTreeMode.ADS OrElse aFileADS.Count > 0 Then

                            oTreeNode = oDirectoryNode.Nodes.Add(oFileInfoItem.FullName, oFileInfoItem.Name)
                            oTreeNode.Tag = oFileInfoItem.FullName

                            Try
                                ' Executables, icon and cursor files and files without extension
                                ' get an icon of their own keyed by path; other files share one
                                ' image per extension. The image is stored under the extension as
                                ' written while the node uses the lower-cased key, which the
                                ' ImageList resolves because its key lookups ignore case.
                                Dim sKey As String = GetFileExtension(oTreeNode.FullPath).ToLower
                                If sKey = ".exe" OrElse sKey = ".ico" OrElse sKey = ".cur" OrElse sKey = ".ani" OrElse sKey = "" Then
                                    MyBase.ImageList.Images.Add(oTreeNode.FullPath, GetIcon(oTreeNode.FullPath, False))
                                    sKey = oTreeNode.FullPath
                                Else
                                    If Not MyBase.ImageList.Images.Keys.Contains(GetFileExtension(oTreeNode.FullPath)) Then
                                        MyBase.ImageList.Images.Add(GetFileExtension(oTreeNode.FullPath), GetIcon(oTreeNode.FullPath, False))
                                    End If
                                End If

                                oTreeNode.SelectedImageKey = sKey
                                oTreeNode.StateImageKey = sKey
                                oTreeNode.ImageKey = sKey

                                If tMode = eTreeMode.FileADS Or tMode = eTreeMode.ADS Then

                                    If oDriveInfo.IsReady AndAlso Not oDriveInfo.DriveFormat = "FAT32" Then

                                        Try
                                            If aFileADS.Count > 0 Then
                                                For Each sFileADS In aFileADS
                                                    ' Each stream of the file follows it as a sibling
                                                    ' "name | stream" using the file's icon key.
                                                    oTreeNode = oDirectoryNode.Nodes.Add(oFileInfoItem.FullName & " | " & sFileADS, oFileInfoItem.Name & " | " & sFileADS)
                                                    oTreeNode.Tag = sFileADS
                                                    oTreeNode.SelectedImageKey = sKey
                                                    oTreeNode.StateImageKey = sKey
                                                    oTreeNode.ImageKey = sKey
                                                Next
                                            End If
                                        Catch

                                        End Try

                                    End If

                                End If

                            Catch

                            End Try

                        End If
                    End If

                Next
            End If

        Catch

        End Try

        MyBase.EndUpdate()

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' True when the folder has a subfolder, or with bFiles a file; any error, such as denied
    ''' access, gives False, so such folders show no expand glyph.
    ''' </summary>
    Private Function DirectoryHasSubs(ByVal sFolder As String, Optional ByVal bFiles As Boolean = True) As Boolean
        Try
            If New System.IO.DirectoryInfo(sFolder.Trim()).GetDirectories.Length > 0 Then
                Return True
            ElseIf bFiles AndAlso New System.IO.DirectoryInfo(sFolder.Trim()).GetFiles.Length > 0 Then
                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Extension with its dot from FileInfo, the part after the last dot: "a.tar.gz" gives ".gz", a
    ''' name without a dot gives "", and an invalid path is caught and also gives "".
    ''' </summary>
    Public Shared Function GetFileExtension(ByVal sFileName As String) As String

        Try

            Dim oFileInfo As New System.IO.FileInfo(sFileName.Trim())
            Return oFileInfo.Extension

        Catch
            Return ""
        End Try

    End Function

#Region "Alternative Data Streams"

    ''' <summary>
    ''' Win32 entry points for ListADS. BackupRead is declared twice under different names so one
    ''' call can fill the header structure and another a character buffer for the name; the context
    ''' handle carries the read position between all calls on one file.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("kernel32", EntryPoint:="CloseHandle", SetLastError:=True)> _
    Private Shared Function CloseHandle(ByVal hHandle As IntPtr) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("kernel32", EntryPoint:="CreateFile", SetLastError:=True)> _
    Private Shared Function CreateFile(ByVal lpFileName As String, ByVal dwDesiredAccess As UInteger, ByVal dwShareMode As UInteger, ByVal attr As IntPtr, ByVal dwCreationDisposition As UInteger, ByVal dwFlagsAndAttributes As UInteger, ByVal hTemplateFile As IntPtr) As IntPtr
    End Function

    <System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="BackupRead", SetLastError:=True)> _
    Private Shared Function BackupRead_Header(ByVal handle As IntPtr, <System.Runtime.InteropServices.Out()> ByRef header As WIN32_STREAM_ID, ByVal headSize As Integer, ByRef bytesRead As Integer, ByVal abort As Boolean, ByVal processSecurity As Boolean, ByRef context As IntPtr) As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="BackupRead", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function BackupRead_Name(ByVal handle As IntPtr, <System.Runtime.InteropServices.Out()> ByVal name() As Char, ByVal nameSize As Integer, ByRef bytesRead As Integer, ByVal abort As Boolean, ByVal processSecurity As Boolean, ByRef context As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' BackupSeek skips forward within the current stream's data but not past its end, so asking
    ''' for the largest count moves to the next header.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="BackupSeek", ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function BackupSeek(ByVal handle As IntPtr, ByVal lowBytesToSeek As Integer, ByVal highBytesToSeek As Integer, ByRef lowByteSeeked As Integer, ByRef highByteSeeked As Integer, ByRef context As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Returns the names of the alternate data streams of a file, folder or drive root, or an empty
    ''' list when it cannot be opened. Each pass reads a header, reads and records the stream's name
    ''' when it has one, and skips the stream's data, until BackupRead reports no more bytes.
    ''' </summary>
    Private Function ListADS(ByVal sFileName As String) As System.Collections.Generic.List(Of String)
        Dim lContext As IntPtr
        Dim lBytesRead As Integer
        Dim hFile As IntPtr
        Dim title As WIN32_STREAM_ID
        Dim headerSize As Integer = Runtime.InteropServices.Marshal.SizeOf(title)
        Dim bName() As Char
        Dim aAlternateDataStreams As New System.Collections.Generic.List(Of String)
        hFile = CreateFile(sFileName, GENERIC_READ, _
                           FILE_SHARE_READ, IntPtr.Zero, _
                           OPEN_EXISTING, FILE_FLAG_BACKUP_SEMANTICS, _
                           IntPtr.Zero)
        If hFile.ToInt32 <> INVALID_HANDLE_VALUE Then
            Do
                Dim readFromKey As Boolean = BackupRead_Header(hFile, title, _
                                                          headerSize, lBytesRead, False, True, lContext)
                ' End of data? Then exit.
                If Not readFromKey OrElse lBytesRead = 0 Then
                    Exit Do
                End If
                ' Unnamed streams, such as the main data, have StreamNameSize 0 and are not
                ' listed.
                If title.StreamNameSize > 0 Then
                    ReDim bName(title.StreamNameSize)
                    readFromKey = BackupRead_Name(hFile, bName, _
                                                  title.StreamNameSize, lBytesRead, False, True, lContext)
                    If readFromKey = False Then
                        Exit Do
                    End If
                    ' StreamNameSize counts bytes of UTF-16 text, so halving gives characters.
                    ' Names look like ":notes:$DATA", and the part between the first two colons,
                    ' "notes", is kept.
                    aAlternateDataStreams.Add(New String(bName, 0, title.StreamNameSize \ 2).Split(":")(1))
                End If
                Dim lowBytesSeeked, highBytesSeeked As Integer
                ' &HFFFFFFFF is -1 as an Integer, so both halves ask for the largest unsigned
                ' count; BackupSeek stops at the end of the stream.
                BackupSeek(hFile, &HFFFFFFFF, &HFFFFFFFF, lowBytesSeeked, _
                           highBytesSeeked, lContext)
            Loop While lBytesRead > 0
            ' A final call with abort True lets BackupRead release the context it allocated; the
            ' handle is closed after it.
            If lContext <> IntPtr.Zero Then
                BackupRead_Header(hFile, title, 0, lBytesRead, True, False, lContext)
            End If
            CloseHandle(hFile)
        End If
        Return aAlternateDataStreams

    End Function

#End Region

#End Region

#Region "String Manipulation"

    ''' <summary>
    ''' Replaces the four entity references &amp;amp;, &amp;gt;, &amp;lt; and &amp;apos; in text
    ''' taken from OuterXml, &amp;amp; first.
    ''' </summary>
    Private Function XmlDecode(ByVal sData As String) As String

        Dim oStringBuilder As New System.Text.StringBuilder(sData)

        oStringBuilder.Replace("&amp;", "&")
        oStringBuilder.Replace("&gt;", ">")
        oStringBuilder.Replace("&lt;", "<")
        oStringBuilder.Replace("&apos;", "'")

        Return oStringBuilder.ToString

    End Function

    ''' <summary>
    ''' Drops &amp;, &lt;, &gt; and ' from a node text before it is used as an element name:
    ''' "A&amp;B" becomes "AB".
    ''' </summary>
    Private Function XmlRemoveChar(ByVal sData As String) As String

        Dim oStringBuilder As New System.Text.StringBuilder(sData)

        oStringBuilder.Replace("&", "")
        oStringBuilder.Replace(">", "")
        oStringBuilder.Replace("<", "")
        oStringBuilder.Replace("'", "")

        Return oStringBuilder.ToString

    End Function

    ''' <summary>
    ''' Returns the folder names of a path with the deepest one last; RefreshDrives uses only that
    ''' last entry. "C:\Data\Sub" is first extended with "Empty" so walking parents starts at Sub;
    ''' the walk gives Sub, Data, C:\ and swapping from both ends gives C:\, Data, Sub.
    ''' </summary>
    Private Function SplitDirectoryPath(ByVal sFolder As String) As String()

        Try

            sFolder = sFolder.Trim()

            If Not sFolder.Substring(sFolder.Length - 1, 1) = System.IO.Path.DirectorySeparatorChar Then
                sFolder = System.IO.Path.Combine(sFolder, "Empty")
            End If

            Dim oDirectoryInfo As New System.IO.DirectoryInfo(sFolder)

            Dim aString As String() = Nothing
            Dim i As Integer = 0

            Do
                ReDim Preserve aString(i)
                oDirectoryInfo = oDirectoryInfo.Parent
                aString(i) = oDirectoryInfo.Name
                i += 1
            Loop While Not oDirectoryInfo.Parent Is Nothing

            Dim iTop As Integer = i - 1
            Dim sStore As String
            i = 0

            ' The first swap always exchanges the first and last entries, which puts the deepest
            ' name last.
            If iTop > 1 Then
                Do While Not i = iTop And Not i = iTop - 1
                    sStore = aString(i)
                    aString(i) = aString(iTop)
                    aString(iTop) = sStore
                    i += 1
                    iTop -= 1
                Loop
            ElseIf iTop = 1 Then
                sStore = aString(0)
                aString(0) = aString(1)
                aString(1) = sStore
            End If

            Return aString

        Catch

            ' A drive root such as "C:\" has no parent to name, so the walk throws and a single
            ' empty name is returned.
            Dim aString(0) As String
            aString(0) = ""

            Return aString

        End Try
    End Function

#End Region

#Region " Icons and Id's "

    ''' <summary>
    ''' Wide shell entry point that fills SHFILEINFO for GetIcon; its return value is not used.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("shell32.dll", EntryPoint:="SHGetFileInfoW", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, _
     SetLastError:=True)> _
                 Private Shared Function SHGetFileInfo( _
     ByVal pszPath As String, _
     ByVal dwFileAttributes As Int32, _
     ByRef psfi As SHFILEINFO, _
     ByVal cbFileInfo As UInt32, _
     ByVal uFlags As UInt32 _
    ) As IntPtr
    End Function

    ''' <summary>
    ''' Shell icon for a path, small or large, copied into a Bitmap. With USEFILEATTRIBUTES the icon
    ''' comes from the name, so the file need not be opened. ToBitmap makes an independent copy,
    ''' which is why the icon handle can be destroyed in Finally after the return value is built;
    ''' any failure returns Nothing.
    ''' </summary>
    Private Function GetIcon(ByVal sFileName As String, ByVal bLargeIcon As Boolean) As Bitmap

        Dim oFileInfo As SHFILEINFO
        oFileInfo = New SHFILEINFO

        Try

            ' The string buffers are pre-filled to their full marshalled length.
            oFileInfo.szDisplayName = New String(Convert.ToChar(0), 260)
            oFileInfo.szTypeName = New String(Convert.ToChar(0), 80)

            If bLargeIcon Then
                SHGetFileInfo(sFileName, 0, oFileInfo, CUInt(System.Runtime.InteropServices.Marshal.SizeOf(oFileInfo)), SHGFI_ICON Or _
                 SHGFI_USEFILEATTRIBUTES Or _
                 SHGFI_LARGEICON)
            Else
                SHGetFileInfo(sFileName, 0, oFileInfo, CUInt(System.Runtime.InteropServices.Marshal.SizeOf(oFileInfo)), SHGFI_ICON Or _
                 SHGFI_USEFILEATTRIBUTES Or _
                 SHGFI_SMALLICON)
            End If

            Dim oIcon As Drawing.Icon = Drawing.Icon.FromHandle(oFileInfo.hIcon)

            Return oIcon.ToBitmap

        Catch
            Return Nothing
        Finally
            Try
                DestroyIcon(oFileInfo.hIcon)
            Catch

            End Try
        End Try

    End Function

    ''' <summary>
    ''' Extracts the icon at nIconIndex of a module in both sizes at once; the result is the number
    ''' of icons extracted.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("shell32.dll", EntryPoint:="ExtractIconExW", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function ExtractIcon(ByVal lpszFile As String, ByVal nIconIndex As Integer, ByVal phiconLarge() As IntPtr, ByVal phiconSmall() As IntPtr, ByVal nIcons As UInteger) As UInt32
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="DestroyIcon", SetLastError:=True)> _
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Icon by index from a module, large or small, copied into a Bitmap. Both extracted handles
    ''' are destroyed in Finally whichever size was returned, and Nothing results when no icon was
    ''' extracted or the conversion failed.
    ''' </summary>
    Private Function GetIcon(ByVal sFileName As String, ByVal bLargeIcon As Boolean, ByVal nIndex As UInt32) As Bitmap

        Dim lphiconLarge(0) As IntPtr
        Dim lphiconSmall(0) As IntPtr

        Try

            Dim iResult As UInteger = ExtractIcon(sFileName, CInt(nIndex), lphiconLarge, lphiconSmall, 1)

            If bLargeIcon And iResult > 0 Then
                Return Drawing.Icon.FromHandle(lphiconLarge(0)).ToBitmap()
            ElseIf iResult > 0 Then
                Return Drawing.Icon.FromHandle(lphiconSmall(0)).ToBitmap()
            End If

        Catch

        Finally
            Try
                DestroyIcon(lphiconSmall(0))
            Catch

            End Try
            Try
                DestroyIcon(lphiconLarge(0))
            Catch

            End Try
        End Try

        Return Nothing

    End Function

#End Region

#End Region

#End Region

End Class
