Imports System.IO

''' <summary>
''' MultiCash accounts are read and stripped only as MT940; that work is handed to clsInlezenMT940
''' with the MultiCash bank type.
''' </summary>
Friend Class clsMultiCash
    Inherits clsBank

    ''' <summary>
    ''' Returns the statements built by clsInlezenMT940 directly, with nothing filtered or changed
    ''' here for the given account number and stream.
    ''' </summary>
    Friend Overrides Function mtdAfschriftenRead(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften

        ' Only the MT940 value reaches a reader; for any other value the stream is used only for
        ' its Name in the exception text.
        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim objMT940 As New clsInlezenMT940
                ' Passing encMultiCash tells the shared MT940 reader which bank the file comes
                ' from.
                Return objMT940.mtdAfschriftenMt940Read(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encMultiCash)

            Case Else
                ' The message includes the stream's file name, so the caller can see which import
                ' file had the unsupported format.
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van MultiCash rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select

    End Function

    Friend Overrides Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim objMT940 As New clsInlezenMT940
                ' A fresh reader is created for each call, and the reference is dropped right
                ' after use.
                objMT940.mtdVerwijderRekeningUitAfschriftenBestand(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encMultiCash)
                objMT940 = Nothing

            ' Every other file type is rejected here, including ASCII and CSV.
            Case Else
                ' The exception text matches the one in mtdAfschriftenRead, so an unsupported
                ' format gives one message whether reading or removing.
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van MultiCash rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select
    End Sub
End Class
