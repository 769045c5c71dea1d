' Shows one of three things in a details list with the columns name, extension, size, date and
' time: the files of a local folder, the databases of a SQL server, or the files of a SQL server
' folder. Callers pick the mode through the DataSet overloads. These store the folder, filter,
' hidden attributes and sort order in fields and then call one of the Show methods to rebuild the
' list. Each Show method clears the list between BeginUpdate and EndUpdate and ends with Sort,
' using the one sorter instance that column clicks also drive. The selection and check properties
' turn rows back into full paths by joining the stored folder name, the name column and the
' extension column, so they depend on the folder the list was last filled from.
Option Explicit On 
Option Strict On

#Region " usrLvwFile "

    ' Versie      : 10.72.00 / 12 augustus 2025
    ' Project     : ssnControlsDll1000
    ' Bereik      : usr (user controls)
    ' Onderwerp   : gebruikers besturingselement (user control), klasse (class)
    ' Omschrijving: Sql server database tabellen en bestanden bestanden tonen met extra gegevens

#End Region

''' <summary>
''' Extends usrLvw; the mode field decides which context menu and tooltip are active and whether F2
''' renaming is allowed.
''' </summary>
Public Class usrLvwFile
    Inherits usrLvw

#Region " Declaraties "

    ' Constanten
    ' ---
    Private Const conLvwToolTipTextFiles As String = "  Selecteer het bestand en druk op F2 om de naam van het bestand te wijzigen.  "

    ' Enumeraties: Programma
    ' ---
    Enum enmLvwFileAttHide
        ''' <summary>
        ''' Each value is the matching FileAttributes flag, so values can be combined with Or; None
        ''' (0) hides nothing because the And test in mtdLvwShowFile then always gives zero.
        ''' </summary>
        encLvwFileAttHideNone = 0
        encLvwFileAttHideArchive = IO.FileAttributes.Archive
        encLvwFileAttHideCompressed = IO.FileAttributes.Compressed
        encLvwFileAttHideDevice = IO.FileAttributes.Device
        encLvwFileAttHideDirectory = IO.FileAttributes.Directory
        encLvwFileAttHideEncrypted = IO.FileAttributes.Encrypted
        encLvwFileAttHideHidden = IO.FileAttributes.Hidden
        encLvwFileAttHideNormal = IO.FileAttributes.Normal
        encLvwFileAttHideNotContentIndexed = IO.FileAttributes.NotContentIndexed
        encLvwFileAttHideOffline = IO.FileAttributes.Offline
        encLvwFileAttHideReadOnly = IO.FileAttributes.ReadOnly
        encLvwFileAttHideReparsePoint = IO.FileAttributes.ReparsePoint
        encLvwFileAttHideSparseFile = IO.FileAttributes.SparseFile
        encLvwFileAttHideSystem = IO.FileAttributes.System
        encLvwFileAttHideTemporary = IO.FileAttributes.Temporary
    End Enum
    ''' <summary>
    ''' Result of mtdLvwSQLDatabaseNameCheck; ExistsNot is returned only after every check has
    ''' passed.
    ''' </summary>
    Enum enmDatabaseName
        encDatabaseNameError
        encDatabaseNameMissing
        encDatabaseNameReserved
        encDatabaseNameNoPermission
        encDatabaseNameExists
        encDatabaseNameExistsNot
    End Enum

    ' Variabelen: Programma
    ' ---
    Private varLvwFolderSelectedType As usrTvwFolder.enmTvwFolderSelectedType
    ''' <summary>
    ''' Set by the two SQL DataSet overloads and read by the database list, the SQL folder lookup
    ''' and the name check; the database list stays empty while it is Nothing.
    ''' </summary>
    Private varDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings
    ''' <summary>
    ''' Server folder name exactly as the caller gave it; mtdLvwShowFileSql turns it into the local
    ''' path stored in varLvwFileFolderName.
    ''' </summary>
    Private varLvwSqlServerFolderName As String
    ''' <summary>
    ''' Base of every full path the properties build; in database mode it holds the server name,
    ''' passed through the same helper with "\".
    ''' </summary>
    Private varLvwFileFolderName As String = ""
    ''' <summary>
    ''' Semicolon-separated wildcard list. The default becomes the pattern ^(.*\..*)\z, so only
    ''' names containing a dot pass, while an empty string shows every file.
    ''' </summary>
    Private varLvwFileExtShow As String = "*.*"
    Private varLvwFileAttHide As enmLvwFileAttHide = enmLvwFileAttHide.encLvwFileAttHideNone
    ''' <summary>
    ''' The drive fields are refreshed from the helper at the end of every mtdLvwShowFile run, even
    ''' when the folder is missing.
    ''' </summary>
    Private varLvwFileDriveLetter As String = ""
    Private varLvwFileDriveType As clsMtdDrive.enmDriveType
    Private varLvwFileDriveRemovable As Boolean = False
    Private varLvwFileDriveReady As Boolean = False
    Private varLvwFileDriveSpaceTotal As Long = 0
    Private varLvwFileDriveSpaceFree As Long = 0
    ''' <summary>
    ''' One sorter instance is kept for the whole life of the control, so column clicks and DataSet
    ''' calls change the same column and direction.
    ''' </summary>
    Private varLvwFileSort As clsLvwFileSort
    Private varForm As frmLvwFileName
    Private varFileRenameText As String

