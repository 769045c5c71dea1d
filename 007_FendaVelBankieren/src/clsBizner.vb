''' <summary>
''' Bizner reader that hands MT940 files to clsInlezenMT940 with the Bizner bank kind, both for
''' reading one account's statements and for stripping that account's rows from a file; any other
''' file type is rejected with an ArgumentException.
''' </summary>
Friend Class clsBizner
    Inherits clsBank

    Friend Overrides Function mtdAfschriftenRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften
        Dim varBankAfschriften As clsBankAfschriften
        ' Only MT940 is accepted, and the Else branch throws, so varBankAfschriften is always
        ' assigned when the Return is reached.
        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim varAfschriftenMt940 As clsInlezenMT940 = New clsInlezenMT940
                varBankAfschriften = varAfschriftenMt940.mtdAfschriftenMt940Read(parRekeningNummer, parFileStream, clsBankRekening.enmBankSoort.encBizner)
            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van Bizner rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select
        Return varBankAfschriften
    End Function

    ''' <summary>
    ''' Works the same way as mtdAfschriftenRead: the account number, stream and Bizner bank kind go
    ''' to the MT940 reader, which does the removal.
    ''' </summary>
    Friend Overrides Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningnummer As Long, ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)
        Select Case parAfschriftBestandType
            Case clsBankRekening.enmAfschriftBestandType.encMT940
                Dim varAfschriftenMt940 As New clsInlezenMT940
                varAfschriftenMt940.mtdVerwijderRekeningUitAfschriftenBestand(parRekeningnummer, parFileStream, clsBankRekening.enmBankSoort.encBizner)
                varAfschriftenMt940 = Nothing
            Case Else
                Throw New ArgumentException(String.Format("Voor het inlezen van afschriften van Bizner rekeningen wordt het formaat van het importbestand {0} niet ondersteund.", parFileStream.Name))
        End Select
    End Sub
End Class
