' Reads bank statements for SNS accounts, or removes one account's entries from a statement file.
' Both cases hand the open file stream to a new shared MT940 reader tagged with the SNS bank kind.
' Only the MT940 file type is accepted; any other type raises an ArgumentException naming the
' file.
Imports System.IO

Friend Class clsSnsBank
    Inherits clsBank

    Friend Overrides Function mtdAfschriftenRead(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim lclMt940 As New clsInlezenMT940
                ' A new reader is created on each call, so no reader state carries over from one
                ' import to the next.
                Return lclMt940.mtdAfschriftenMt940Read(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encSNS)
        End Select

        ' This line is reached only for types other than MT940, because the MT940 case returns
        ' before the Select ends.
        Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van SNS rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
    End Function

    Friend Overrides Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim lclMt940 As New clsInlezenMT940

                lclMt940.mtdVerwijderRekeningUitAfschriftenBestand(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encSNS)
                lclMt940 = Nothing
            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van SNS rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select

    End Sub
End Class
