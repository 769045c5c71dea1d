''' <summary>
''' Holds one entry of the file series: its folder, its name with extension, its length, its bytes
''' in memory when there are any, and where it lies in the target files. The constructor fills only
''' the first four. The start and end file numbers and byte numbers stay 0 until a caller sets them
''' through the write-only properties, as mtdFrkHeaderRead does with the values it reads from a
''' header. Each field has a separate read-only Get property and, where it may change, a separate
''' write-only Set property. Only the name and the four position fields can change after
''' construction.
''' </summary>
Public Class clsFrkFile

    '******************************************************************************************************
    '* BESCHRIJVING                                                                                       *
    '*                                                                                                    *
    '* Een bestand in de bestandsreeks: naam, lengte en de plaats (bestandsnr en bytenr van begin en      *
    '* einde) in de doelbestanden. De bytenrs tellen vanaf 1, de header van het doelbestand meegeteld.    *
    '*                                                                                                    *
    '******************************************************************************************************

    '* DECLARATIES ****************************************************************************************

    Private varFolder As String
    ''' <summary>
    ''' Kept apart from varFolder. mtdFrkHeaderRead passes an empty folder and only the name as it
    ''' was read from the header.
    ''' </summary>
    Private varFileExtName As String
    ''' <summary>
    ''' Taken as given to the constructor and not derived from varFileData, which may be Nothing.
    ''' </summary>
    Private varFileLength As Long
    Private varFileData() As Byte
    ''' <summary>
    ''' A Byte, so a file number can only run from 0 to 255; it matches the single byte that
    ''' mtdFrkHeaderRead reads for each file number.
    ''' </summary>
    Private varFileNrStart As Byte
    Private varFileNrEinde As Byte
    ''' <summary>
    ''' A Long, matching the Int64 read from the header. Because numbering starts at 1 and includes
    ''' the header, the first byte after a 100-byte header is byte 101.
    ''' </summary>
    Private varByteNrStart As Long
    Private varByteNrEinde As Long

    '* CONSTRUCTOR ****************************************************************************************

    Public Sub New(ByVal parFolder As String, ByVal parFileExtName As String, ByVal parFileLength As Long, ByVal parFileData() As Byte)
        varFolder = parFolder
        varFileExtName = parFileExtName
        varFileLength = parFileLength
        ' The array reference is stored as it is, so later changes to the caller's array show
        ' through prpFrkFileDataGet.
        varFileData = parFileData
    End Sub

    '* PROPERTIES *****************************************************************************************

    Public ReadOnly Property prpFrkFolderGet() As String
        Get
            prpFrkFolderGet = varFolder
        End Get
    End Property

    Public ReadOnly Property prpFrkFileExtNameGet() As String
        Get
            prpFrkFileExtNameGet = varFileExtName
        End Get
    End Property

    ''' <summary>
    ''' Renaming also changes what prpFrkFileExtNameBytesGet and prpFrkFileExtNameSizeGet return,
    ''' because both are computed from this field on every read.
    ''' </summary>
    Public WriteOnly Property prpFrkFileExtNameSet() As String
        Set(ByVal value As String)
            varFileExtName = value
        End Set
    End Property

    '* De naam wordt als Unicode in de header opgenomen.
    Public ReadOnly Property prpFrkFileExtNameBytesGet() As Byte()
        Get
            prpFrkFileExtNameBytesGet = System.Text.Encoding.Unicode.GetBytes(varFileExtName)
        End Get
    End Property

    Public ReadOnly Property prpFrkFileExtNameSizeGet() As Integer
        Get
            ' A byte count of the UTF-16 name, not a character count: "a.txt" has 5 characters and
            ' gives 10 bytes.
            prpFrkFileExtNameSizeGet = prpFrkFileExtNameBytesGet.Length
        End Get
    End Property

    Public ReadOnly Property prpFrkFileLengthGet() As Long
        Get
            prpFrkFileLengthGet = varFileLength
        End Get
    End Property

    '* Alleen bij FakeFile.Dat: de gegevens staan in het geheugen.
    Public ReadOnly Property prpFrkFileDataGet() As Byte()
        Get
            ' Nothing for objects built by mtdFrkHeaderRead, which passes Nothing to the
            ' constructor.
            prpFrkFileDataGet = varFileData
        End Get
    End Property

    Public ReadOnly Property prpFrkFileNrStartGet() As Byte
        Get
            prpFrkFileNrStartGet = varFileNrStart
        End Get
    End Property

    Public WriteOnly Property prpFrkFileNrStartSet() As Byte
        Set(ByVal value As Byte)
            varFileNrStart = value
        End Set
    End Property

    Public ReadOnly Property prpFrkFileNrEindeGet() As Byte
        Get
            prpFrkFileNrEindeGet = varFileNrEinde
        End Get
    End Property

    Public WriteOnly Property prpFrkFileNrEindeSet() As Byte
        Set(ByVal value As Byte)
            varFileNrEinde = value
        End Set
    End Property

    Public ReadOnly Property prpFrkByteNrStartGet() As Long
        Get
            prpFrkByteNrStartGet = varByteNrStart
        End Get
    End Property

    Public WriteOnly Property prpFrkByteNrStartSet() As Long
        Set(ByVal value As Long)
            varByteNrStart = value
        End Set
    End Property

    Public ReadOnly Property prpFrkByteNrEindeGet() As Long
        Get
            prpFrkByteNrEindeGet = varByteNrEinde
        End Get
    End Property

    Public WriteOnly Property prpFrkByteNrEindeSet() As Long
        Set(ByVal value As Long)
            varByteNrEinde = value
        End Set
    End Property

End Class
