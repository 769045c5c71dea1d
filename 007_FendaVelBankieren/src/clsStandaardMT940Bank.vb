' Reads statements, or removes one account's entries from a statement file, for banks whose files
' use the plain MT940 layout. Both overrides pass the stream to a new shared MT940 reader with the
' standard MT940 bank kind. Any other file type is rejected with an ArgumentException saying the
' file is not in standard MT940 format.
Imports System.IO

Friend Class clsStandaardMT940Bank
    Inherits clsBank

#Region "Standaard MT940"

    Friend Overrides Function mtdAfschriftenRead(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim lclMt940 As New clsInlezenMT940

                Return lclMt940.mtdAfschriftenMt940Read(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encStandaardMT940)
        End Select

        ' This line is reached only when the type is not MT940, since that case returns from
        ' inside the Select.
        Throw New ArgumentException("Het bestand " & parFileStream.Name & " is niet in het standaard MT940 formaat.")
    End Function

    Friend Overrides Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningNummer As Long, ByVal parFileStream As FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)

        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim lclMt940 As New clsInlezenMT940

                ' The reader is used once for the removal and then dropped, so nothing is kept
                ' between calls.
                lclMt940.mtdVerwijderRekeningUitAfschriftenBestand(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encStandaardMT940)
                lclMt940 = Nothing
            Case Else
                Throw New ArgumentException("Het bestand " & parFileStream.Name & " is niet in het standaard MT940 formaat.")
        End Select

    End Sub

#End Region

End Class
