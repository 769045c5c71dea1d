' Lists the entries of one archive as detail rows with name, extension, size, date and time, and
' keeps them ordered with a clsLvwFileSort comparer that the column-click handler steers. The
' comparer is created and attached as ListViewItemSorter in the constructor, so it exists before
' any mtdLvwZipDataSet overload stores a path or sort settings and calls mtdLvwZipShow.
' mtdLvwZipShow asks clsZipFile for a two-dimensional info table and turns each of its rows into
' one list row. Selection is read and written as name-plus-extension strings, and the summed size
' of the selected rows can be read as well.
#Region " Imports "

Imports System.ComponentModel
Imports ssDeclares10

#End Region
Public Class usrLvwZip

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Call mtdLvwZipNew()
    End Sub

    ''' <summary>
    ''' Path of the shown archive; the empty default makes mtdLvwZipShow leave the list empty until
    ''' a path is given.
    ''' </summary>
    Private varLvwZipFolderFileExt As String = ""
    ''' <summary>
    ''' Comparer used by the Sort calls in mtdLvwSorteerKolom and mtdLvwZipShow; it holds the
    ''' current sort column and direction.
    ''' </summary>
    Private varLvwFileSort As clsLvwFileSort

    '************************************************************************************************
    'Methode: Nieuw scherm
    '************************************************************************************************
    Private Sub mtdLvwZipNew()
        With Me
            .View = View.Details

            .Columns.Add("Bestandsnaam", 200, HorizontalAlignment.Left)
            .Columns.Add("Extentie", 50, HorizontalAlignment.Right)
            .Columns.Add("Grootte", 75, HorizontalAlignment.Right)
            .Columns.Add("Datum", 75, HorizontalAlignment.Right)
            .Columns.Add("Tijd", 75, HorizontalAlignment.Right)

            .MultiSelect = True
            .HideSelection = False
            .GridLines = True
            .FullRowSelect = True
        End With

        '----------------------------------------------------------------------------------------------------------------------
        'Sorteer methode aanmaken
        '----------------------------------------------------------------------------------------------------------------------
        varLvwFileSort = New clsLvwFileSort

        '----------------------------------------------------------------------------------------------------------------------
        'Die ene moet naar de sorteer methode verwijzen
        '----------------------------------------------------------------------------------------------------------------------
        Me.ListViewItemSorter = varLvwFileSort
    End Sub

    Public Sub mtdLvwZipClear()
        Call BeginUpdate()
        Call Items.Clear()
        Call EndUpdate()
    End Sub

    ''' <summary>
    ''' Stores the path and the sort settings before the rebuild, so the closing Sort in
    ''' mtdLvwZipShow already uses them.
    ''' </summary>
    Public Sub mtdLvwZipDataSet(ByVal parLvwZipFolderFileExt As String, ByVal parLvwFileSorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode, ByVal parLvwFileSorteerKolom As clsLvwFileSort.enmLvwFileKolom)
        varLvwZipFolderFileExt = parLvwZipFolderFileExt
        varLvwFileSort.prpLvwFileSorteerMethodeSet = parLvwFileSorteerMethode
        varLvwFileSort.prpLvwFileSorteerKolomSet = parLvwFileSorteerKolom
        Call mtdLvwZipShow()
    End Sub

    ''' <summary>
    ''' Keeps the current sort column and direction and only changes the path.
    ''' </summary>
    Public Sub mtdLvwZipDataSet(ByVal parLvwZipFolderFileExt As String)
        varLvwZipFolderFileExt = parLvwZipFolderFileExt
        Call mtdLvwZipShow()
    End Sub

    ''' <summary>
    ''' Rebuilds from the path stored earlier, e.g. after the archive has changed on disk.
    ''' </summary>
    Public Sub mtdLvwZipDataSet()
        Call mtdLvwZipShow()
    End Sub

    Public ReadOnly Property prpLvwZipFolderFileExtGet() As String
        Get
            prpLvwZipFolderFileExtGet = varLvwZipFolderFileExt
        End Get
    End Property


    Public ReadOnly Property prpLvwZipSorteerMethodeGet() As clsLvwFileSort.enmLvwFileSorteerMethode
        Get
            prpLvwZipSorteerMethodeGet = varLvwFileSort.prpLvwFileSorteerMethodeGet
        End Get
    End Property

    Public ReadOnly Property prpLvwZipSorteerKolomGet() As clsLvwFileSort.enmLvwFileKolom
        Get
            prpLvwZipSorteerKolomGet = varLvwFileSort.prpLvwFileSorteerKolomGet
        End Get
    End Property

    ''' <summary>
    ''' Adds up the size text of each selected row after converting it with
    ''' clsMtdConv.mtdConvToLong; it returns 0 with no selection and -1 if any conversion or access
    ''' throws.
    ''' </summary>
    Public ReadOnly Property prpLvwZipSelectedSizeGet() As Long
        Get
            Dim varLvwFileItem As ListViewItem
            Dim varSelectedSize As Long = 0

            Try
                For Each varLvwFileItem In Me.Items
                    If varLvwFileItem.Selected Then
                        varSelectedSize += clsMtdConv.mtdConvToLong(varLvwFileItem.SubItems.Item(2).Text)
                    End If
                Next

                prpLvwZipSelectedSizeGet = varSelectedSize
            Catch
                prpLvwZipSelectedSizeGet = -1
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Nothing when no row is selected; otherwise one name-plus-extension entry per selected row,
    ''' ordered as the rows appear in the list.
    ''' </summary>
    Public ReadOnly Property prpLvwZipSelectedFileExtArrayGet() As String()
        Get
            Dim varFileExtArray() As String
            Dim varArrayIndex As Integer
            Dim varLvwFileItem As ListViewItem
            Dim varSelectedCount As Integer

            varSelectedCount = SelectedItems.Count
            If varSelectedCount = 0 Then Return Nothing
            ReDim varFileExtArray(varSelectedCount - 1)

            For Each varLvwFileItem In Me.Items
                If varLvwFileItem.Selected Then
                    varFileExtArray(varArrayIndex) = varLvwFileItem.Text & varLvwFileItem.SubItems.Item(1).Text
                    varArrayIndex += 1
                End If
            Next

            prpLvwZipSelectedFileExtArrayGet = varFileExtArray
        End Get
    End Property

    ''' <summary>
    ''' Only exact name-plus-extension matches are selected; unmatched strings are ignored.
    ''' </summary>
    Public WriteOnly Property prpLvwZipSelectedFileExtArraySet() As String()
        Set(ByVal pValue As String())
            Dim varIndexArray As Integer
            Dim varLvwFileItem As ListViewItem

            Call mtdLvwSelectedValueAll(False)

            If pValue Is Nothing Then Exit Property

            For varIndexArray = 0 To pValue.GetUpperBound(0)
                For Each varLvwFileItem In Me.Items
                    If pValue(varIndexArray) = varLvwFileItem.Text & varLvwFileItem.SubItems.Item(1).Text Then varLvwFileItem.Selected = True
                Next
            Next
        End Set
    End Property

    ''' <summary>
    ''' Gives an empty string unless exactly one row is selected.
    ''' </summary>
    Public ReadOnly Property prpLvwZipSelectedFileExtGet() As String
        Get
            Dim varSelected As Integer
            Dim varLvwFileItem As ListViewItem
            Dim varLvwFileExt As String

            varSelected = SelectedItems.Count
            If SelectedItems.Count <> 1 Then Return ""     'Geen bestand geselecteerd

            For Each varLvwFileItem In Me.Items
                If varLvwFileItem.Selected Then
                    varLvwFileExt = varLvwFileItem.Text & varLvwFileItem.SubItems.Item(1).Text
                    Exit For
                End If
            Next

            prpLvwZipSelectedFileExtGet = varLvwFileExt
        End Get
    End Property

    ''' <summary>
    ''' The clicked column index is cast straight to enmLvwFileKolom, so the column order added in
    ''' mtdLvwZipNew and the enum values are expected to line up. A second click on the current
    ''' column flips the direction between Oplopend and Aflopend, and Sort then reorders the rows
    ''' with the new settings.
    ''' </summary>
    Public Overrides Sub mtdLvwSorteerKolom(ByVal parKolomNummer As Integer)
        Dim varLvwKolom As clsLvwFileSort.enmLvwFileKolom

        varLvwKolom = CType(parKolomNummer, clsLvwFileSort.enmLvwFileKolom)

        If varLvwFileSort.prpLvwFileSorteerKolomGet <> varLvwKolom Then
            '---------------------------------------------------------------------------------------------------
            'Nieuwe kolom geselecteerd! sorteer methode op oplopend zetten
            '---------------------------------------------------------------------------------------------------
            varLvwFileSort.prpLvwFileSorteerKolomSet = varLvwKolom
        Else
            '---------------------------------------------------------------------------------------------------
            'De bekende kolom! sorteer methode omdraaien
            '---------------------------------------------------------------------------------------------------
            If varLvwFileSort.prpLvwFileSorteerMethodeGet = clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerOplopend Then
                varLvwFileSort.prpLvwFileSorteerMethodeSet = clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerAflopend
            Else
                varLvwFileSort.prpLvwFileSorteerMethodeSet = clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteerOplopend
            End If
        End If
        Call Sort()
    End Sub

    ''' <summary>
    ''' Rebuilds the rows from the archive. Any exception, e.g. an unreadable archive or a date text
    ''' that CDate cannot parse, leaves the list empty, and Finally calls EndUpdate in every case,
    ''' including the early Exit Sub.
    ''' </summary>
    Private Sub mtdLvwZipShow()
        Dim varDate As Date
        Try
            Call BeginUpdate()
            Call Items.Clear()

            If varLvwZipFolderFileExt = "" Then
                Exit Sub
            End If

            '---------------------------------------------------------------------------------------------------------------------
            'Inhoud vullen
            '---------------------------------------------------------------------------------------------------------------------
            Dim varZipFile As clsZipFile
            Dim varZipFileInfo As String(,)
            Dim varIndexFileInfo As Integer
            Dim itmFileInfo As ListViewItem

            varZipFile = New clsZipFile
            ' Each row of the returned table describes one entry: column 0 holds the name with
            ' extension, 1 the date and time, and 3 the size text; other columns are not read
            ' here.
            varZipFileInfo = varZipFile.mtdZupFileInfoGet(varLvwZipFolderFileExt, clsZipFile.enmZipThreadControl.encZipThreadControlOwner)

            For varIndexFileInfo = 0 To varZipFileInfo.GetUpperBound(0)
                itmFileInfo = New ListViewItem(IO.Path.GetFileNameWithoutExtension(varZipFileInfo(varIndexFileInfo, 0)))
                itmFileInfo.SubItems.Add(IO.Path.GetExtension(varZipFileInfo(varIndexFileInfo, 0)))
                ' The size text is added unchanged, and prpLvwZipSelectedSizeGet converts it back
                ' to a number.
                itmFileInfo.SubItems.Add(varZipFileInfo(varIndexFileInfo, 3))
                ' CDate parses with the current culture; the one value then fills the date column
                ' as day-month-year and the time column in 24-hour form.
                varDate = CDate(varZipFileInfo(varIndexFileInfo, 1))                 'Datum/tijd
                itmFileInfo.SubItems.Add(Format(varDate, "dd-MM-yyyy"))
                itmFileInfo.SubItems.Add(Format(varDate, "HH:mm:ss"))
                Items.Add(itmFileInfo)
            Next

            '----------------------------------------------------------------------------------------------------------------------
            'Methode sorteren
            '----------------------------------------------------------------------------------------------------------------------
            Call Sort()
        Catch
            Items.Clear()
        Finally
            Call EndUpdate()
        End Try
    End Sub
End Class
