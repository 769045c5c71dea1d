''' <summary>
''' One bank statement: its number, its opening and closing balance with their dates, and its
''' mutations. The text formats carry no balances, so their statements keep both balances Nothing.
''' </summary>
Public Class clsBankAfschrift

    Private varAfschriftNummer As Integer
    Private varVorigSaldo As Decimal?
    Private varVorigSaldoBoekDatum As Date
    Private varNieuwSaldo As Decimal?
    Private varNieuwSaldoBoekDatum As Date
    ''' <summary>
    ''' Nothing until the first mutation is added.
    ''' </summary>
    Private varBankAfschriftMutaties As List(Of clsBankAfschriftMutatie)

    Friend Sub New(ByVal parAfschriftNummer As Integer)
        varAfschriftNummer = parAfschriftNummer
    End Sub

    Public Property prpAfschriftNummer() As Integer
        Get
            Return varAfschriftNummer
        End Get
        Set(ByVal value As Integer)
            varAfschriftNummer = value
        End Set
    End Property

    Public Property prpVorigSaldo() As Decimal?
        Get
            Return varVorigSaldo
        End Get
        Set(ByVal value As Decimal?)
            varVorigSaldo = value
        End Set
    End Property

    Public Property prpVorigSaldoBoekDatum() As Date
        Get
            Return varVorigSaldoBoekDatum
        End Get
        Set(ByVal value As Date)
            varVorigSaldoBoekDatum = value
        End Set
    End Property

    Public Property prpNieuwSaldo() As Decimal?
        Get
            Return varNieuwSaldo
        End Get
        Set(ByVal value As Decimal?)
            varNieuwSaldo = value
        End Set
    End Property

    Public Property prpNieuwSaldoBoekDatum() As Date
        Get
            Return varNieuwSaldoBoekDatum
        End Get
        Set(ByVal value As Date)
            varNieuwSaldoBoekDatum = value
        End Set
    End Property

    Public ReadOnly Property prpBankAfschriftMutaties() As IEnumerable(Of clsBankAfschriftMutatie)
        Get
            Return varBankAfschriftMutaties
        End Get
    End Property

    Public ReadOnly Property prpAantalMutaties() As Integer
        Get
            If varBankAfschriftMutaties Is Nothing Then Return 0
            Return varBankAfschriftMutaties.Count
        End Get
    End Property

    ''' <summary>
    ''' Adds an empty mutation with the next line number (from 1) and returns it for filling.
    ''' </summary>
    Friend Function mtdBankAfschriftMutatiesToevoegen() As clsBankAfschriftMutatie
        If varBankAfschriftMutaties Is Nothing Then varBankAfschriftMutaties = New List(Of clsBankAfschriftMutatie)
        Dim varMutatie As New clsBankAfschriftMutatie
        varBankAfschriftMutaties.Add(varMutatie)
        varMutatie.prpRegelnummer = varBankAfschriftMutaties.Count
        Return varMutatie
    End Function

    ''' <summary>
    ''' Goes through all mutations and gives each the number of mutations of this statement that
    ''' are equal to it in booking date, amount, counter account and description, itself included.
    ''' Two identical payments on one day then stand apart from one payment read twice.
    ''' </summary>
    Friend Sub mtdAantalVoorkomensBepaling()
        If varBankAfschriftMutaties Is Nothing Then Exit Sub
        For Each varMutatie As clsBankAfschriftMutatie In varBankAfschriftMutaties
            varMutatie.prpAantalVoorkomens = varBankAfschriftMutaties.FindAll(AddressOf varMutatie.mtdIsGelijk).Count
        Next
    End Sub

End Class
