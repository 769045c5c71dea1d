' Shows a folder tree rooted at the desktop. The tree holds local drives, network providers,
' domains, servers and shares and, when enabled, SQL servers with their drives and folders, and
' each selection is reported through evtTvwFolderSelected as a path string and a kind. Nodes that
' may have children carry a "Dummy" placeholder: BeforeExpand swaps it for real children chosen by
' the node's ImageIndex and Tag, and BeforeCollapse puts it back, so every expand reads fresh
' data. mtdTvwFolderDataSet builds the root and stores the SQL options, attribute mask and login
' that the fill methods share, and it must run before any method that reads Nodes(0). The public
' mtdTvwExpand and mtdTvwExpandSqlServers turn a path into upper-case node texts and walk down
' from the root, expanding each match, while varTvwEvtFolderSelectedSkip mutes selection events
' during the collapse that comes first.
Imports System.Windows.Forms
Imports System.IO
Imports System.ComponentModel

Imports DorbeRel.ssNetwerk1000

Imports DorbeRel.ssDbToegang1000

Imports clsMtdDrive
Imports clsMtdRegistry
Imports clsMtdString


''' <summary>
''' ComClass takes its class and interface identifiers from the two constants below, so changing
''' either of them changes the identity that COM clients bind to.
''' </summary>
<ComClass(usrTvwFolder.conUsrTvwIdClass, usrTvwFolder.conUsrTvwIdInterface)> _
<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Usage", "CA2214:DoNotCallOverridableMethodsInConstructors")> _
Public Class usrTvwFolder
    Inherits usrTvw

#Region "*** ComPlugable Declares ***"

    ''' <summary>
    ''' Class identifier passed to the ComClass attribute; it must stay fixed for existing COM
    ''' registrations to keep matching.
    ''' </summary>
    Friend Const conUsrTvwIdClass As String = "4667B9D9-5D25-455D-9E75-EA55596CAE07"

    ''' <summary>
    ''' Interface identifier passed to the ComClass attribute, paired with conUsrTvwIdClass.
    ''' </summary>
    Friend Const conUsrTvwIdInterface As String = "847B9E27-87D5-4532-9297-A7CDA2F3AA2B"

#End Region

    ''' <summary>
    ''' Positions in imgDlgList. BeforeExpand also uses a node's ImageIndex as that node's kind to
    ''' decide which children to add, so giving a node another image also changes what its expansion
    ''' loads.
    ''' </summary>
    Friend Enum enmImagesIndex As Integer
        encImagesIndexBureauBlad = 0
        encImagesIndexDezeComputer = 1
        encImagesIndexMijnNetwerkLocaties = 2
        encImagesIndexVolledigNetwerk = 3
        encImagesIndexProviders = 4
        encImagesIndexDomain = 5
        encImagesIndexServer = 6
        encImagesIndexShare = 7
        encImagesIndexDriveRemovable = 8
        encImagesIndexDriveLokaal = 9
        encImagesIndexDriveNetwerk = 10
        encImagesIndexDriveCD = 11
        encImagesIndexDriveOnbekend = 12
        encImagesIndexDriveRam = 13
        encImagesIndexMapGeopend = 14
        encImagesIndexMijnDocumenten = 15
        encImagesIndexMapGesloten = 16
        ''' <summary>
        ''' Marks the placeholder child that makes a node show an expand sign before its real
        ''' children have been read; BeforeExpand removes the placeholder when it is the first
        ''' child.
        ''' </summary>
        encImagesIndexDummy = 18

        ''' <summary>
        ''' Image indices for the SQL branch. Drive and folder nodes with these indices are filled
        ''' by mtdTvwFoldersSqlAdd rather than by mtdTvwFoldersAdd.
        ''' </summary>
        encImagesIndexDomainSql = 19
        encImagesIndexServerSql = 20
        encImagesIndexDatabaseSql = 21
        encImagesIndexSqlDrive = 22
        encImagesIndexSqlMapGeopend = 23
        encImagesIndexSqlMapGesloten = 24
    End Enum

    ''' <summary>
    ''' Decides whether expanding a provider node also adds the "&lt;SQL-servers&gt;" domain nodes
    ''' next to the ordinary "&lt;Computers&gt;" ones.
    ''' </summary>
    Public Enum enmTvwSqlSupport As Integer

        encTvwSqlSupportNot = 0
        encTvwSqlSupport = 1

    End Enum

    ''' <summary>
    ''' Decides whether SQL server nodes get a placeholder and can be expanded into drives and
    ''' folders, and whether mtdTvwSqlLoginChange does anything at all.
    ''' </summary>
    Public Enum enmTvwSqlSupportAttach As Integer

        encTvwSqlSupportAttachNot = 0
        encTvwSqlSupportAttach = 1

    End Enum

    ''' <summary>
    ''' Kind of location that is reported by evtTvwFolderSelected and returned by
    ''' mtdTvwFolderTypeGet; None stands for empty, unknown or failed input.
    ''' </summary>
    Public Enum enmTvwFolderSelectedType As Integer

        encTvwFolderSelectedTypeNone = 0
        encTvwFolderSelectedTypeFolder = 1
        encTvwFolderSelectedTypeSqlServer = 2
        encTvwFolderSelectedTypeSqlFolder = 3

    End Enum

    ''' <summary>
    ''' The values copy FileAttributes, so they can be combined with Or into one mask. A folder or
    ''' share is listed only when its attributes share no bit with the mask, so None (0) lists
    ''' everything.
    ''' </summary>
    Public Enum enmTvwFolderAttHide As Integer

        encTvwFolderAttHideNone = 0
        encTvwFolderAttHideArchive = FileAttributes.Archive
        encTvwFolderAttHideCompressed = FileAttributes.Compressed
        encTvwFolderAttHideDevice = FileAttributes.Device
        encTvwFolderAttHideDirectory = FileAttributes.Directory
        encTvwFolderAttHideEncrypted = FileAttributes.Encrypted
        encTvwFolderAttHideHidden = FileAttributes.Hidden
        encTvwFolderAttHideNormal = FileAttributes.Normal
        encTvwFolderAttHideNotContentIndexed = FileAttributes.NotContentIndexed
        encTvwFolderAttHideOffline = FileAttributes.Offline
        encTvwFolderAttHideReadOnly = FileAttributes.ReadOnly
        encTvwFolderAttHideReparsePoint = FileAttributes.ReparsePoint
        encTvwFolderAttHideSparseFile = FileAttributes.SparseFile
        encTvwFolderAttHideSystem = FileAttributes.System
        encTvwFolderAttHideTemporary = FileAttributes.Temporary

    End Enum

