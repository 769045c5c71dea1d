''' <summary>
''' The statements read from one statement file for one account, in the order they were added. It
''' is handed to the suite through clsBankRekeningen.evtAfschriftenBestandIngelezen.
''' </summary>
Public Class clsBankAfschriften
    Implements IEnumerable(Of clsBankAfschrift)

    Private varBankAfschriften As New List(Of clsBankAfschrift)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Adds a new statement on every call, also for a number already used. The text readers pass
    ''' the booking date as yyyymmdd; the MT940 reader passes 0 and numbers the statement at its
    ''' closing balance.
    ''' </summary>
    Friend Function mtdAddBankAfschrift(ByVal parAfschriftNummer As Integer) As clsBankAfschrift
        Dim varBankAfschrift As New clsBankAfschrift(parAfschriftNummer)
        varBankAfschriften.Add(varBankAfschrift)
        Return varBankAfschrift
    End Function

    Public Function GetEnumerator() As IEnumerator(Of clsBankAfschrift) Implements IEnumerable(Of clsBankAfschrift).GetEnumerator
        Return varBankAfschriften.GetEnumerator
    End Function

    Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
        Return varBankAfschriften.GetEnumerator
    End Function

End Class
