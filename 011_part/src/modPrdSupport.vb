' Shared support for the period-exchange feature: message box title, exchange file extensions with
' wildcard patterns, export file name fragments, and a password-option text helper. Two
' mtdPrdHeaderSplit overloads decode a binary header into a name plus export fields. They read the
' same field sequence and pick ASCII or UTF-16 by the source program version. Any failure is shown
' in a message box and turned into a False result.
Imports System.Text
Imports System.IO

Friend Module modPrdSupport
Public Const conPrdMsgBoxTitle As String = "Periode uitwisseling"

Public Const conPrdExtNameClient As String = ".ssc"
Public Const conPrdExtNameClientAll As String = "*" & conPrdExtNameClient
Public Const conPrdExtNameAccnt As String = ".ssa"
Public Const conPrdExtNameAccntAll As String = "*" & conPrdExtNameAccnt
Public Const conPrdExtNameTemp As String = ".ssy"

Public Const conPrdExportFileClientPrefix As String = " - Uitwisseling "
Public Const conPrdExportFileAccntPrefix As String = " - Uitwisseling "
Public Const conPrdExportFileAccntPostFix As String = " gecontroleerd"

''' <summary>
''' Fields come in a fixed order with no markers between them: name, export date, export code,
''' export id, end date, minimum exchange version. The writer must use the same order. On False, the
''' ByRef arguments may hold a mix of new and old values.
''' </summary>
Public Function mtdPrdHeaderSplit(ByVal parHeaderDataByteArray() As Byte, _
                                  ByVal parSrcPrgVersionNumber As Byte,
                                  ByRef parPrdFileNameAdmiHeader As String, _
                                  ByRef parPrdDataGet As clsPrdObject.vtpPrdData) As Boolean
  'Lees variabelen in vanuit stream en vul prdData
  Const cntVersieSrcWaardeModel As Integer = 1
  Dim lokBinaryReader As IO.BinaryReader
  Dim lokErrHandleON As Boolean = False
  ' Despite its name this is an ASCII decoder, used only for source version 1 or lower; it turns
  ' every byte above 127 into '?'.
  Dim lokSubTextEncodingUnicode As New System.Text.ASCIIEncoding

  Try
    Dim lokMemoryStream As New IO.MemoryStream(parHeaderDataByteArray)
    lokBinaryReader = New IO.BinaryReader(lokMemoryStream)
    ' The flag is set only after the reader exists, so Finally never closes a reader that was not
    ' created, for example when a Nothing array makes the MemoryStream constructor throw.
    lokErrHandleON = True

    With lokBinaryReader
      ' Versions 0 and 1 use single-byte ASCII strings; versions 2 to 255 use UTF-16
      ' little-endian.
      If parSrcPrgVersionNumber <= cntVersieSrcWaardeModel Then
        ' Each string is an Int32 byte count followed by that many bytes, so a prefix of 3
        ' followed by the bytes of "abc" yields "abc".
        parPrdFileNameAdmiHeader = lokSubTextEncodingUnicode.GetString(.ReadBytes(.ReadInt32))
        ' A '?', which can also come from the ASCII decoder replacing a non-ASCII byte, is
        ' replaced by "x" in encDoOnce mode.
        If InStr(parPrdFileNameAdmiHeader, "?") > 0 Then
          parPrdFileNameAdmiHeader = clsMtdString.mtdStringWordsReplace(parPrdFileNameAdmiHeader, "?", "x", clsMtdString.enmDoNumberOfTimes.encDoOnce)
        End If
        ' CDate parses with the current culture, so a date text it cannot read sends control to
        ' Catch.
        parPrdDataGet.vtvPrdDataExportDatum = CDate(lokSubTextEncodingUnicode.GetString(.ReadBytes(.ReadInt32)))
        parPrdDataGet.vtvPrdDataExportCode = lokSubTextEncodingUnicode.GetString(.ReadBytes(.ReadInt32))
        parPrdDataGet.vtvPrdDataExportId = .ReadInt32
        parPrdDataGet.vtvPrdDataExportDatumTotEnMet = CDate(lokSubTextEncodingUnicode.GetString(.ReadBytes(.ReadInt32)))
        parPrdDataGet.vtvPrdDataMinVersieUitwisseling = .ReadInt32
      Else
        ' The prefix still counts bytes, and UTF-16 uses two per character, so "abc" needs a
        ' prefix of 6.
        parPrdFileNameAdmiHeader = System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32))
        parPrdDataGet.vtvPrdDataExportDatum = CDate(System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32)))
        parPrdDataGet.vtvPrdDataExportCode = System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32))
        parPrdDataGet.vtvPrdDataExportId = .ReadInt32
        parPrdDataGet.vtvPrdDataExportDatumTotEnMet = CDate(System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32)))
        parPrdDataGet.vtvPrdDataMinVersieUitwisseling = .ReadInt32
      End If
    End With

    Return True
  Catch exc As Exception
    ' Reached by any read or conversion failure, such as a length prefix running past the end of
    ' the array.
    MsgBox("ssnPeriode, frmPrdForm, mtdPrdHeaderSplit, de volgende fout is opgetreden: " & vbNewLine & exc.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, conPrdMsgBoxTitle)
    Return False
  Finally
    If lokErrHandleON = True Then
      With lokBinaryReader
        .Close()
      End With
    End If
  End Try

End Function

''' <summary>
''' Same layout and version handling as the other overload, only filling the accountant structure; a
''' header format change must be made in both.
''' </summary>
Public Function mtdPrdHeaderSplit(ByVal parHeaderDataByteArray() As Byte,
                                  ByVal parSrcPrgVersionNumber As Byte,
                                  ByRef parPrdFileNameAdmiHeader As String,
                                  ByRef parPrdDataGet As clsPrdObjectAccnt.vtpPrdDataAccnt) As Boolean
  'Lees variabelen in vanuit stream en vul prdData
  Const cntVersieSrcWaardeModel As Integer = 1
  Dim lokBinaryReader As IO.BinaryReader
  Dim lokErrHandleON As Boolean = False
  Dim lokSubTextEncodingUnicode As New System.Text.ASCIIEncoding

  Try
    Dim lokMemoryStream As New IO.MemoryStream(parHeaderDataByteArray)
    lokBinaryReader = New IO.BinaryReader(lokMemoryStream)
    lokErrHandleON = True

    With lokBinaryReader
      If parSrcPrgVersionNumber <= cntVersieSrcWaardeModel Then
        parPrdFileNameAdmiHeader = lokSubTextEncodingUnicode.GetString(.ReadBytes(.ReadInt32))
        If InStr(parPrdFileNameAdmiHeader, "?") > 0 Then
          parPrdFileNameAdmiHeader = clsMtdString.mtdStringWordsReplace(parPrdFileNameAdmiHeader, "?", "x", clsMtdString.enmDoNumberOfTimes.encDoOnce)
        End If
        parPrdDataGet.vtvPrdDataAccntExportDatum = CDate(lokSubTextEncodingUnicode.GetString(.ReadBytes(.ReadInt32)))
        parPrdDataGet.vtvPrdDataAccntExportCode = lokSubTextEncodingUnicode.GetString(.ReadBytes(.ReadInt32))
        parPrdDataGet.vtvPrdDataAccntExportId = .ReadInt32
        parPrdDataGet.vtvPrdDataAccntExportDatumTotEnMet = CDate(lokSubTextEncodingUnicode.GetString(.ReadBytes(.ReadInt32)))
        parPrdDataGet.vtvPrdDataAccntMinVersieUitwisseling = .ReadInt32
      Else
        parPrdFileNameAdmiHeader = System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32))
        parPrdDataGet.vtvPrdDataAccntExportDatum = CDate(System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32)))
        parPrdDataGet.vtvPrdDataAccntExportCode = System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32))
        parPrdDataGet.vtvPrdDataAccntExportId = .ReadInt32
        parPrdDataGet.vtvPrdDataAccntExportDatumTotEnMet = CDate(System.Text.Encoding.Unicode.GetString(.ReadBytes(.ReadInt32)))
        parPrdDataGet.vtvPrdDataAccntMinVersieUitwisseling = .ReadInt32
      End If
    End With
    Return True
  Catch exc As Exception
    MsgBox("ssnPeriode, frmPrdForm, mtdPrdHeaderSplit, de volgende fout is opgetreden: " & vbNewLine & exc.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, conPrdMsgBoxTitle)
    Return False
  Finally
    If lokErrHandleON = True Then
      With lokBinaryReader
        .Close()
      End With
    End If
  End Try

End Function

Friend Enum enmPrdExtraOptiesTekst
  encPrdExtraOptiesTekstTonen   'Wachtwoord instellen
  encPrdExtraOptiesTekstVerbergen   'Geen wachtwoord
End Enum

''' <summary>
''' A '&amp;' marks the following letter as the access key; encPrdExtraOptiesTekstTonen gives the
''' set-password text, and any other value gives the no-password text.
''' </summary>
Friend Function mtdExtraOptieTekst(ByVal parPrdExtraOptiesTekst As enmPrdExtraOptiesTekst) As String
  If parPrdExtraOptiesTekst = enmPrdExtraOptiesTekst.encPrdExtraOptiesTekstTonen Then
    Return "&Wachtwoord instellen"
  Else
    Return "Geen &Wachtwoord"
  End If
End Function

End Module
