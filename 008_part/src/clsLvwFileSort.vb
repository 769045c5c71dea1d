Option Explicit On
Option Strict On

#Region " clsLvwFileSort "

    ' Bereik      : cls (klasse)
    ' Onderwerp   : sorteren van een lijst met bestanden (usrLvwFile, usrLvwZip)
    ' Omschrijving: kolommen naam, extentie, grootte ("N0"), datum ("dd-MM-yyyy") en tijd ("HH:mm:ss");
    '               grootte en datum worden op hun waarde gesorteerd.

#End Region

''' <summary>
''' The ListViewItemSorter of the file lists. The column enum follows the column order of the lists, so
''' a column index can be cast to it.
''' </summary>
Public Class clsLvwFileSort
    Implements IComparer

#Region " Declaraties "

    Enum enmLvwFileSorteerMethode
        encLvwFileSorteerOplopend = 0
        encLvwFileSorteerAflopend = 1
        ''' <summary>
        ''' Ascending on the column's text as it is shown, without reading sizes or dates.
        ''' </summary>
        encLvwFileSorteermethodeAlphaNumeric = 2
    End Enum

    Enum enmLvwFileKolom
        encLvwFileKolomFileNaam = 0
        encLvwFileKolomFileExt = 1
        encLvwFileKolomFileSize = 2
        encLvwFileKolomFileDateCreated = 3
        encLvwFileKolomFileTime = 4
    End Enum

    Private varSorteerMethode As enmLvwFileSorteerMethode = enmLvwFileSorteerMethode.encLvwFileSorteerOplopend
    Private varSorteerKolom As enmLvwFileKolom = enmLvwFileKolom.encLvwFileKolomFileNaam

#End Region

#Region " Eigenschappen "

    WriteOnly Property prpLvwFileSorteerMethodeSet() As enmLvwFileSorteerMethode
        Set(ByVal Value As enmLvwFileSorteerMethode)
            varSorteerMethode = Value
        End Set
    End Property
    ReadOnly Property prpLvwFileSorteerMethodeGet() As enmLvwFileSorteerMethode
        Get
            Return varSorteerMethode
        End Get
    End Property
    WriteOnly Property prpLvwFileSorteerKolomSet() As enmLvwFileKolom
        Set(ByVal Value As enmLvwFileKolom)
            varSorteerKolom = Value
        End Set
    End Property
    ReadOnly Property prpLvwFileSorteerKolomGet() As enmLvwFileKolom
        Get
            Return varSorteerKolom
        End Get
    End Property

#End Region

#Region " Methoden "

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        Dim varItemX As ListViewItem = DirectCast(x, ListViewItem)
        Dim varItemY As ListViewItem = DirectCast(y, ListViewItem)
        Dim varResult As Integer

        If varSorteerMethode = enmLvwFileSorteerMethode.encLvwFileSorteermethodeAlphaNumeric Then
            Return String.Compare(mtdKolomTextGet(varItemX, varSorteerKolom), mtdKolomTextGet(varItemY, varSorteerKolom), StringComparison.CurrentCultureIgnoreCase)
        End If

        Select Case varSorteerKolom
            Case enmLvwFileKolom.encLvwFileKolomFileSize
                varResult = mtdSizeGet(varItemX).CompareTo(mtdSizeGet(varItemY))
            Case enmLvwFileKolom.encLvwFileKolomFileDateCreated
                varResult = mtdDateGet(varItemX).CompareTo(mtdDateGet(varItemY))
            Case Else
                varResult = String.Compare(mtdKolomTextGet(varItemX, varSorteerKolom), mtdKolomTextGet(varItemY, varSorteerKolom), StringComparison.CurrentCultureIgnoreCase)
        End Select

        ' Equal values keep a fixed order by name.
        If varResult = 0 AndAlso varSorteerKolom <> enmLvwFileKolom.encLvwFileKolomFileNaam Then
            varResult = String.Compare(varItemX.Text, varItemY.Text, StringComparison.CurrentCultureIgnoreCase)
        End If

        If varSorteerMethode = enmLvwFileSorteerMethode.encLvwFileSorteerAflopend Then
            varResult = -varResult
        End If
        Return varResult

    End Function

    Private Shared Function mtdKolomTextGet(ByVal parItem As ListViewItem, ByVal parKolom As enmLvwFileKolom) As String
        If CInt(parKolom) < parItem.SubItems.Count Then
            Return parItem.SubItems(CInt(parKolom)).Text
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The size as a number; the group separators of "N0" are left out. Text that is no number counts
    ''' as -1.
    ''' </summary>
    Private Shared Function mtdSizeGet(ByVal parItem As ListViewItem) As Long
        Dim varSize As Long
        If Long.TryParse(mtdKolomTextGet(parItem, enmLvwFileKolom.encLvwFileKolomFileSize), Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.CurrentCulture, varSize) Then
            Return varSize
        End If
        Return -1
    End Function

    ''' <summary>
    ''' Date and time column together; text that is no date counts as the earliest date.
    ''' </summary>
    Private Shared Function mtdDateGet(ByVal parItem As ListViewItem) As Date
        Dim varDate As Date
        Dim varText As String = mtdKolomTextGet(parItem, enmLvwFileKolom.encLvwFileKolomFileDateCreated) & " " & mtdKolomTextGet(parItem, enmLvwFileKolom.encLvwFileKolomFileTime)
        If Date.TryParseExact(varText.Trim, New String() {"dd-MM-yyyy HH:mm:ss", "dd-MM-yyyy"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, varDate) Then
            Return varDate
        End If
        Return Date.MinValue
    End Function

#End Region

End Class
