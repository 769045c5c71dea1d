''' <summary>
''' Carries data between a caller and the period exchange form, which works in two directions,
''' import and export. The caller fills the first group of fields of the main structure, and the
''' form reads them. The form writes the folder results into the same structure type and reports a
''' result code with a message in the small structure when it closes. The action chosen by the
''' caller is copied by the form's Set property into the Action field, which is the field all later
''' branching reads.
''' </summary>
Public Class clsPrdObjectAccnt

#Region " PRD Definitionen (Private) "

    '*************************************** 
    '*** Structures                      *** 
    '***************************************

    '***************************************
    '*** Declarations                   ***
    '***************************************

#End Region

#Region " PRD Definitionen (Public) "

    '*************************************** 
    '*** Enumerations                   *** 
    '***************************************

    Enum enmPrdActionAccnt

        ''' <summary>
        ''' The form builds the read wizard for this value and the write wizard for export; any
        ''' other value makes the form fail at load.
        ''' </summary>
        encPrdActionAccntImport
        encPrdActionAccntExport

    End Enum

    Enum enmPrdResultAccnt

        encPrdResultAccntOk
        encPrdResultAccntCancelled
        encPrdResultAccntError

    End Enum

    '*************************************** 
    '*** Structures                      *** 
    '***************************************

    Structure vtpPrdDataAccnt

        '*** Set - Verplicht 

        Dim vtvPrdDataAccntVorgAction As clsPrdObjectAccnt.enmPrdActionAccnt
        '== import, export

        Dim vtvPrdDataAccntFolderFileExtName As String

        '*** Set - Optioneel voor import, zet op "" voor export

        Dim vtvPrdDataAccntFolderAdmi As String

        '*** Set - Optioneel, doorgeef waarden voor drempetwaarden. 

        Dim vtvPrdDataAccntFileDataNewOnly As Boolean
        Dim vtvPrdDataAccntFileDataModified As Boolean
        Dim vtvPrdDataAccntFileTypeDb As Boolean
        Dim vtvPrdDataAccntFileTypeXls As Boolean
        Dim vtvPrdDataAccntFileTypeDoc As Boolean
        Dim vtvPrdDataAccntFileTypeIni As Boolean
        Dim vtvPrdDataAccntProgrammaVersie As Integer

        '*** Get

        Dim vtvPrdDataAccntAction As clsPrdObjectAccnt.enmPrdActionAccnt
        '== import, export

        Dim vtvPrdDataAccntExportCode As String
        ''' <summary>
        ''' Used twice: it is written as a 4-byte integer into the export header, and as " -
        ''' Uitwisseling &lt;id&gt;" it is cut out of the source file name.
        ''' </summary>
        Dim vtvPrdDataAccntExportId As Integer
        Dim vtvPrdDataAccntExportDatum As Date
        Dim vtvPrdDataAccntExportDatumTotEnMet As Date
        ''' <summary>
        ''' Written as the last 4-byte integer of the export header.
        ''' </summary>
        Dim vtvPrdDataAccntMinVersieUitwisseling As Integer
        Dim vtvPrdDataAccntExportSaldoJaar As Integer
        '== wordt niet gebruikt voor accountant
        Dim vtvPrdDataAccntExportSaldoHvhJaar As Boolean
        '== wordt niet gebruikt voor accountant

    End Structure

    Structure vtpPrdDataExtraAccnt

        ''' <summary>
        ''' The form sets this to Ok at load and overwrites it on failure or cancel, so the caller
        ''' should check it before it uses any returned path.
        ''' </summary>
        Dim vtvPrdDataExtraAccntResult As clsPrdObjectAccnt.enmPrdResultAccnt
        Dim vtvPrdDataExtraAccntErrMsg As String

    End Structure

#End Region

End Class
