''' <summary>
''' One mutation (transaction line) of a bank statement.
''' </summary>
Public Class clsBankAfschriftMutatie

    ''' <summary>
    ''' Set by clsBankAfschrift to the position in its list, counting from 1.
    ''' </summary>
    Private varRegelnummer As Integer
    Private varBoekdatum As Date
    Private varMutatieBedrag As Decimal
    ''' <summary>
    ''' The string fields start as "", so mtdIsGelijk compares strings and never compares against
    ''' Nothing unless a caller sets Nothing.
    ''' </summary>
    Private varMutatiecode As String = ""
    ''' <summary>
    ''' A Long, so account numbers compare by value and leading zeros play no part.
    ''' </summary>
    Private varTegenrekeningNummer As Long
    Private varNaamTegenrekeningHouder As String = ""
    Private varOmschrijving As String = ""
    Private varAantalVoorkomens As Integer

    Friend Sub New()
        MyBase.New()
    End Sub

    Public Property prpRegelnummer() As Integer
        Get
            Return varRegelnummer
        End Get
        Set(ByVal value As Integer)
            varRegelnummer = value
        End Set
    End Property

    Public Property prpBoekdatum() As Date
        Get
            Return varBoekdatum
        End Get
        Set(ByVal value As Date)
            varBoekdatum = value
        End Set
    End Property

    ''' <summary>
    ''' Negative for "af" (debit), positive for "bij" (credit).
    ''' </summary>
    Public Property prpMutatieBedrag() As Decimal
        Get
            Return varMutatieBedrag
        End Get
        Set(ByVal value As Decimal)
            varMutatieBedrag = value
        End Set
    End Property

    Public Property prpMutatiecode() As String
        Get
            Return varMutatiecode
        End Get
        Set(ByVal value As String)
            varMutatiecode = value
        End Set
    End Property

    Public Property prpTegenrekeningNummer() As Long
        Get
            Return varTegenrekeningNummer
        End Get
        Set(ByVal value As Long)
            varTegenrekeningNummer = value
        End Set
    End Property

    Public Property prpNaamTegenrekeningHouder() As String
        Get
            Return varNaamTegenrekeningHouder
        End Get
        Set(ByVal value As String)
            varNaamTegenrekeningHouder = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only from outside the assembly; within it, the description changes only through
    ''' mtdWijzigOmschrijving.
    ''' </summary>
    Public ReadOnly Property prpOmschrijving() As String
        Get
            Return varOmschrijving
        End Get
    End Property

    ''' <summary>
    ''' Set by clsBankAfschrift.mtdAantalVoorkomensBepaling.
    ''' </summary>
    Public Property prpAantalVoorkomens() As Integer
        Get
            Return varAantalVoorkomens
        End Get
        Friend Set(ByVal value As Integer)
            varAantalVoorkomens = value
        End Set
    End Property

    Friend Sub mtdWijzigOmschrijving(ByVal parOmschrijving As String)
        varOmschrijving = parOmschrijving
    End Sub

    ''' <summary>
    ''' Ignores the line number, the mutation code and the counter-account holder's name. Used as
    ''' the predicate of FindAll, it always matches the mutation itself, so each count is at least
    ''' 1. For example, a statement with one payment read twice plus one other payment gives counts
    ''' 2, 2 and 1.
    ''' </summary>
    Friend Function mtdIsGelijk(ByVal parMutatie As clsBankAfschriftMutatie) As Boolean
        Return parMutatie.varBoekdatum = varBoekdatum AndAlso parMutatie.varMutatieBedrag = varMutatieBedrag AndAlso parMutatie.varTegenrekeningNummer = varTegenrekeningNummer AndAlso parMutatie.varOmschrijving = varOmschrijving
    End Function

End Class
