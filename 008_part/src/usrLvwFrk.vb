' Shows the files held in one source container as detail rows with name, extension, size, first
' file number and last file number, and lets the host read or set which rows are selected. A
' caller passes a path and password to mtdLvwFrkDataSet, which stores them and rebuilds the rows
' through mtdLvwFrkShow using a clsFrkRead reader. The reader is kept after the rebuild so
' prpLvwFrkReadGet can hand it out. Selection is exchanged as name-plus-extension strings built
' from the first two columns.
#Region " Imports "

Imports System.ComponentModel
Imports Infragistics.Win.Misc
Imports ssDeclares10

#End Region
Public Class usrLvwFrk

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Nieuw scherm opbouwen
        Call mtdLvwFrkNew()
    End Sub

    Private varSrcFolderFileExt As String
    Private varSrcPassword As String

    ''' <summary>
    ''' Reader from the last rebuild; it is replaced on each load with a non-empty path and left as
    ''' it was when the path is empty.
    ''' </summary>
    Private varFrkRead As clsFrkRead

    '************************************************************************************************
    'Nieuw scherm opbouwen
    '************************************************************************************************
    Private Sub mtdLvwFrkNew()
        With Me
            .View = View.Details

            .Columns.Add("Bestandsnaam", 200, HorizontalAlignment.Left)
            .Columns.Add("Extentie", 50, HorizontalAlignment.Right)
            .Columns.Add("Grootte", 90, HorizontalAlignment.Right)
            .Columns.Add("In bestand", 75, HorizontalAlignment.Right)
            .Columns.Add("t/m bestand", 75, HorizontalAlignment.Right)

            .MultiSelect = True
            .HideSelection = False
            .GridLines = True
            .FullRowSelect = True
        End With
    End Sub

    Public Sub mtdLvwFrkClear()
        Call BeginUpdate()
        Call Items.Clear()
        Call EndUpdate()
    End Sub

    ''' <summary>
    ''' Renames the header of column index 2, which is the size column created as "Grootte" in
    ''' mtdLvwFrkNew.
    ''' </summary>
    Public WriteOnly Property prpLvwFrkKolomGrootteNaamLet() As String
        Set(ByVal Value As String)
            Columns.Item(2).Text = Value
        End Set
    End Property

    Public Sub mtdLvwFrkDataSet(ByVal parSrcFolderFileExt As String, ByVal parSrcPassword As String)
        varSrcFolderFileExt = parSrcFolderFileExt
        varSrcPassword = parSrcPassword

        Call mtdLvwFrkShow("")
    End Sub

    ''' <summary>
    ''' Works like the two-argument form, but a non-empty parSrcExtNew replaces the extension shown
    ''' on every row.
    ''' </summary>
    Public Sub mtdLvwFrkDataSet(ByVal parSrcFolderFileExt As String, ByVal parSrcPassword As String, ByVal parSrcExtNew As String)
        varSrcFolderFileExt = parSrcFolderFileExt
        varSrcPassword = parSrcPassword

        Call mtdLvwFrkShow(parSrcExtNew)
    End Sub

    Public ReadOnly Property prpLvwFrkReadGet() As clsFrkRead
        Get
            prpLvwFrkReadGet = varFrkRead
        End Get
    End Property

    Public ReadOnly Property prpLvwFrkSrcFolderFileExtGet() As String
        Get
            prpLvwFrkSrcFolderFileExtGet = varSrcFolderFileExt
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when no row is selected; otherwise it holds one entry per selected row in
    ''' list order, not in the order they were clicked, e.g. name "report" and extension ".txt" give
    ''' "report.txt".
    ''' </summary>
    Public ReadOnly Property prpLvwFrkSelectedFileExtArrayGet() As String()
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

            prpLvwFrkSelectedFileExtArrayGet = varFileExtArray
        End Get
    End Property

    ''' <summary>
    ''' Matching is exact string equality against name plus extension; strings that match no row are
    ''' ignored, and a string matching several rows selects all of them.
    ''' </summary>
    Public WriteOnly Property prpLvwFrkSelectedFileExtArraySet() As String()
        Set(ByVal pValue As String())
            Dim varIndexArray As Integer
            Dim varLvwFileItem As ListViewItem

            ' Runs before the Nothing check, so assigning Nothing still goes through this call.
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
    ''' Gives "" for zero or several selected rows; only a single selection yields a
    ''' name-plus-extension string.
    ''' </summary>
    Public ReadOnly Property prpLvwFrkSelectedFileExtGet() As String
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

            prpLvwFrkSelectedFileExtGet = varLvwFileExt
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds all rows from the stored path and password; any exception leaves the list empty.
    ''' </summary>
    Private Sub mtdLvwFrkShow(ByVal parSrcExtNew As String)
        Try
            Call BeginUpdate()

            Call Items.Clear()

            ' Exit Sub still runs Finally, so EndUpdate always balances BeginUpdate.
            If varSrcFolderFileExt = "" Then
                Exit Sub
            End If

            varFrkRead = New clsFrkRead

            Call varFrkRead.mtdFrkTrgFileInfoSet(varSrcFolderFileExt, varSrcPassword)

            Dim varFrkFile As clsFrkFile
            Dim itmFolderInfo As ListViewItem

            For Each varFrkFile In varFrkRead
                With varFrkFile
                    ' Entries named "FakeFile.Dat" or with an empty name get no row.
                    If .prpFrkFileExtNameGet = "FakeFile.Dat" Or .prpFrkFileExtNameGet = "" Then

                    Else
                        itmFolderInfo = New ListViewItem(IO.Path.GetFileNameWithoutExtension(.prpFrkFileExtNameGet))

                        If parSrcExtNew = "" Then
                            itmFolderInfo.SubItems.Add(IO.Path.GetExtension(.prpFrkFileExtNameGet))
                        Else
                            ' The extension column then shows what the string helper derives from
                            ' parSrcExtNew and ".", so the selection strings use that replacement
                            ' instead of the real extension.
                            itmFolderInfo.SubItems.Add(clsMtdString.mtdStringCharBeginWith(parSrcExtNew, "."))
                        End If

                        ' "N0" adds group separators and no decimals, e.g. 1234567 becomes
                        ' "1,234,567" under an English culture.
                        itmFolderInfo.SubItems.Add(.prpFrkFileLengthGet.ToString("N0"))
                        itmFolderInfo.SubItems.Add(.prpFrkFileNrStartGet.ToString)
                        itmFolderInfo.SubItems.Add(.prpFrkFileNrEindeGet.ToString)

                        Items.Add(itmFolderInfo)
                    End If
                End With
                Call Sort()
            Next
        Catch
            'Geen inhoud
            Call Items.Clear()
        Finally
            Call EndUpdate()
        End Try
    End Sub
End Class
