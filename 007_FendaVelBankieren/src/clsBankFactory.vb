''' <summary>
''' Gives the bank class that reads and strips the statement files of one kind of bank.
''' </summary>
Friend Class clsBankFactory

    ''' <summary>
    ''' Each call returns a new instance, so no bank object is shared between callers.
    ''' </summary>
    Friend Shared Function mtdBankGet(ByVal parBankSoort As clsBankRekening.enmBankSoort) As clsBank
        Select Case parBankSoort
            Case clsBankRekening.enmBankSoort.encING
                Return New clsIngBank
            Case clsBankRekening.enmBankSoort.encPostBank
                Return New clsPostbank
            Case clsBankRekening.enmBankSoort.encRABO
                Return New clsRaboBank
            Case clsBankRekening.enmBankSoort.encSNS
                Return New clsSnsBank
            Case clsBankRekening.enmBankSoort.encMultiCash
                Return New clsMultiCash
            Case clsBankRekening.enmBankSoort.encStandaardMT940
                Return New clsStandaardMT940Bank
            Case clsBankRekening.enmBankSoort.encBizner
                Return New clsBizner
            Case clsBankRekening.enmBankSoort.encFrieslandBank
                Return New clsFrieslandBank
            ' Any kind not listed, including a value outside the enum, throws ArgumentException.
            ' The message shows the enum's name, or its number when the value has no name.
            Case Else
                Throw New ArgumentException(String.Format("Voor de bank {0} worden geen afschriften ingelezen.", parBankSoort))
        End Select
    End Function

End Class