#Region "Events"

    ''' <summary>
    ''' Raised only from the AfterSelect handler. The string is a folder path ending in "\", an SQL
    ''' server name, or an SQL server name joined to a drive or folder name, matching the type
    ''' argument; it is empty when the type is None.
    ''' </summary>
    Public Event evtTvwFolderSelected(ByVal parTvwFolderSelected As String, ByVal parTvwFolderSelectedType As enmTvwFolderSelectedType)

#End Region

    ''' <summary>
    ''' Only wires the image list. No nodes exist until mtdTvwFolderDataSet is called.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ImageList = imgDlgList

        ' Keeps the selected node highlighted while the control does not have focus.
        Me.mtdNew()

    End Sub

    Private Sub mtdNew()

        HideSelection = False ' keep selection visible when not focused

    End Sub

#Region "Methoden"

    ''' <summary>
    ''' The settings below are stored by mtdTvwFolderDataSet and read every time a node is expanded,
    ''' so a change only shows in nodes expanded after it.
    ''' </summary>
    Private varTvwSqlSupport As enmTvwSqlSupport
    Private varTvwSqlSupportAttach As enmTvwSqlSupportAttach
    ''' <summary>
    ''' Login passed to the SQL drive and folder reads; mtdTvwSqlLoginChange can replace it.
    ''' </summary>
    Private varDbLoginSettings As clsDbLoginSettings
    ''' <summary>
    ''' Attribute filter mask; see enmTvwFolderAttHide for the rule that decides whether a folder is
    ''' listed.
    ''' </summary>
    Private varTvwFolderAttHide As enmTvwFolderAttHide = usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideNone

    ''' <summary>
    ''' Entry point of the network hierarchy; provider nodes keep the clsNetProvider objects it
    ''' returns as their Tag.
    ''' </summary>
    Private varTvwNetRoot As clsNetRoot = New clsNetRootClass
    ''' <summary>
    ''' Helper used for server and share lookups and for turning path strings into node texts.
    ''' </summary>
    Private varTvwNetMethods As clsNetMethods = New clsNetMethodsClass

    ''' <summary>
    ''' While True, the AfterSelect handler returns at once. It is set only around CollapseAll, so
    ''' the selection changes caused by collapsing raise no evtTvwFolderSelected.
    ''' </summary>
    Private varTvwEvtFolderSelectedSkip As Boolean

#Region "Set - Methoden"

    ''' <summary>
    ''' Stores all four settings before rebuilding, because building and expanding the root already
    ''' reads the attribute mask.
    ''' </summary>
    Public Sub mtdTvwFolderDataSet(ByVal parTvwSqlSupport As enmTvwSqlSupport, ByVal parTvwFolderAttHide As enmTvwFolderAttHide, ByVal parTvwSqlSupportAttach As enmTvwSqlSupportAttach, ByVal parDbLoginSettings As clsDbLoginSettings)

        varTvwSqlSupport = parTvwSqlSupport
        varTvwSqlSupportAttach = parTvwSqlSupportAttach
        varDbLoginSettings = parDbLoginSettings
        varTvwFolderAttHide = parTvwFolderAttHide

        Call mtdTvwBureauBladAdd()

    End Sub

    ''' <summary>
    ''' Rebuilds the tree with the stored settings. If the four-argument overload was never called,
    ''' these are the defaults: no SQL support, no attach, mask None and no login.
    ''' </summary>
    Public Sub mtdTvwFolderDataSet()

        Call mtdTvwBureauBladAdd()

    End Sub

    ''' <summary>
    ''' Selects an SQL server node. It prefers the local SQL server name and otherwise takes the
    ''' second entry of the server-name list, then returns the node it reached or Nothing on any
    ''' failure.
    ''' </summary>
    Public Function mtdTvwExpandSqlServers() As System.Windows.Forms.TreeNode

        Dim varTreeNodeExpanded As System.Windows.Forms.TreeNode

        Dim varDbUtils As clsDbUtilsClass

        Dim varFolderName As String = String.Empty

        Dim varDomainNameLocal As String = String.Empty

        Dim varServerName As String
        Dim varServerNameLocal As String

        Dim varNetServerNames() As String

        Dim varFolderExpanded As String

        varServerNameLocal = String.Empty
        ' Fallback target, used when no SQL server or domain can be found. Its segments have to
        ' match the upper-cased texts of the network nodes.
        varFolderExpanded = UCase("Mijn Netwerklocaties\Volledig netwerk\Microsoft Windows-Netwerk\")
        varDbUtils = New clsDbUtilsClass

        Try

            varNetServerNames = varTvwNetMethods.mtdNetSqlServerNamesGet()

            ' Only element 1 of the list is read, so a list whose upper bound is 0 or below is
            ' treated like no list at all.
            If varNetServerNames Is Nothing Then

                varFolderName = varFolderExpanded

            ElseIf UBound(varNetServerNames, 1) <= 0 Then

                varFolderName = varFolderExpanded

            Else

                ' The first branch is empty on purpose: when the server lookup succeeds, nothing
                ' more is needed. Only when it fails is the local domain data tried, and when that
                ' also fails the fallback path is set, which skips the block below.
                If varTvwNetMethods.mtdServerFind("\\" & UCase(varNetServerNames(1)) & "\", varDomainNameLocal, varServerNameLocal) Then
                ElseIf varTvwNetMethods.mtdNetDomainLocalDataGet(varDomainNameLocal, varServerNameLocal) Then
                Else
                    varFolderName = varFolderExpanded
                End If

                ' In the path, the segment after VOLLEDIG NETWERK is matched against provider node
                ' texts and the next segment, "<server> <SQL-SERVERS>", against the SQL domain
                ' node texts, so the two looked-up names fill those two positions.
                If varFolderName = String.Empty Then
                    varFolderName = UCase("Mijn Netwerklocaties\Volledig netwerk\" & varDomainNameLocal & "\" & varServerNameLocal & " <SQL-servers>\")
                    ' A name from the SQL-server helper wins over the listed one; when both are
                    ' empty, the path stops at the "<SQL-servers>" node.
                    varServerName = varDbUtils.mtdSqlServerNameLocalGet()
                    If varServerName <> "" Then
                        varFolderName = mtdStringCharEndWith(varFolderName & UCase(varServerName), "\")
                    Else
                        If varNetServerNames(1) <> "" Then
                            varFolderName = mtdStringCharEndWith(varFolderName & UCase(varNetServerNames(1)), "\")
                        End If
                    End If
                End If

            End If

            ' Collapsing can move the selection, and the flag keeps that from raising
            ' evtTvwFolderSelected with a node that is about to be replaced.
            varTvwEvtFolderSelectedSkip = True
            Me.CollapseAll()
            varTvwEvtFolderSelectedSkip = False

            ' Expanding the root runs BeforeExpand, which repopulates its children; the walk below
            ' needs those children to be there.
            varTreeNodeExpanded = Me.Nodes.Item(0)
            varTreeNodeExpanded.Expand()

            varTreeNodeExpanded = mtdTvwExpand(varFolderName, varTreeNodeExpanded)

            ' The walk leaves its target collapsed, so it is expanded here to list the server's
            ' drives when attach is on.
            Call mtdTvwTreeNodeExpandOrCollapse(varTreeNodeExpanded, True)

            Return varTreeNodeExpanded

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Accepts a local path, a rooted "/" path, a UNC path, a path under BUREAUBLAD, an SQL server
    ''' name or an SQL folder. It turns the input into the node-text path for the matching branch,
    ''' walks there, and returns the selected node or Nothing.
    ''' </summary>
    Public Function mtdTvwExpand(ByVal parFolderName As String) As System.Windows.Forms.TreeNode

        Dim varTreeNodeExpanded As System.Windows.Forms.TreeNode

        Dim varServerName As String
        Dim varDomainName As String
        Dim varServerNameSelected As String
        Dim varShareName As String
        Dim varServerFolder As Boolean

        Try

            ' True when the input ends in "\": "C:\DATA\" gives InStrRev 8 equal to Len 8, while
            ' "C:\DATA" gives 3 against 7. Only a True value leaves the reached node expanded
            ' afterwards.
            varServerFolder = (InStrRev(parFolderName, "\") = Len(parFolderName))

            If parFolderName = "" Then
                Me.CollapseAll()
                Return Nothing
            End If

            ' Asking for the folder that is already selected does not rebuild anything; the
            ' comparison ignores case and a trailing "\", and the handler is called directly so
            ' the event is still raised.
            If LCase(mtdStringCharEndRemove(Me.mtdTvwExpandedFolderNameGet(), "\")) = LCase(mtdStringCharEndRemove(parFolderName, "\")) Then
                Dim varTvwEvtArgs As New System.Windows.Forms.TreeViewEventArgs(Me.SelectedNode)
                Call Me.usrTvwFolderAfterSelect(Nothing, varTvwEvtArgs)
                Call mtdTvwTreeNodeExpandOrCollapse(Me.SelectedNode, varServerFolder)
                Return Me.SelectedNode
            End If

            ' Input that mtdTvwFolderTypeGet cannot classify clears the view and returns Nothing
            ' before any lookup is made.
            Dim varSelectedType As usrTvwFolder.enmTvwFolderSelectedType = mtdTvwFolderTypeGet(parFolderName)
            If varSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeNone Then
                Me.CollapseAll()
                Return Nothing
            End If

            varTvwEvtFolderSelectedSkip = True
            Me.CollapseAll()
            varTvwEvtFolderSelectedSkip = False

            ' Node texts are upper-cased before they are compared, so the path must be upper case
            ' too.
            parFolderName = UCase(parFolderName)

            Select Case varSelectedType

                ' A bare server name becomes the path to its node under "<SQL-servers>". It ends
                ' in "\" so that node is selected, and it stays collapsed because varServerFolder
                ' is set to False.
                Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer

                    varServerNameSelected = parFolderName

                    If varTvwNetMethods.mtdServerFind(parFolderName, varDomainName, varServerName) Then
                        parFolderName = UCase("Mijn Netwerklocaties\Volledig netwerk\" & varDomainName & "\" & varServerName & " <SQL-servers>\" & varServerNameSelected & "\")
                        varServerFolder = False
                    Else
                        Return Nothing
                    End If

                Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder

                    ' The server part is kept before parFolderName is replaced below.
                    varServerNameSelected = varTvwNetMethods.mtdStringServerNameGet(parFolderName)

                    If Not varTvwNetMethods.mtdServerFind(parFolderName, varDomainName, varServerName) Then

                        Return Nothing

                    ElseIf Not varTvwNetMethods.mtdSqlFolderExist(parFolderName, varDbLoginSettings) Then
                        ' An SQL folder that does not exist falls back to its server's node, which
                        ' is then expanded.
                        parFolderName = UCase("Mijn Netwerklocaties\Volledig netwerk\" & varDomainName & "\" & varServerName & " <SQL-servers>\" & varServerNameSelected & "\")
                        varServerFolder = True
                    Else
                        parFolderName = UCase("Mijn Netwerklocaties\Volledig netwerk\" & varDomainName & "\" & varServerName & " <SQL-servers>\" & varServerNameSelected & "\" & varTvwNetMethods.mtdStringSqlFolderNameGet(parFolderName))
                        varServerFolder = True
                    End If

                Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder

                    ' The walk descends only on a "\" and selects the node where no "\" remains,
                    ' so without this the last segment would be dropped: "C:\DATA" would stop at
                    ' the C: node.
                    parFolderName = mtdStringCharEndWith(parFolderName, "\")

                    ' "BUREAUBLAD\" is 11 characters, so Mid from 12 keeps the rest as a path
                    ' below the root, for example "BUREAUBLAD\X\" becomes "X\".
                    If InStr(1, parFolderName, "BUREAUBLAD") = 1 Then

                        parFolderName = Mid(parFolderName, 12)

                    ElseIf InStr(1, parFolderName, "\\") = 1 Then
                        ' A share that can be found is reached through the domain's "<Computers>"
                        ' node, its server node and then the share path without the server part.
                        If varTvwNetMethods.mtdShareFind(varTvwNetMethods.mtdStringServerShareNameGet(parFolderName), varDomainName, varServerName, varServerNameSelected, varShareName) Then
                            parFolderName = UCase("Mijn Netwerklocaties\Volledig netwerk\" & varDomainName & "\" & varServerName & " <Computers>\" & varServerNameSelected & "\" & varTvwNetMethods.mtdStringServerNameRemove(parFolderName))
                        Else
                            ' A UNC path containing a documents folder is mapped to the Mijn
                            ' Documenten node. "\\SRV\U\MIJN DOCUMENTEN\X\" becomes "\\SRV\U\MY
                            ' DOCUMENTS\X\"; the substring from "\MY DOCUMENTS\" with that text
                            ' removed is "X\", which gives "MIJN DOCUMENTEN\X\". Any other UNC
                            ' path is passed on unchanged.
                            If parFolderName.IndexOf("\MIJN DOCUMENTEN\") > -1 OrElse parFolderName.IndexOf("\MY DOCUMENTS\") > -1 Then
                                parFolderName = parFolderName.Replace("\MIJN DOCUMENTEN\", "\MY DOCUMENTS\")

                                parFolderName = String.Format("MIJN DOCUMENTEN\{0}", parFolderName.Substring(parFolderName.IndexOf("\MY DOCUMENTS\")).Replace("\MY DOCUMENTS\", ""))
                            End If
                        End If
                    Else
                        ' A local path is placed under the Deze Computer node, so "C:\DATA\"
                        ' becomes "DEZE COMPUTER\C:\DATA\". This only matches when that node's
                        ' registry-supplied text upper-cases to DEZE COMPUTER.
                        ' A rooted path of this machine goes through its root node "/": "/HOME/X/"
                        ' becomes "DEZE COMPUTER\/\HOME\X\".
                        If parFolderName.StartsWith("/") Then parFolderName = "/\" & Mid(parFolderName, 2).Replace("/", "\")
                        parFolderName = mtdStringWordsReplace("DEZE COMPUTER\" & parFolderName, "\\", "\", 1)
                    End If

                Case Else
                    Return Nothing

            End Select

            ' Matching starts among the root's children, which is why none of the built paths
            ' names the root node itself.
            varTreeNodeExpanded = Me.Nodes.Item(0)
            varTreeNodeExpanded.Expand()

            varTreeNodeExpanded = mtdTvwExpand(parFolderName, varTreeNodeExpanded)

            ' Only paths that ended in "\", and the SQL-folder cases, leave the reached node
            ' expanded.
            If varServerFolder Then
                Call mtdTvwTreeNodeExpandOrCollapse(varTreeNodeExpanded, True)
            End If

            Return varTreeNodeExpanded

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

#End Region

#Region "Get - Methoden"

    ''' <summary>
    ''' Mask currently in force, as set through mtdTvwFolderDataSet.
    ''' </summary>
    Public ReadOnly Property prpTvwFolderAttHideGet() As enmTvwFolderAttHide
        Get
            Return varTvwFolderAttHide
        End Get
    End Property

    ''' <summary>
    ''' Selects the root node and scrolls it into view. Because the skip flag is not set, this
    ''' raises evtTvwFolderSelected with the desktop path, since the root's Tag is a DirectoryInfo.
    ''' </summary>
    Public Sub mtdTvwSetSelectedNodeNul()

        Dim varTreeNodeSelected As System.Windows.Forms.TreeNode

        varTreeNodeSelected = Me.Nodes.Item(0)
        varTreeNodeSelected.EnsureVisible()
        varTreeNodeSelected.TreeView.SelectedNode = Me.Nodes.Item(0)
        varTreeNodeSelected = Nothing

    End Sub

#End Region

    ''' <summary>
    ''' Replaces the whole tree with a single desktop root, whose Tag is the desktop DirectoryInfo
    ''' so that its own subfolders are listed as well.
    ''' </summary>
    Private Sub mtdTvwBureauBladAdd()

        Dim varTreeNodeBureauBlad As System.Windows.Forms.TreeNode

        Try
            Me.Nodes.Clear()

            varTreeNodeBureauBlad = New System.Windows.Forms.TreeNode("Bureaublad", enmImagesIndex.encImagesIndexBureauBlad, enmImagesIndex.encImagesIndexBureauBlad)
            With varTreeNodeBureauBlad
                .Tag = mtdTvwDirectoryInfoGet(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
            End With

            Me.Nodes.Add(varTreeNodeBureauBlad)

            ' Expanding runs BeforeExpand at once, which fills the root with the desktop folders
            ' and the special nodes.
            Me.Nodes.Item(0).Expand()

        Catch ex As Exception
            MsgBox("De volgende fout is opgetreden:" & vbNewLine & vbNewLine _
                   & "usrTvwFolder.mtdTvwBureauBladAdd " & ex.Message)
        End Try

    End Sub

#Region "Nodes Expand - Methoden"

    ''' <summary>
    ''' Lazily fills a node that is being expanded. Every node with a DirectoryInfo Tag first gets
    ''' its visible subfolders, and then the ImageIndex adds the special children of that kind.
    ''' Errors are shown in a message box.
    ''' </summary>
    Private Sub usrTvwFolder_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles MyBase.BeforeExpand

        Try
            ' Only the placeholder is removed. Because BeforeCollapse always leaves exactly one
            ' placeholder, the children read below are never added twice.
            If e.Node.FirstNode.ImageIndex = enmImagesIndex.encImagesIndexDummy Then
                e.Node.FirstNode.Remove()
            End If

            ' Runs for every node kind; nodes whose Tag is not a DirectoryInfo get no folders from
            ' it.
            Call mtdTvwFoldersAdd(e.Node)

            Select Case e.Node.ImageIndex

                Case enmImagesIndex.encImagesIndexBureauBlad

                    ' Each of the three helpers inserts at position 0, so the final order is Mijn
                    ' Documenten, Deze Computer, Mijn Netwerklocaties and then the desktop folders
                    ' added above.
                    Call mtdTvwMijnNetwerkLocatiesAdd(e.Node)
                    Call mtdTvwDezeComputerAdd(e.Node)
                    Call mtdTvwMijnDocumentenAdd(e.Node)

                Case enmImagesIndex.encImagesIndexDezeComputer

                    Call mtdTvwDrivesAdd(e.Node)

                Case enmImagesIndex.encImagesIndexMijnNetwerkLocaties

                    Call mtdTvwVolledigNetwerkAdd(e.Node)

                Case enmImagesIndex.encImagesIndexVolledigNetwerk

                    Call mtdTvwProvidersAdd(e.Node)

                Case enmImagesIndex.encImagesIndexProviders

                    ' SQL domain nodes are added before the ordinary domain nodes, so they are
                    ' listed first under a provider.
                    If varTvwSqlSupport = usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupport Then
                        Call mtdTvwDomainsSqlAdd(e.Node)
                    End If

                    Call mtdTvwDomainsAdd(e.Node)

                Case enmImagesIndex.encImagesIndexDomain

                    Call mtdTvwServersAdd(e.Node)

                Case enmImagesIndex.encImagesIndexDomainSql

                    Call mtdTvwServersSqlAdd(e.Node)

                Case enmImagesIndex.encImagesIndexServerSql

                    Call mtdTvwDrivesSqlAdd(e.Node)

                Case enmImagesIndex.encImagesIndexSqlDrive, enmImagesIndex.encImagesIndexSqlMapGeopend, enmImagesIndex.encImagesIndexSqlMapGesloten

                    Call mtdTvwFoldersSqlAdd(e.Node)

                ' Plain folder images are missing from this list on purpose; folder nodes are
                ' filled only by the mtdTvwFoldersAdd call above.
                Case enmImagesIndex.encImagesIndexServer

                    Call mtdTvwSharesAdd(e.Node)

            End Select

        Catch ex As Exception
            MsgBox("De volgende fout is opgetreden:" & vbNewLine & vbNewLine _
                   & "usrTvwFolder.BeforeExpand " & ex.Message)
        End Try

    End Sub

#Region "Local Data"

    ''' <summary>
    ''' Adds the node that holds the drives. Its Tag is Nothing, so selecting it reports None, and
    ''' it is expanded at once so the drives show.
    ''' </summary>
    Private Sub mtdTvwDezeComputerAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varTreeNodeDezeComputer As System.Windows.Forms.TreeNode
        Dim varFolderLocalExplorerLocationName As String

        Try

            ' The node text comes from the registry lookup, with "Deze Computer" passed as the
            ' last argument. mtdTvwExpand builds paths that start with "DEZE COMPUTER", so other
            ' text breaks those walks.
            varFolderLocalExplorerLocationName = mtdRegistryValueGet(enmBaseRegistryKey.encLocalMachine, "Software\Microsoft\Windows\CurrentVersion\Explorer\", "CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "", "Deze Computer")
            varTreeNodeDezeComputer = New System.Windows.Forms.TreeNode(varFolderLocalExplorerLocationName, enmImagesIndex.encImagesIndexDezeComputer, enmImagesIndex.encImagesIndexDezeComputer)
            With varTreeNodeDezeComputer
                .Tag = Nothing
                .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
            End With
            parTreeNode.Nodes.Insert(0, varTreeNodeDezeComputer)

            ' Expanding after the insert fires BeforeExpand on a node that is already in the tree,
            ' which is what makes mtdTvwDrivesAdd run.
            varTreeNodeDezeComputer.Expand()

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Adds the documents node with a DirectoryInfo Tag. It is made expandable only when a visible
    ''' subfolder exists, and if probing the folder throws, the node is not added at all.
    ''' </summary>
    Private Sub mtdTvwMijnDocumentenAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varFolderLocalExplorerLocationName As String
        Dim varTreeNodeMijnDocumenten As System.Windows.Forms.TreeNode
        Dim varDirectoryInfoMijnDocumenten As System.IO.DirectoryInfo

        Try

            varFolderLocalExplorerLocationName = mtdRegistryValueGet(enmBaseRegistryKey.encLocalMachine, "Software\Microsoft\Windows\CurrentVersion\Explorer\", "CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "", "Mijn Documenten")
            varTreeNodeMijnDocumenten = New System.Windows.Forms.TreeNode(varFolderLocalExplorerLocationName, enmImagesIndex.encImagesIndexMijnDocumenten, enmImagesIndex.encImagesIndexMijnDocumenten)
            With varTreeNodeMijnDocumenten

                varDirectoryInfoMijnDocumenten = mtdTvwDirectoryInfoGet(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal))

                .Tag = varDirectoryInfoMijnDocumenten

                If Me.mtdTvwSubFoldersToShow(varDirectoryInfoMijnDocumenten) Then
                    .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                End If

            End With
            parTreeNode.Nodes.Insert(0, varTreeNodeMijnDocumenten)

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Adds one node per visible logical drive, with an image taken from the drive type.
    ''' </summary>
    Private Sub mtdTvwDrivesAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varTreeNodeDrive As System.Windows.Forms.TreeNode
        Dim varDirectoryInfoDrive As System.IO.DirectoryInfo
        Dim varDriveName As String
        Dim varDriveNames() As String

        Dim varDriveType As clsMtdDrive.enmDriveType

        Try
            ' Drives hidden by the NoDrives policy are taken out before any node is made.
            varDriveNames = mtdTvwDrivesRemoveHidden(System.IO.Directory.GetLogicalDrives)
            For Each varDriveName In varDriveNames
                Call clsMtdDrive.mtdDriveInfoGet(varDriveName, , varDriveType)
                Select Case varDriveType
                    Case enmDriveType.encDriveTypeCDRom
                        varTreeNodeDrive = New System.Windows.Forms.TreeNode(varDriveName, enmImagesIndex.encImagesIndexDriveCD, enmImagesIndex.encImagesIndexDriveCD)
                    Case enmDriveType.encDriveTypeRemote
                        varTreeNodeDrive = New System.Windows.Forms.TreeNode(varDriveName, enmImagesIndex.encImagesIndexDriveNetwerk, enmImagesIndex.encImagesIndexDriveNetwerk)
                    Case enmDriveType.encDriveTypeRamDisk
                        varTreeNodeDrive = New System.Windows.Forms.TreeNode(varDriveName, enmImagesIndex.encImagesIndexDriveRam, enmImagesIndex.encImagesIndexDriveRam)
                    Case enmDriveType.encDriveTypeRemovable
                        varTreeNodeDrive = New System.Windows.Forms.TreeNode(varDriveName, enmImagesIndex.encImagesIndexDriveRemovable, enmImagesIndex.encImagesIndexDriveRemovable)
                    Case enmDriveType.encDriveTypeFixed
                        varTreeNodeDrive = New System.Windows.Forms.TreeNode(varDriveName, enmImagesIndex.encImagesIndexDriveLokaal, enmImagesIndex.encImagesIndexDriveLokaal)
                    Case enmDriveType.encDriveTypeUnknownType
                        varTreeNodeDrive = New System.Windows.Forms.TreeNode(varDriveName, enmImagesIndex.encImagesIndexDriveOnbekend, enmImagesIndex.encImagesIndexDriveOnbekend)
                End Select
                With varTreeNodeDrive

                    varDirectoryInfoDrive = mtdTvwDirectoryInfoGet(varDriveName)
                    .Tag = varDirectoryInfoDrive

                    ' Removable drives always get a placeholder without their directories being
                    ' read; every other drive gets one only when a visible subfolder exists.
                    If varDriveType = clsMtdDrive.enmDriveType.encDriveTypeRemovable Then
                        .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                    Else
                        If Me.mtdTvwSubFoldersToShow(varDirectoryInfoDrive) Then
                            .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                        End If
                    End If

                End With
                parTreeNode.Nodes.Add(varTreeNodeDrive)

            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Filters drive names against the NoDrives policy value, read as a letter bitmask. A value of
    ''' 0 or a missing value returns the input as it is; when every drive is filtered out, the
    ''' result is Nothing.
    ''' </summary>
    Private Function mtdTvwDrivesRemoveHidden(ByVal parDriveNameArray() As String) As String()

        Dim varCounter As Integer = 0
        Dim varDriveName As String
        Dim varDriveNames() As String
        Dim varHiddenDrives As Long


        varHiddenDrives = CLng(mtdRegistryValueGet(enmBaseRegistryKey.encLocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies\", "Explorer", "NoDrives", 0L))
        If varHiddenDrives = 0 Then
            Return parDriveNameArray
        End If

        'CHECK OF NODE IN VARHIDDENDRIVES DIENT TE WORDEN WEERGEGEVEN
        For Each varDriveName In parDriveNameArray
            ' The bit for a letter is 2 to the power of its code minus 65. For "D:\", Asc("D") is
            ' 68, so the bit is 2^3 = 8, and a NoDrives of 12 (8 + 4) hides both C and D.
            If (varHiddenDrives And CLng((2 ^ (Asc(Mid(varDriveName, 1, 1).ToUpper) - 65)))) = 0 Then
                ReDim Preserve varDriveNames(varCounter)
                varDriveNames(varCounter) = varDriveName
                varCounter += 1
            End If
        Next varDriveName

        Return varDriveNames

    End Function

#End Region

    ''' <summary>
    ''' Adds the network root node unless the NoNetHood or NoEntireNetwork policy is set; a policy
    ''' value other than "0" leaves it out.
    ''' </summary>
    Private Sub mtdTvwMijnNetwerkLocatiesAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varFolderLocalExplorerLocationName As String
        Dim varTreeNodeMijnNetwerkLocaties As System.Windows.Forms.TreeNode

        Dim varFolderLocalExplorerLocationNoNethoodValue As String
        Dim varFolderLocalExplorerLocationNoEntireNetworkValue As String

        Try

            'GET - MAP MIJN NETWERKLOCATIES
            varFolderLocalExplorerLocationNoNethoodValue = mtdRegistryValueGet(enmBaseRegistryKey.encLocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies\", "Explorer\", "NoNetHood", "0")
            ' A value that cannot be read counts as "0" because of the passed default, so the node
            ' is shown.
            If varFolderLocalExplorerLocationNoNethoodValue <> "0" Then Exit Sub

            varFolderLocalExplorerLocationNoEntireNetworkValue = mtdRegistryValueGet(enmBaseRegistryKey.encLocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies\", "Network\", "NoEntireNetwork", "0")
            If varFolderLocalExplorerLocationNoEntireNetworkValue <> "0" Then Exit Sub

            varFolderLocalExplorerLocationName = mtdRegistryValueGet(enmBaseRegistryKey.encLocalMachine, "Software\Microsoft\Windows\CurrentVersion\Explorer\", "CLSID\{208D2C60-3AEA-1069-A2D7-08002B30309D}", "", "Mijn Netwerklocaties")
            varTreeNodeMijnNetwerkLocaties = New System.Windows.Forms.TreeNode(varFolderLocalExplorerLocationName, enmImagesIndex.encImagesIndexMijnNetwerkLocaties, enmImagesIndex.encImagesIndexMijnNetwerkLocaties)
            With varTreeNodeMijnNetwerkLocaties
                .Tag = Nothing
                .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
            End With
            parTreeNode.Nodes.Insert(0, varTreeNodeMijnNetwerkLocaties)

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Adds the node whose expansion lists the network providers; its Tag is Nothing, so selecting
    ''' it reports None.
    ''' </summary>
    Private Sub mtdTvwVolledigNetwerkAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varTreeNodeVolledigNetwerk As System.Windows.Forms.TreeNode

        Try

            varTreeNodeVolledigNetwerk = New System.Windows.Forms.TreeNode("Volledig netwerk", enmImagesIndex.encImagesIndexVolledigNetwerk, enmImagesIndex.encImagesIndexVolledigNetwerk)
            With varTreeNodeVolledigNetwerk
                .Tag = Nothing
                .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
            End With
            parTreeNode.Nodes.Insert(0, varTreeNodeVolledigNetwerk)
            ' Expanded once in the tree: Mono expands a node outside a tree without BeforeExpand.
            varTreeNodeVolledigNetwerk.Expand()
        Catch
        End Try

    End Sub

#End Region

#Region "Network Data"

    ''' <summary>
    ''' One node per provider, each keeping its clsNetProvider as Tag so that expanding it can read
    ''' that provider's domains.
    ''' </summary>
    Private Sub mtdTvwProvidersAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varNetProvider As clsNetProvider
        Dim varRemoteName As String

        Dim varTreeNodeProvider As System.Windows.Forms.TreeNode
        Dim varTreeNodeText As String

        Try

            If varTvwNetRoot.mtdNetProvidersRead() Then
                For Each varNetProvider In varTvwNetRoot.prpNetProvidersGet

                    With varNetProvider.prpNetResourceVbGet

                        varRemoteName = .tvrRemoteName

                        ' A provider without a remote name is shown as "Windows-netwerk", and
                        ' mtdTvwExpandSqlServers' fallback path relies on that text.
                        If varRemoteName = "" Then
                            varTreeNodeText = "Windows-netwerk"
                        Else
                            varTreeNodeText = varRemoteName
                        End If

                    End With

                    varTreeNodeProvider = New System.Windows.Forms.TreeNode(varTreeNodeText, enmImagesIndex.encImagesIndexProviders, enmImagesIndex.encImagesIndexProviders)
                    With varTreeNodeProvider

                        .Tag = varNetProvider

                        .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))

                        parTreeNode.Nodes.Add(varTreeNodeProvider)

                        ' When there is only one provider it is expanded at once. The node is
                        ' added to the tree first so the expansion fires BeforeExpand and fills
                        ' it.
                        If varTvwNetRoot.prpNetProvidersGet.prpNetProviderCountGet() = 1 Then
                            .Expand()
                        End If

                    End With

                Next varNetProvider
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Reads the provider's domains and gives each a "&lt;Computers&gt;" node with its clsNetDomain
    ''' as Tag. The " &lt;Computers&gt;" suffix is part of the text that mtdTvwExpand matches for
    ''' shares.
    ''' </summary>
    Private Sub mtdTvwDomainsAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varTreeNodeDomain As System.Windows.Forms.TreeNode
        Dim varNetProvider As clsNetProvider
        Dim varNetDomain As clsNetDomain

        Try

            ' Only provider nodes come here, so a Tag of any other type would throw here and end
            ' in the silent Catch.
            varNetProvider = DirectCast(parTreeNode.Tag, clsNetProvider)

            If varNetProvider.mtdNetDomainsRead() Then
                For Each varNetDomain In varNetProvider.prpNetDomainsGet

                    varTreeNodeDomain = New System.Windows.Forms.TreeNode(varNetDomain.prpNetResourceVbGet.tvrRemoteName & " <Computers>", enmImagesIndex.encImagesIndexDomain, enmImagesIndex.encImagesIndexDomain)
                    With varTreeNodeDomain
                        .Tag = varNetDomain
                        .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                        parTreeNode.Nodes.Add(varTreeNodeDomain)
                    End With

                Next varNetDomain
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Same domain list as mtdTvwDomainsAdd, shown as "&lt;SQL-servers&gt;" nodes with the SQL
    ''' domain image so that expanding them lists SQL servers.
    ''' </summary>
    Private Sub mtdTvwDomainsSqlAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varTreeNodeDomainSql As System.Windows.Forms.TreeNode
        Dim varNetProvider As clsNetProvider
        Dim varNetDomain As clsNetDomain

        Try

            varNetProvider = DirectCast(parTreeNode.Tag, clsNetProvider)

            If varNetProvider.mtdNetDomainsRead() Then
                For Each varNetDomain In varNetProvider.prpNetDomainsGet

                    varTreeNodeDomainSql = New System.Windows.Forms.TreeNode(varNetDomain.prpNetResourceVbGet.tvrRemoteName & " <SQL-servers>", enmImagesIndex.encImagesIndexDomainSql, enmImagesIndex.encImagesIndexDomainSql)
                    With varTreeNodeDomainSql
                        .Tag = varNetDomain
                        .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                        parTreeNode.Nodes.Add(varTreeNodeDomainSql)
                    End With

                Next varNetDomain
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Adds a node per server in the domain, with the Tag holding clsNetServer for the share
    ''' lookup; the text is cleaned by mtdStringServerCharsRemove.
    ''' </summary>
    Private Sub mtdTvwServersAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varNetDomain As clsNetDomain
        Dim varNetServer As clsNetServer
        Dim varTreeNodeServer As System.Windows.Forms.TreeNode

        Try

            varNetDomain = DirectCast(parTreeNode.Tag, clsNetDomain)

            If varNetDomain.mtdNetServersRead() Then
                For Each varNetServer In varNetDomain.prpNetServersGet

                    varTreeNodeServer = New System.Windows.Forms.TreeNode(varTvwNetMethods.mtdStringServerCharsRemove(varNetServer.prpNetResourceVbGet.tvrRemoteName), enmImagesIndex.encImagesIndexServer, enmImagesIndex.encImagesIndexServer)
                    With varTreeNodeServer
                        .Tag = varNetServer
                        .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                        parTreeNode.Nodes.Add(varTreeNodeServer)
                        ' A domain with a single server expands that server at once, which lists
                        ' its shares.
                        If varNetDomain.prpNetServersGet.prpNetServerCountGet = 1 Then
                            .Expand()
                        End If
                    End With

                Next varNetServer
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Adds the SQL server nodes of a domain; their Tag clsNetSqlServer is what AfterSelect reports
    ''' as an SQL server.
    ''' </summary>
    Private Sub mtdTvwServersSqlAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varNetDomain As clsNetDomain
        Dim varNetSqlServer As clsNetSqlServer
        Dim varTreeNodeServerSql As System.Windows.Forms.TreeNode

        Try

            varNetDomain = DirectCast(parTreeNode.Tag, clsNetDomain)

            If varNetDomain.mtdNetSqlServersRead() Then
                For Each varNetSqlServer In varNetDomain.prpNetSqlServersGet

                    varTreeNodeServerSql = New System.Windows.Forms.TreeNode(varTvwNetMethods.mtdStringServerCharsRemove(varNetSqlServer.prpNetSqlServerInfoVbGet.tvrSqlServerName), enmImagesIndex.encImagesIndexServerSql, enmImagesIndex.encImagesIndexServerSql)
                    With varTreeNodeServerSql
                        .Tag = varNetSqlServer
                        ' Without attach support these nodes get no placeholder, so they can be
                        ' selected but never expanded.
                        If varTvwSqlSupportAttach = usrTvwFolder.enmTvwSqlSupportAttach.encTvwSqlSupportAttach Then
                            .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                        End If
                        parTreeNode.Nodes.Add(varTreeNodeServerSql)
                    End With

                Next varNetSqlServer
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the SQL login. When the selected SQL server node has no children, for example after
    ''' a read that found nothing, a placeholder is added so that expanding it again reads with the
    ''' new login. Nothing happens when attach support is off.
    ''' </summary>
    Public Sub mtdTvwSqlLoginChange(ByVal parDbLoginSettings As clsDbLoginSettings)

        If varTvwSqlSupportAttach = usrTvwFolder.enmTvwSqlSupportAttach.encTvwSqlSupportAttachNot Then Exit Sub

        varDbLoginSettings = parDbLoginSettings

        Try
            If TypeOf (Me.SelectedNode.Tag) Is clsNetSqlServer Then
                With Me.SelectedNode
                    ' GetNodeCount(True) counts every descendant, so a server that is already
                    ' filled is left alone.
                    If .GetNodeCount(True) = 0 Then
                        .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                    End If
                End With
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Lists the SQL server's drives with the current login. Each drive's root folder is read here
    ''' to decide whether it gets a placeholder, so expanding a server also reads one level below
    ''' each drive.
    ''' </summary>
    Private Sub mtdTvwDrivesSqlAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)


        Dim varNetSqlServer As clsNetSqlServer
        Dim varNetSqlDrive As clsNetSqlDrive
        Dim varTreeNodeDriveSql As System.Windows.Forms.TreeNode

        Try

            varNetSqlServer = DirectCast(parTreeNode.Tag, clsNetSqlServer)

            If varNetSqlServer.mtdNetSqlDrivesRead(varDbLoginSettings) Then
                For Each varNetSqlDrive In varNetSqlServer.prpNetSqlDrivesGet

                    varTreeNodeDriveSql = New System.Windows.Forms.TreeNode(varTvwNetMethods.mtdStringServerCharsRemove(varNetSqlDrive.prpNetSqlDriveInfoVbGet.tvrNetSqlDriveName), enmImagesIndex.encImagesIndexSqlDrive, enmImagesIndex.encImagesIndexSqlDrive)
                    With varTreeNodeDriveSql

                        .Tag = varNetSqlDrive

                        If Me.mtdTvwSubFoldersToShowSql(varNetSqlDrive.prpNetSqlFolderRootGet) Then
                            .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                        End If
                    End With

                    parTreeNode.Nodes.Add(varTreeNodeDriveSql)

                Next varNetSqlDrive
            End If


        Catch
        End Try

    End Sub


    ''' <summary>
    ''' Lists the subfolders of an SQL drive's root or of an SQL folder, depending on the Tag type;
    ''' any other Tag leaves varNetSqlFolder Nothing and adds nothing.
    ''' </summary>
    Private Sub mtdTvwFoldersSqlAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varNetSqlDrive As clsNetSqlDrive
        Dim varNetSqlFolder As clsNetSqlFolder
        Dim varNetSqlFolderAdd As clsNetSqlFolder
        Dim varTreeNodeFolder As System.Windows.Forms.TreeNode

        Try

            If TypeOf (parTreeNode.Tag) Is clsNetSqlDrive Then

                varNetSqlDrive = DirectCast(parTreeNode.Tag, clsNetSqlDrive)
                varNetSqlFolder = varNetSqlDrive.prpNetSqlFolderRootGet

            ElseIf TypeOf (parTreeNode.Tag) Is clsNetSqlFolder Then

                varNetSqlFolder = DirectCast(parTreeNode.Tag, clsNetSqlFolder)

            End If

            If Not varNetSqlFolder Is Nothing Then

                If varNetSqlFolder.mtdNetSqlFoldersRead() Then

                    For Each varNetSqlFolderAdd In varNetSqlFolder.prpNetSqlFoldersGet


                        With varNetSqlFolderAdd.prpNetSqlFolderInfoVbGet

                            ' The closed image is the normal one and the opened image shows while
                            ' the node is selected; the ImageIndex stays the closed one, which
                            ' sends later expansions back here.
                            varTreeNodeFolder = New System.Windows.Forms.TreeNode(.tvrNetSqlFolderNameSub, enmImagesIndex.encImagesIndexSqlMapGesloten, enmImagesIndex.encImagesIndexSqlMapGeopend)
                            With varTreeNodeFolder

                                .Tag = varNetSqlFolderAdd

                                ' Each child is read ahead, one query per child, so that only
                                ' children that really have subfolders show an expand sign.
                                If Me.mtdTvwSubFoldersToShowSql(varNetSqlFolderAdd) Then
                                    .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                                End If
                            End With

                            parTreeNode.Nodes.Add(varTreeNodeFolder)

                        End With

                    Next varNetSqlFolderAdd

                End If
            End If

        Catch
        End Try

    End Sub

#End Region

#Region "Local Data"

    ''' <summary>
    ''' Adds a node per share of the server, keeping a DirectoryInfo on the UNC name so that
    ''' expanding it lists folders like any local directory.
    ''' </summary>
    Private Sub mtdTvwSharesAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varNetServer As clsNetServer
        Dim varNetShare As clsNetShare
        Dim varTreeNodeShare As System.Windows.Forms.TreeNode
        Dim varDirectoryInfo As System.IO.DirectoryInfo
        Dim varRemoteName As String
        Dim varShareName As String

        Try

            varNetServer = DirectCast(parTreeNode.Tag, clsNetServer)

            If varNetServer.mtdNetSharesRead() Then
                For Each varNetShare In varNetServer.prpNetSharesGet
                    ' Each share has its own Try, so a share whose attributes cannot be read is
                    ' skipped and the loop goes on with the others.
                    Try
                        varRemoteName = varNetShare.prpNetResourceVbGet.tvrRemoteName
                        varDirectoryInfo = New System.IO.DirectoryInfo(varRemoteName)
                        varShareName = varTvwNetMethods.mtdStringServerNameRemove(varNetShare.prpNetResourceVbGet.tvrRemoteName)
                        ' The attribute mask applies to shares as well: the node is made only when
                        ' none of the masked bits are set.
                        If (CInt(varDirectoryInfo.Attributes) And varTvwFolderAttHide) = 0 Then

                            varTreeNodeShare = New System.Windows.Forms.TreeNode(varShareName, enmImagesIndex.encImagesIndexShare, enmImagesIndex.encImagesIndexShare)
                            With varTreeNodeShare

                                .Tag = varDirectoryInfo

                                If Me.mtdTvwSubFoldersToShow(varDirectoryInfo) Then
                                    .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                                End If

                            End With

                            parTreeNode.Nodes.Add(varTreeNodeShare)

                        End If

                    Catch
                    End Try

                Next varNetShare
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Adds a node per visible subfolder of a node whose Tag is a DirectoryInfo. Nodes with another
    ''' Tag or a missing directory get nothing, and a listing error leaves the node empty.
    ''' </summary>
    Private Sub mtdTvwFoldersAdd(ByVal parTreeNode As System.Windows.Forms.TreeNode)

        Dim varTreeNodeFolder As System.Windows.Forms.TreeNode
        Dim varSubDirectoryInfo As System.IO.DirectoryInfo
        Dim varDirectoryInfo As System.IO.DirectoryInfo
        Dim varSubDirectoryInfoCollection() As System.IO.DirectoryInfo

        Try

            If parTreeNode.Tag Is Nothing Then
                Exit Sub
            End If

            varDirectoryInfo = TryCast(parTreeNode.Tag, System.IO.DirectoryInfo)

            If Not varDirectoryInfo Is Nothing AndAlso varDirectoryInfo.Exists Then

                varSubDirectoryInfoCollection = varDirectoryInfo.GetDirectories

                For Each varSubDirectoryInfo In varSubDirectoryInfoCollection
                    ' With mask Hidden Or System, a folder that has either attribute is skipped,
                    ' while one with only Archive is shown.
                    If (CInt(varSubDirectoryInfo.Attributes) And varTvwFolderAttHide) = 0 Then

                        varTreeNodeFolder = New System.Windows.Forms.TreeNode(varSubDirectoryInfo.Name, enmImagesIndex.encImagesIndexMapGesloten, enmImagesIndex.encImagesIndexMapGeopend)
                        ' The node is added before the probe below, so a folder whose subfolders
                        ' cannot be listed still shows, but without an expand sign.
                        parTreeNode.Nodes.Add(varTreeNodeFolder)

                        Try
                            With varTreeNodeFolder

                                .Tag = varSubDirectoryInfo

                                If Me.mtdTvwSubFoldersToShow(varSubDirectoryInfo) Then
                                    .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
                                End If
                            End With
                        Catch
                        End Try
                    End If

                Next varSubDirectoryInfo
            End If

        Catch
        End Try

    End Sub

    ''' <summary>
    ''' True as soon as one subfolder passes the attribute mask. A missing directory gives False,
    ''' and a listing error is passed on to the caller's Catch.
    ''' </summary>
    Private Function mtdTvwSubFoldersToShow(ByVal parDirectoryInfo As System.IO.DirectoryInfo) As Boolean

        Dim varSubDirectoryInfoCollection() As System.IO.DirectoryInfo
        Dim varSubDirectoryInfo As System.IO.DirectoryInfo

        If parDirectoryInfo.Exists = False Then Return False

        varSubDirectoryInfoCollection = parDirectoryInfo.GetDirectories
        For Each varSubDirectoryInfo In varSubDirectoryInfoCollection
            If (CInt(varSubDirectoryInfo.Attributes) And varTvwFolderAttHide) = 0 Then
                Return True
            End If
        Next varSubDirectoryInfo

        Return False

    End Function

    ''' <summary>
    ''' True when the SQL folder read succeeds and returns at least one subfolder; a failed read
    ''' counts as none.
    ''' </summary>
    Private Function mtdTvwSubFoldersToShowSql(ByVal parNetSqlFolder As clsNetSqlFolder) As Boolean

        If parNetSqlFolder.mtdNetSqlFoldersRead() Then

            If parNetSqlFolder.prpNetSqlFoldersGet.prpNetSqlFolderCountGet > 0 Then
                Return True

            End If
        End If

        Return False

    End Function

#End Region

#End Region

#Region "Events"

    ''' <summary>
    ''' Throws the children away and leaves one placeholder, so the next expand reads everything
    ''' again and the placeholder rule in BeforeExpand keeps holding.
    ''' </summary>
    Private Sub usrTvwFolder_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles MyBase.BeforeCollapse

        With e.Node
            .Nodes.Clear()
            .Nodes.Add(New System.Windows.Forms.TreeNode("Dummy", enmImagesIndex.encImagesIndexDummy, enmImagesIndex.encImagesIndexDummy))
        End With

    End Sub

#End Region

#Region "Private Folder Methoden"

#Region "*** Type Methoden TvwFolder ***"

    ''' <summary>
    ''' Turns the selected node's Tag into the path and kind that are reported. It is also called
    ''' directly from mtdTvwExpand to report the current selection again.
    ''' </summary>
    Private Sub usrTvwFolderAfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles MyBase.AfterSelect

        Dim varFolderName As String = ""
        Dim varDirectoryInfo As DirectoryInfo
        Dim varNetSqlServer As clsNetSqlServer
        Dim varNetSqlDrive As clsNetSqlDrive
        Dim varNetSqlFolder As clsNetSqlFolder

        Try

            ' While a collapse is running under the flag, nothing is reported.
            If varTvwEvtFolderSelectedSkip Then Exit Sub
            ' Nodes without a Tag, such as Deze Computer or the network root, report an empty path
            ' of kind None.
            If e.Node.Tag Is Nothing Then
                RaiseEvent evtTvwFolderSelected("", usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeNone)
                Exit Sub
            End If

            If TypeOf (e.Node.Tag) Is System.IO.DirectoryInfo Then

                varDirectoryInfo = CType(e.Node.Tag, System.IO.DirectoryInfo)
                ' Refresh re-reads the directory state before the path is taken; the path always
                ' gets a trailing "\".
                varDirectoryInfo.Refresh()
                RaiseEvent evtTvwFolderSelected(mtdStringCharEndWith(varDirectoryInfo.FullName, "\"), usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder)

            ElseIf TypeOf (e.Node.Tag) Is clsNetSqlServer Then

                varNetSqlServer = CType(e.Node.Tag, clsNetSqlServer)
                RaiseEvent evtTvwFolderSelected(varNetSqlServer.prpNetSqlServerInfoVbGet.tvrSqlServerName, usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer)

            ElseIf TypeOf (e.Node.Tag) Is clsNetSqlDrive Then

                varNetSqlDrive = CType(e.Node.Tag, clsNetSqlDrive)
                With varNetSqlDrive.prpNetSqlDriveInfoVbGet
                    ' The reported string is the server name followed directly by the drive name,
                    ' which is the form mtdTvwFolderTypeGet recognises as an SQL folder when it
                    ' contains ":\".
                    RaiseEvent evtTvwFolderSelected(.tvrNetSqlServerName & .tvrNetSqlDriveName, usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder)
                End With

            ElseIf TypeOf (e.Node.Tag) Is clsNetSqlFolder Then

                varNetSqlFolder = CType(e.Node.Tag, clsNetSqlFolder)
                With varNetSqlFolder.prpNetSqlFolderInfoVbGet
                    RaiseEvent evtTvwFolderSelected(.tvrNetSqlServerName & .tvrNetSqlFolderName, usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder)
                End With

            Else
                ' Provider, domain and server nodes, whose Tags are network objects, also report
                ' None.
                RaiseEvent evtTvwFolderSelected("", usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeNone)
            End If

        Catch
            ' Any failure while building the path still raises the event, with None, so listeners
            ' never keep a stale selection.
            RaiseEvent evtTvwFolderSelected("", usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeNone)
        End Try

    End Sub

    ''' <summary>
    ''' Classifies a path string by its shape only, without touching disk or network. Empty input
    ''' gives None, a leading "/" or a drive path gives Folder, a "\" before ":\" gives SqlFolder,
    ''' and a UNC name with at most a server part gives SqlServer.
    ''' </summary>
    Public Shared Function mtdTvwFolderTypeGet(ByVal parTvwFolderName As String) As usrTvwFolder.enmTvwFolderSelectedType

        Dim varLocationOn As Integer

        If parTvwFolderName = "" Then
            Return usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeNone
        End If

        ' A rooted path of this machine ("/home/...") is a local folder.
        If parTvwFolderName.StartsWith("/") Then Return usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder

        ' "C:\DATA" has ":\" at 2 and its first "\" at 3, so it is a Folder. "SRV\C:\DATA" has
        ' ":\" at 5 but a "\" already at 4, so the part before the drive is taken as an SQL server
        ' and the result is SqlFolder.
        varLocationOn = InStr(parTvwFolderName, ":\")

        If varLocationOn > 0 Then
            parTvwFolderName = mtdStringCharEndWith(parTvwFolderName, "\")
            If InStr(parTvwFolderName, "\") < varLocationOn Then
                Return usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder
            Else
                Return usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
            End If

        End If

        ' Without ":\" the input is brought to a "\\name\" form, so "SRV" and "\\SRV" are handled
        ' alike.
        parTvwFolderName = mtdStringCharBeginWith(mtdStringCharBeginRemove(parTvwFolderName, "\"), "\\")
        parTvwFolderName = mtdStringCharEndWith(parTvwFolderName, "\")

        ' "\\SRV\" splits on "\" into "", "", "SRV", "", which is four parts, so it is an SQL
        ' server; "\\SRV\SHARE\" gives five parts and is a Folder.
        If Split(parTvwFolderName, "\").GetLength(0) <= 4 Then
            parTvwFolderName = mtdStringCharBeginRemove(mtdStringCharEndRemove(parTvwFolderName, "\"), "\")
            Return usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
        End If

        Return usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder

    End Function

    ''' <summary>
    ''' Uses the login stored in this control for the SQL folder check.
    ''' </summary>
    Public Function mtdTvwFolderExists(ByVal parFolderName As String) As Boolean

        Return mtdTvwFolderExists(parFolderName, varDbLoginSettings)

    End Function

    ''' <summary>
    ''' Checks existence in the way that matches the path's kind: a server lookup, an SQL folder
    ''' query with the given login, or Directory.Exists. None gives False.
    ''' </summary>
    Public Shared Function mtdTvwFolderExists(ByVal parFolderName As String, ByVal parDbLoginSettings As clsDbLoginSettings) As Boolean

        Dim varSelectedType As enmTvwFolderSelectedType
        Dim varNetMethods As clsNetMethods = New clsNetMethodsClass

        varSelectedType = mtdTvwFolderTypeGet(parFolderName)
        Select Case varSelectedType
            Case enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
                Return varNetMethods.mtdServerFind(parFolderName, "", "")
            Case enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder
                Return varNetMethods.mtdSqlFolderExist(parFolderName, parDbLoginSettings)
            Case enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
                Return Directory.Exists(parFolderName)
            Case Else
                Return False
        End Select

    End Function

#End Region

#Region "*** Expand, Collapse, Set ***"

    ''' <summary>
    ''' Wraps the path without checking it; existence is tested later through Exists.
    ''' </summary>
    Private Function mtdTvwDirectoryInfoGet(ByVal parFolderName As String) As System.IO.DirectoryInfo

        Return New System.IO.DirectoryInfo(parFolderName)

    End Function

    ''' <summary>
    ''' Walks down one path segment per level. For "DEZE COMPUTER\C:\DATA\" it matches "DEZE
    ''' COMPUTER" among the root's children, then "C:" against the drive text "C:\" with its
    ''' trailing "\" removed, then "DATA". No "\" is left after that, so the DATA node is selected
    ''' and returned.
    ''' </summary>
    Private Function mtdTvwExpand(ByVal parPath As String, ByVal parTreeNode As System.Windows.Forms.TreeNode) As System.Windows.Forms.TreeNode
        Dim varTreeNodeit As System.Windows.Forms.TreeNode
        Dim varTreeNodeParent As System.Windows.Forms.TreeNode
        Dim varPathPartEnd As String
        Dim varPathPartOn As Integer

        varPathPartOn = InStr(parPath, "\")

        If varPathPartOn > 0 Then
            varPathPartEnd = Mid(parPath, 1, varPathPartOn - 1)

            For Each varTreeNodeit In parTreeNode.Nodes

                ' Only node text is upper-cased here, so the path segments must already be upper
                ' case.
                If mtdStringCharEndRemove(UCase(varTreeNodeit.Text), "\") = varPathPartEnd Then
                    ' Expanding before descending is what fills the children, through
                    ' BeforeExpand, that the next level searches.
                    varTreeNodeit.Expand()
                    mtdTvwExpand = mtdTvwExpand(Mid(parPath, varPathPartOn + 1), varTreeNodeit)
                    Exit Function
                End If

            Next varTreeNodeit
            ' When a segment matches no child, the whole tree is collapsed and Nothing comes back;
            ' nothing is selected.
            parTreeNode.TreeView.CollapseAll()
            mtdTvwExpand = Nothing

        Else
            ' The end node is collapsed, scrolled into view and selected. Selecting raises
            ' AfterSelect, and callers expand it afterwards when needed.
            varTreeNodeParent = parTreeNode
            With varTreeNodeParent
                .Collapse()
                .EnsureVisible()
                .TreeView.SelectedNode = parTreeNode
            End With
            mtdTvwExpand = parTreeNode

        End If
        Exit Function

    End Function

    ''' <summary>
    ''' Rebuilds the selected node's path from the node texts, stopping below a node whose text is
    ''' exactly "Deze Computer". Above a drive, "DATA" under "C:\" first gives "\C:\\DATA", then
    ''' "C:\\DATA\", and after the doubled "\" is replaced, "C:\DATA\".
    ''' </summary>
    Private Function mtdTvwExpandedFolderNameGet() As String

        Dim varTreeNodeit As System.Windows.Forms.TreeNode
        Dim varPathExpanded As String

        Try

            varTreeNodeit = Me.SelectedNode
            Do While Not varTreeNodeit Is Nothing

                ' Only this exact text ends the walk; for nodes outside that branch the path runs
                ' up to and includes the root's text.
                If varTreeNodeit.Text = "Deze Computer" Then
                    Exit Do
                End If

                ' Node texts are prepended, so the path is built from the leaf towards the root.
                varPathExpanded = "\" & varTreeNodeit.Text & varPathExpanded
                varTreeNodeit = varTreeNodeit.Parent

            Loop

            varPathExpanded = mtdStringCharEndWith(varPathExpanded, "\")
            varPathExpanded = mtdStringCharBeginRemove(varPathExpanded, "\")

            mtdTvwExpandedFolderNameGet = mtdStringWordsReplace(varPathExpanded, "\\", "\", 1)

        Catch
        End Try

    End Function

    ''' <summary>
    ''' Acts only when the state differs. A needless collapse would run BeforeCollapse and throw the
    ''' children away, and a needless expand would read them again. Nothing is ignored.
    ''' </summary>
    Private Sub mtdTvwTreeNodeExpandOrCollapse(ByVal parTreeNode As System.Windows.Forms.TreeNode, ByVal parExpand As Boolean)

        If parTreeNode Is Nothing Then Exit Sub

        If parTreeNode.IsExpanded <> parExpand Then
            If parExpand Then
                parTreeNode.Expand()
            Else
                parTreeNode.Collapse()
            End If
        End If

    End Sub

#End Region

#End Region

End Class