#End Region

#Region " Methoden : Programma "

    ''' <summary>
    ''' Sets up the columns in the order the rest of the class indexes them: SubItems(1) is the
    ''' extension and SubItems(2) the formatted size. Database rows keep the same layout with an
    ''' empty extension.
    ''' </summary>
    Private Sub mtdLvwFileNew()

        ' Weergave
        View = View.Details

        ' Kolommen
        Columns.Add("Bestandsnaam", 375, HorizontalAlignment.Left)
        Columns.Add("Extentie", 50, HorizontalAlignment.Right)
        Columns.Add("Grootte", 75, HorizontalAlignment.Right)
        Columns.Add("Datum", 75, HorizontalAlignment.Right)
        Columns.Add("Tijd", 75, HorizontalAlignment.Right)

        MultiSelect = True
        HideSelection = False
        GridLines = True
        FullRowSelect = True

        ' Sort uses this sorter; later code changes only its properties and never replaces it.
        varLvwFileSort = New clsLvwFileSort
        ListViewItemSorter = varLvwFileSort

        ' The rename entry runs the same handler as F2, so the folder-mode check in
        ' mtdLvwFileRename covers both ways in.
        mnuFileName.MenuItems.Add(New usrMenuItem("Naam wijzigen", False, AddressOf mtdLvwFileRename, imgList, 0))
        ContextMenu = mnuFileName

        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

    End Sub

    ''' <summary>
    ''' Stores the value after passing it to the character-deletion helper with the characters
    ''' '&amp;' and ':'.
    ''' </summary>
    WriteOnly Property prpLvrFileRenameText() As String
        Set(ByVal Value As String)
            varFileRenameText = clsMtdString.mtdStringCharsDelete(Value, "&:")
        End Set
    End Property

    Private Sub usrLvwFile_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.F2 Then
            ' Called with Nothing arguments because the handler does not use sender or event data.
            mtdLvwFileRename(Nothing, Nothing)
        End If

    End Sub
    Private Sub mtdLvwFileRename(ByVal sender As Object, ByVal e As EventArgs)

        ' Renaming is offered only for plain folders; in SQL server and SQL folder mode the key
        ' and the menu do nothing.
        If varLvwFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder Then
            If SelectedItems.Count > 0 Then

                ' Scherm tonen: Naam bestand
                frmLvwFileName.RenameDatabaseFile(Me)

            End If
        End If

    End Sub
    ''' <summary>
    ''' Switches to database mode: removes the rename menu and tooltip, remembers the server and
    ''' login, forces ascending order on the name column and reloads.
    ''' </summary>
    Sub mtdLvwSqlDatabaseDataSet(ByVal parLvwSqlServerName As String, ByVal parDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings)

        ContextMenu = Nothing
        tipFiles.SetToolTip(Me, "")

        varLvwFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
        ' The server name goes into the folder field, so in this mode the path-building properties
        ' join the server and database names.
        varLvwFileFolderName = clsMtdString.mtdStringCharEndWith(parLvwSqlServerName, "\")
        varDbLoginSettings = parDbLoginSettings

        ' Sorteren
        varLvwFileSort.prpLvwFileSorteerMethodeSet = clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerOplopend
        varLvwFileSort.prpLvwFileSorteerKolomSet = clsLvwFileSort.enmLvwFileKolom.encLvwFileKolomFileNaam

        mtdLvwShowDatabase()

    End Sub
    ''' <summary>
    ''' Reloads the database list with the server, login and sort order already stored; the
    ''' two-argument overload has to have run first.
    ''' </summary>
    Sub mtdLvwSqlDatabaseDataSet()

        ContextMenu = Nothing
        tipFiles.SetToolTip(Me, "")

        mtdLvwShowDatabase()

    End Sub
    ''' <summary>
    ''' Switches to SQL folder mode; the folder name is turned into a local path only when
    ''' mtdLvwShowFileSql runs.
    ''' </summary>
    Sub mtdLvwSqlFileDataSet(ByVal parLvwSqlServerFolderName As String, ByVal parDbLoginSettings As DorbeRel.ssDbToegang1000.clsDbLoginSettings)

        ContextMenu = Nothing
        tipFiles.SetToolTip(Me, "")

        varLvwFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlFolder
        varLvwSqlServerFolderName = parLvwSqlServerFolderName
        varDbLoginSettings = parDbLoginSettings

        ' Sorteren
        varLvwFileSort.prpLvwFileSorteerMethodeSet = clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerOplopend
        varLvwFileSort.prpLvwFileSorteerKolomSet = clsLvwFileSort.enmLvwFileKolom.encLvwFileKolomFileNaam

        mtdLvwShowFileSql()

    End Sub
    ''' <summary>
    ''' Refreshes the SQL folder view with the stored server folder and login, for example after
    ''' files have changed.
    ''' </summary>
    Sub mtdLvwSqlFileDataSet()

        ContextMenu = Nothing
        tipFiles.SetToolTip(Me, "")

        mtdLvwShowFileSql()

    End Sub
    ''' <summary>
    ''' Full folder-mode setup. Each mtdLvwFileDataSet overload changes only the settings it
    ''' receives and keeps the others from earlier calls. It also restores the rename menu and
    ''' tooltip and reloads the file list.
    ''' </summary>
    Sub mtdLvwFileDataSet(ByVal parLvwFileFolderName As String, ByVal parLvwFileExtShow As String, ByVal parLvwFileAttHide As enmLvwFileAttHide, ByVal parLvwFileSorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode, ByVal parLvwFileSorteerKolom As clsLvwFileSort.enmLvwFileKolom)

        ContextMenu = mnuFileName
        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

        varLvwFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
        varLvwFileFolderName = clsMtdString.mtdStringCharEndWith(parLvwFileFolderName, "\")
        varLvwFileExtShow = parLvwFileExtShow
        varLvwFileAttHide = parLvwFileAttHide

        ' Sorteren
        varLvwFileSort.prpLvwFileSorteerMethodeSet = parLvwFileSorteerMethode
        varLvwFileSort.prpLvwFileSorteerKolomSet = parLvwFileSorteerKolom

        mtdLvwShowFile()

    End Sub
    ''' <summary>
    ''' Like the full overload, but keeps the current sort column and direction.
    ''' </summary>
    Sub mtdLvwFileDataSet(ByVal parLvwFileFolderName As String, ByVal parLvwFileExtShow As String, ByVal parLvwFileAttHide As enmLvwFileAttHide)

        ContextMenu = mnuFileName
        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

        varLvwFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
        varLvwFileFolderName = clsMtdString.mtdStringCharEndWith(parLvwFileFolderName, "\")
        varLvwFileExtShow = parLvwFileExtShow
        varLvwFileAttHide = parLvwFileAttHide

        mtdLvwShowFile()

    End Sub
    ''' <summary>
    ''' Changes the folder and the sort order but keeps the extension filter and the hidden
    ''' attributes.
    ''' </summary>
    Sub mtdLvwFileDataSet(ByVal parLvwFileFolderName As String, ByVal parLvwFileSorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode, ByVal parLvwFileSorteerKolom As clsLvwFileSort.enmLvwFileKolom)

        ContextMenu = mnuFileName
        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

        varLvwFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
        varLvwFileFolderName = clsMtdString.mtdStringCharEndWith(parLvwFileFolderName, "\")

        ' Sorteren
        varLvwFileSort.prpLvwFileSorteerMethodeSet = parLvwFileSorteerMethode
        varLvwFileSort.prpLvwFileSorteerKolomSet = parLvwFileSorteerKolom

        mtdLvwShowFile()

    End Sub
    ''' <summary>
    ''' Changes only the sort order and rebuilds from the stored folder; the mode field is not
    ''' touched.
    ''' </summary>
    Sub mtdLvwFileDataSet(ByVal parLvwFileSorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode, ByVal parLvwFileSorteerKolom As clsLvwFileSort.enmLvwFileKolom)

        ContextMenu = mnuFileName
        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

        ' Sorteren
        varLvwFileSort.prpLvwFileSorteerMethodeSet = parLvwFileSorteerMethode
        varLvwFileSort.prpLvwFileSorteerKolomSet = parLvwFileSorteerKolom

        mtdLvwShowFile()

    End Sub
    Sub mtdLvwFileDataSet(ByVal parLvwFileFolderName As String, ByVal parLvwFileExtShow As String)

        ContextMenu = mnuFileName
        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

        varLvwFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
        varLvwFileFolderName = clsMtdString.mtdStringCharEndWith(parLvwFileFolderName, "\")
        varLvwFileExtShow = parLvwFileExtShow

        mtdLvwShowFile()

    End Sub
    ''' <summary>
    ''' Changes only the filter, for example "*.txt;*.log", and reloads with the stored folder.
    ''' </summary>
    Sub mtdLvwFileDataSet(ByVal parLvwFileExtShow As String)

        ContextMenu = mnuFileName
        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

        varLvwFileExtShow = parLvwFileExtShow

        mtdLvwShowFile()

    End Sub
    ''' <summary>
    ''' Changes only the hidden-attribute mask; combine flags with Or to hide several kinds of file.
    ''' </summary>
    Sub mtdLvwFileDataSet(ByVal parLvwFileAttHide As enmLvwFileAttHide)

        ContextMenu = mnuFileName
        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

        varLvwFileAttHide = parLvwFileAttHide

        mtdLvwShowFile()

    End Sub
    ''' <summary>
    ''' Rebuilds the list with every stored setting, for example after files were added outside the
    ''' control.
    ''' </summary>
    Sub mtdLvwFileDataSet()

        ContextMenu = mnuFileName
        tipFiles.SetToolTip(Me, conLvwToolTipTextFiles)

        mtdLvwShowFile()

    End Sub
    ReadOnly Property prpLvwFolderSelectedTypeGet() As usrTvwFolder.enmTvwFolderSelectedType
        Get
            prpLvwFolderSelectedTypeGet = varLvwFolderSelectedType
        End Get
    End Property
    ReadOnly Property prpDbLoginSettingsGet() As DorbeRel.ssDbToegang1000.clsDbLoginSettings
        Get
            prpDbLoginSettingsGet = varDbLoginSettings
        End Get
    End Property
    ReadOnly Property prpLvwFileFolderNameGet() As String
        Get
            prpLvwFileFolderNameGet = varLvwFileFolderName
        End Get
    End Property
    ReadOnly Property prpLvwFileExtShowGet() As String
        Get
            prpLvwFileExtShowGet = varLvwFileExtShow
        End Get
    End Property
    ReadOnly Property prpLvwFileAttHideGet() As enmLvwFileAttHide
        Get
            prpLvwFileAttHideGet = varLvwFileAttHide
        End Get
    End Property
    ''' <summary>
    ''' Sort state is read from the sorter, not from a field, so it also reflects changes made by
    ''' column clicks.
    ''' </summary>
    ReadOnly Property prpLvwFileSorteerMethodeGet() As clsLvwFileSort.enmLvwFileSorteerMethode
        Get
            prpLvwFileSorteerMethodeGet = varLvwFileSort.prpLvwFileSorteerMethodeGet
        End Get
    End Property
    ReadOnly Property prpLvwFileSorteerKolomGet() As clsLvwFileSort.enmLvwFileKolom
        Get
            prpLvwFileSorteerKolomGet = varLvwFileSort.prpLvwFileSorteerKolomGet
        End Get
    End Property

    ''' <summary>
    ''' Wrapping Clear in BeginUpdate and EndUpdate avoids repainting while items are removed.
    ''' </summary>
    Sub mtdLvwFileClear()

        BeginUpdate()

        Items.Clear()

        EndUpdate()

    End Sub
    ''' <summary>
    ''' Selects every row whose name column matches parName, ignoring case, without clearing earlier
    ''' selections; only the first match is scrolled into view. The name column holds no extension,
    ''' so "report" selects both report.txt and report.doc. Any error is swallowed.
    ''' </summary>
    Sub mtdLvwFileSelect(ByVal parName As String)

        Dim varItem As ListViewItem

        Dim varFileName As String = LCase(parName)
        Dim varFoundOne As Boolean

        Try

            For Each varItem In Items
                If LCase(varItem.Text) = varFileName Then
                    varItem.Selected = True
                    If Not varFoundOne = True Then
                        varItem.EnsureVisible()
                        varFoundOne = True
                    End If
                End If
            Next

        Catch

        End Try

    End Sub
    ''' <summary>
    ''' Deletes the file of each selected row, rebuilding its path from the folder, name and
    ''' extension. The first failure stops the loop and returns False, and files deleted before it
    ''' stay deleted. The reload in Finally runs either way, so the list matches the disk
    ''' afterwards.
    ''' </summary>
    Function mtdLvwFileSelectedDelete() As Boolean

        ' Declaraties
        ' ---
        Dim varFileInfo As IO.FileInfo
        Dim varItem As ListViewItem

        Try

            ' Bestanden verwijderen
            ' ---
            For Each varItem In Items
                If varItem.Selected Then
                    varFileInfo = New IO.FileInfo(varLvwFileFolderName & varItem.Text & varItem.SubItems(1).Text)
                    varFileInfo.Delete()
                End If
            Next
            mtdLvwFileSelectedDelete = True

        Catch
            mtdLvwFileSelectedDelete = False
        Finally
            mtdLvwShowFile()
        End Try

    End Function

    ''' <summary>
    ''' Adds up the size column of the selected rows after converting its N0 text back to a number.
    ''' Any exception while converting or summing gives -1 instead of a partial total.
    ''' </summary>
    ReadOnly Property prpLvwFileSelectedSizeGet() As Long
        Get

            ' Declaraties
            ' ---
            Dim varItem As ListViewItem
            Dim varTotalSize As Long = 0

            Try

                ' Totaal grootte berekenen van alle geselecteerde bestanden
                ' ---

                ' Itteratie van bestanden
                For Each varItem In Items

                    ' Controle van geselecteerde bestanden
                    If varItem.Selected Then
                        varTotalSize = varTotalSize + clsMtdConv.mtdConvToLong(varItem.SubItems(2).Text)
                    End If

                Next

                prpLvwFileSelectedSizeGet = varTotalSize

            Catch
                prpLvwFileSelectedSizeGet = -1
            End Try

        End Get
    End Property

#End Region

#Region " Methoden : Bestand "

    ''' <summary>
    ''' Returns the full paths of the selected rows in list order, because Items is walked rather
    ''' than SelectedItems. The array is sized from SelectedItems.Count and filled with a running
    ''' index. Returns Nothing, not an empty array, when nothing is selected.
    ''' </summary>
    ReadOnly Property prpLvwFileSelectedArrayGet() As String()
        Get

            ' Declaraties
            ' ---
            Dim varArray() As String
            Dim varI As Integer = 0
            Dim varSelectedItem As ListViewItem
            Dim varCount As Integer = SelectedItems.Count

            ' Geen geselecteerde bestanden
            If varCount = 0 Then
                prpLvwFileSelectedArrayGet = Nothing
                Exit Property
            End If

            ' Bestanden aan array toevoegen
            ReDim varArray(varCount - 1)
            For Each varSelectedItem In Items
                If varSelectedItem.Selected Then
                    varArray(varI) = varLvwFileFolderName & varSelectedItem.Text & varSelectedItem.SubItems(1).Text
                    varI = varI + 1
                End If
            Next varSelectedItem

            prpLvwFileSelectedArrayGet = varArray

        End Get
    End Property
    ''' <summary>
    ''' Replaces the selection: clears it with the base helper, then selects each row whose full
    ''' path equals one of the given paths, ignoring case. Paths from another folder match nothing.
    ''' The first match is scrolled into view, and Nothing leaves the selection empty.
    ''' </summary>
    WriteOnly Property prpLvwFileSelectedArraySet() As String()
        Set(ByVal Value As String())

            ' Declaraties
            ' ---
            Dim varBestandNaam As String
            Dim varYmFound As Boolean
            Dim varItem As ListViewItem

            ' Eerst alles uitzetten
            mtdLvwSelectedValueAll(False)

            ' Geen geselecteerde bestanden
            If Value Is Nothing Then
                Exit Property
            End If

            ' Bestanden instellen die geselecteerd moeten worden
            For Each varBestandNaam In Value
                For Each varItem In Items
                    If LCase(varBestandNaam) = LCase(varLvwFileFolderName & varItem.Text & varItem.SubItems(1).Text) Then
                        varItem.Selected = True
                        If varYmFound = False Then
                            varItem.EnsureVisible()
                            varYmFound = True
                        End If
                    End If
                Next varItem
            Next varBestandNaam

        End Set
    End Property
    ''' <summary>
    ''' Name plus extension of the first selected row: "data" and ".csv" give "data.csv". Returns
    ''' Nothing when nothing is selected, because the property is then never assigned.
    ''' </summary>
    ReadOnly Property prpLvwFileSelectedFileExtNameGet() As String
        Get
            If SelectedItems.Count > 0 Then
                Dim varItem As ListViewItem = SelectedItems(0)
                prpLvwFileSelectedFileExtNameGet = varItem.Text & varItem.SubItems(1).Text
            End If
        End Get
    End Property
    ''' <summary>
    ''' Name without extension of the first selected row, or Nothing when nothing is selected.
    ''' </summary>
    ReadOnly Property prpLvwFileSelectedFileNameGet() As String
        Get

            If SelectedItems.Count > 0 Then
                prpLvwFileSelectedFileNameGet = SelectedItems(0).Text
            End If

        End Get
    End Property

    ''' <summary>
    ''' Unlike the selected-array property, no checked rows gives ReDim with an upper bound of -1,
    ''' which is an empty array rather than Nothing.
    ''' </summary>
    ReadOnly Property prpLvwFileCheckedArrayGet() As String()
        Get

            ' Declaraties
            ' ---
            Dim varArray() As String
            Dim varI As Integer = 0
            Dim varItem As ListViewItem

            ReDim varArray(CheckedItems.Count - 1)
            For Each varItem In CheckedItems
                varArray(varI) = varLvwFileFolderName & varItem.Text & varItem.SubItems(1).Text
                varI = varI + 1
            Next varItem

            prpLvwFileCheckedArrayGet = varArray

        End Get
    End Property
    ''' <summary>
    ''' Clears the selection and every checkmark first, then checks the rows whose full path
    ''' matches, ignoring case; a match gets a checkmark but is not selected.
    ''' </summary>
    WriteOnly Property prpLvwFileCheckedArraySet() As String()
        Set(ByVal Value As String())

            ' Declaraties
            ' ---
            Dim varBestandNaam As String
            Dim varYmFound As Boolean
            Dim varItem As ListViewItem

            ' Eerst alles uitzetten
            mtdLvwSelectedValueAll(False)
            For Each varItem In Items
                varItem.Checked = False
            Next varItem

            If Value Is Nothing Then
                Exit Property
            End If

            For Each varBestandNaam In Value
                For Each varItem In Items
                    If LCase(varBestandNaam) = LCase(varLvwFileFolderName & varItem.Text & varItem.SubItems(1).Text) Then
                        varItem.Checked = True
                        If varYmFound = False Then
                            varItem.EnsureVisible()
                            varYmFound = True
                        End If
                    End If
                Next varItem
            Next varBestandNaam

        End Set
    End Property
    ''' <summary>
    ''' Same as the selected variant, but for the first checked row.
    ''' </summary>
    ReadOnly Property prpLvwFileCheckedFileExtNameGet() As String
        Get
            If CheckedItems.Count > 0 Then
                Dim varItem As ListViewItem = CheckedItems(0)
                prpLvwFileCheckedFileExtNameGet = varItem.Text & varItem.SubItems(1).Text
            End If
        End Get
    End Property
    ReadOnly Property prpLvwFileCheckedFileNameGet() As String
        Get

            If CheckedItems.Count > 0 Then
                prpLvwFileCheckedFileNameGet = CheckedItems(0).Text
            End If

        End Get
    End Property

    ReadOnly Property prpLvwFileDriveLetterGet() As String
        Get
            prpLvwFileDriveLetterGet = varLvwFileDriveLetter
        End Get
    End Property
    ReadOnly Property prpLvwFileDriveTypeGet() As clsMtdDrive.enmDriveType
        Get
            prpLvwFileDriveTypeGet = varLvwFileDriveType
        End Get
    End Property
    ReadOnly Property prpLvwFileDriveRemovableGet() As Boolean
        Get
            prpLvwFileDriveRemovableGet = varLvwFileDriveRemovable
        End Get
    End Property
    ''' <summary>
    ''' Asks the drive helper again on every read and returns the field it fills, so the value can
    ''' differ from the one stored at the last list refresh.
    ''' </summary>
    ReadOnly Property prpLvwFileDriveReadyGet() As Boolean
        Get
            clsMtdDrive.mtdDriveInfoGet(varLvwFileFolderName, Nothing, Nothing, False, varLvwFileDriveReady, 0, 0)
            prpLvwFileDriveReadyGet = varLvwFileDriveReady
        End Get
    End Property
    ''' <summary>
    ''' Queried afresh on each read, like the ready property.
    ''' </summary>
    ReadOnly Property prpLvwFileDriveSpaceTotalGet() As Long
        Get
            clsMtdDrive.mtdDriveInfoGet(varLvwFileFolderName, Nothing, Nothing, False, False, 0, varLvwFileDriveSpaceTotal)
            prpLvwFileDriveSpaceTotalGet = varLvwFileDriveSpaceTotal
        End Get
    End Property
    ''' <summary>
    ''' Queried afresh on each read, like the ready property.
    ''' </summary>
    ReadOnly Property prpLvwFileDriveSpaceFreeGet() As Long
        Get
            clsMtdDrive.mtdDriveInfoGet(varLvwFileFolderName, Nothing, Nothing, False, False, varLvwFileDriveSpaceFree, 0)
            prpLvwFileDriveSpaceFreeGet = varLvwFileDriveSpaceFree
        End Get
    End Property

#End Region

#Region " Methoden : Sorteren "

    ''' <summary>
    ''' Clicking a new column switches to it and keeps the current direction; clicking the current
    ''' column flips between ascending and descending. For example, sorted by name ascending, two
    ''' clicks on name give descending and then ascending again. The column number is cast straight
    ''' to the sorter's column enum, so it relies on the column order set in mtdLvwFileNew.
    ''' </summary>
    Public Overrides Sub mtdLvwSorteerKolom(ByVal parKolomNummer As Integer)

        ' Declaraties
        ' ---
        Dim varKolom As clsLvwFileSort.enmLvwFileKolom = CType(parKolomNummer, clsLvwFileSort.enmLvwFileKolom)

        ' Sorteervolgorde bepalen
        ' ---
        If Not varLvwFileSort.prpLvwFileSorteerKolomGet = varKolom Then
            varLvwFileSort.prpLvwFileSorteerKolomSet = varKolom
        Else
            If varLvwFileSort.prpLvwFileSorteerMethodeGet = clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerOplopend Then
                varLvwFileSort.prpLvwFileSorteerMethodeSet = clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerAflopend
            Else
                varLvwFileSort.prpLvwFileSorteerMethodeSet = clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerOplopend
            End If
        End If

        ' Sorteren
        ' ---
        Sort()

    End Sub

#End Region

#Region " Methoden : Tonen "

    ''' <summary>
    ''' Rebuilds the folder list: clears it and stops quietly when no folder is set or the folder is
    ''' missing. Otherwise it filters the files by hidden attributes and by a regex made from the
    ''' wildcard list, adds one row per file and sorts.
    ''' </summary>
    Private Sub mtdLvwShowFile()

        ' Declaraties
        ' ---
        Dim varFileInfoCollection As IO.FileInfo()
        Dim varFileInfo As IO.FileInfo
        Dim varItem As ListViewItem
        Dim varDirectoryInfo As IO.DirectoryInfo
        Dim varFile As String
        Dim varExtentions As String

        Try

            ' Opmaak van lijst
            ' ---
            BeginUpdate()

            ' Lijst opschonen
            ' ---
            Items.Clear()

            ' Geen folder geselecteerd
            ' ---
            If varLvwFileFolderName = "" Then
                ' Exit Sub inside Try still runs Finally, so EndUpdate balances BeginUpdate and
                ' the drive fields are still refreshed.
                Exit Sub
            End If

            ' Controleren of de directory wel bestaat
            varDirectoryInfo = New IO.DirectoryInfo(varLvwFileFolderName)

            If Not varDirectoryInfo.Exists Then
                Exit Sub
            End If

            ' Bestanden ophalen
            varFileInfoCollection = varDirectoryInfo.GetFiles()

            ' Reguliere uitdrukking voor wildcard zoeken
            varExtentions = Replace(varLvwFileExtShow, ";", "|")
            ' Turns the wildcard list into one anchored regex: ';' becomes alternation, '.' is
            ' escaped and '*' becomes any characters. So "*.txt;*.doc" becomes
            ' ^(.*\.txt|.*\.doc)\z.
            varExtentions = Replace(varExtentions, ".", "\.")
            varExtentions = "^(" & Replace(varExtentions, "*", ".*") & ")\z"
            ' Set the Regular Expression object.
            Dim varRegex As New System.Text.RegularExpressions.Regex(varExtentions, System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Compiled)

            ' Proces uitvoeren
            For Each varFileInfo In varFileInfoCollection

                ' Bestanden met te verbergen attributen overslaan
                If (varFileInfo.Attributes And varLvwFileAttHide) = 0 Then

                    ' Controleer op wildcard
                    varFile = LCase(varFileInfo.Name)
                    ' Reached only for files whose attributes share no flag with the hide mask;
                    ' with Hidden Or System, a file with either flag is skipped. An empty filter
                    ' skips the regex, and the lowercased name plus IgnoreCase make matching
                    ' case-insensitive.
                    If varLvwFileExtShow = "" OrElse varRegex.Match(varFile).Success Then

                        ' Bestanden toevoegen
                        varItem = New ListViewItem(IO.Path.GetFileNameWithoutExtension(varFileInfo.Name))
                        varItem.SubItems.Add(IO.Path.GetExtension(varFileInfo.Name))
                        ' N0 adds group separators that depend on the culture, so the size column
                        ' is text that prpLvwFileSelectedSizeGet has to convert back.
                        varItem.SubItems.Add(varFileInfo.Length.ToString("N0"))
                        varItem.SubItems.Add(Format(varFileInfo.LastWriteTime, "dd-MM-yyyy"))
                        varItem.SubItems.Add(Format(varFileInfo.LastWriteTime, "HH:mm:ss"))

                        Items.Add(varItem)

                    End If

                End If
            Next varFileInfo

            ' Sorts once with the sorter's current column and direction after all rows are in.
            Sort()

        Catch
            ' Niet tonen
            Items.Clear()
        Finally
            EndUpdate()
            ' Drive letter, type, removability, readiness and space are refreshed for the current
            ' folder, even after an error or an early exit.
            clsMtdDrive.mtdDriveInfoGet(varLvwFileFolderName, varLvwFileDriveLetter, varLvwFileDriveType, varLvwFileDriveRemovable, varLvwFileDriveReady, varLvwFileDriveSpaceFree, varLvwFileDriveSpaceTotal)
        End Try

    End Sub
    ''' <summary>
    ''' SQL server view: one row per database of the server, with its size and the date its first
    ''' table was made; no extension. A server that can't be read leaves the list empty.
    ''' </summary>
    Private Sub mtdLvwShowDatabase()

        Dim varItem As ListViewItem
        Dim varNetMethods As New DorbeRel.ssNetwerk1000.clsNetMethodsClass

        Try
            BeginUpdate()
            Items.Clear()

            ' Without login settings the list stays empty, and Finally still ends the update.
            If varDbLoginSettings Is Nothing Then Exit Sub

            For Each varDatabase As DorbeRel.ssNetwerk1000.typNetSqlDatabaseInfo In varNetMethods.mtdNetSqlDatabasesGet(varDbLoginSettings)
                varItem = New ListViewItem(varDatabase.tvrRemoteName)
                ' The empty extension cell keeps the size at SubItems(2), the same layout as file
                ' rows.
                varItem.SubItems.Add("")
                varItem.SubItems.Add(varDatabase.tvrDatabaseSize.ToString("N0"))
                varItem.SubItems.Add(Format(varDatabase.tvrDateCreated, "dd-MM-yyyy"))
                varItem.SubItems.Add(Format(varDatabase.tvrDateCreated, "HH:mm:ss"))
                Items.Add(varItem)
            Next

            Sort()

        Catch
            Items.Clear()
        Finally
            EndUpdate()
        End Try

    End Sub
    ''' <summary>
    ''' SQL folder view: the files of a folder of the SQL server ("SERVER\folder"), shown as a folder
    ''' view of that folder. Only the folders of this machine's server can be read.
    ''' </summary>
    Private Sub mtdLvwShowFileSql()

        Dim varNetMethods As New DorbeRel.ssNetwerk1000.clsNetMethodsClass

        ' When the server folder cannot be confirmed, the folder name is cleared, so
        ' mtdLvwShowFile exits early and shows an empty list.
        If varNetMethods.mtdSqlFolderExist(varLvwSqlServerFolderName, varDbLoginSettings) Then
            varLvwFileFolderName = clsMtdString.mtdStringCharEndWith(varNetMethods.mtdStringSqlFolderNameGet(varLvwSqlServerFolderName), "\")
        Else
            varLvwFileFolderName = ""
        End If

        mtdLvwShowFile()

    End Sub
    ''' <summary>
    ''' Checks a new database name against the server of the SQL server view: empty, reserved, already
    ''' there (case ignored) or free; Error or NoPermission when the server can't be read.
    ''' </summary>
    Function mtdLvwSQLDatabaseNameCheck(ByVal parDatabaseName As String) As enmDatabaseName

        Dim varNetMethods As New DorbeRel.ssNetwerk1000.clsNetMethodsClass

        ' Blank or whitespace-only names are rejected before any server call.
        If Trim(parDatabaseName) = "" Then Return enmDatabaseName.encDatabaseNameMissing

        Try
            ' Any exception from the name validation counts as reserved, whatever its cause.
            Call New DorbeRel.ssDbToegang1000.libDbtDatabaseServer().mtdCheckGeldigheidDatabasenaam(parDatabaseName)
        Catch
            Return enmDatabaseName.encDatabaseNameReserved
        End Try

        Try
            For Each varDatabase As DorbeRel.ssNetwerk1000.typNetSqlDatabaseInfo In varNetMethods.mtdNetSqlDatabasesGet(varDbLoginSettings)
                ' The comparison ignores case, so "Sales" is reported as existing when the server
                ' has "sales".
                If LCase(varDatabase.tvrRemoteName) = LCase(parDatabaseName) Then Return enmDatabaseName.encDatabaseNameExists
            Next
        Catch ex As MySqlConnector.MySqlException When ex.ErrorCode = MySqlConnector.MySqlErrorCode.AccessDenied
            Return enmDatabaseName.encDatabaseNameNoPermission
        Catch
            Return enmDatabaseName.encDatabaseNameError
        End Try

        ' Reached only when the name passed validation and no listed database has it.
        Return enmDatabaseName.encDatabaseNameExistsNot

    End Function

#End Region

End Class
