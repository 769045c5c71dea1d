' Abstract base for bank-specific readers: each subclass turns an open statement file of a given
' type into statements for one account number, or removes that account's rows from the file.
Partial Public MustInherit Class clsBank
    Friend MustOverride Function mtdAfschriftenRead(ByVal parRekeningNummer As Long, ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType) As clsBankAfschriften

    Friend MustOverride Sub mtdVerwijderRekeningUitAfschriftenBestand(ByVal parRekeningnummer As Long, ByVal parFileStream As System.IO.FileStream, ByVal parAfschriftBestandType As clsBankRekening.enmAfschriftBestandType)

End Class
