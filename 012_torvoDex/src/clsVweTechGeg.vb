''' <summary>
''' The technical vehicle data (cTechGegV2) of the VWE RV answer, as clsVweRV.prpAntwTechGeg hands it to COM clients.
''' </summary>
<ComClass(clsVweTechGeg.ClassId, clsVweTechGeg.InterfaceId, clsVweTechGeg.EventsId)> _
Public Class clsVweTechGeg

    ''' <summary>
    ''' The three GUIDs give the class, its COM interface and its COM event interface a fixed
    ''' identity through the ComClass attribute; COM clients that are bound to these values stop
    ''' finding the class if they change, so keep them when editing.
    ''' </summary>
    Public Const ClassId As String = "59C180DF-C168-4BA6-A367-8AFB77B34003"
    Public Const InterfaceId As String = "5FF2F22A-D256-4DF1-8FB2-9590D1BD74A7"
    Public Const EventsId As String = "59E8A1C7-F82D-4107-8FA7-74764C54188C"

    ''' <summary>
    ''' The text fields start as "", the Short and Integer fields as 0 and the Date fields as the
    ''' default Date, so an object made without an answer gives these values instead of failing.
    ''' </summary>
    Private varAntwkenteken As String = ""
    Private varAntwmeldcode As String = ""
    Private varAntwsoort As String = ""
    Private varAntwchassisnummer As String = ""
    Private varAntwplaatschassisnummer As String = ""
    Private varAntwbrandstofcode As String = ""
    Private varAntwgasinstallatie As String = ""
    Private varAntwbrandstofcode2 As String = ""
    Private varAntwaantalcilinders As Short
    Private varAntwwielbasis As Short
    Private varAntwinrichting As String = ""
    Private varAntwmaxmassa As Integer
    Private varAntwmaxmassatechnisch As Integer
    Private varAntwmassabedrijfsklaar As Integer
    Private varAntwmassaleegvoertuig As Integer
    Private varAntwdatumeerstetoelating As Date
    Private varAntwafstandvoorzhartkoppeling As Short
    Private varAntweegvoertuigcategorie As String = ""
    Private varAntweegvoertuigcategorietoevoeging As String = ""
    Private varAntweeguitvoeringtoevoeging As String = ""
    Private varAntwvervaldatumapk As Date
    ''' <summary>
    ''' The three arrays are not exposed as arrays; COM clients read them through a Count property
    ''' and index methods per element, and each array may stay Nothing.
    ''' </summary>
    Private varAntwassen() As nl.vwe.xmlmode_easyRV.cAs
    Private varAntwbijzonderheden() As nl.vwe.xmlmode_easyRV.cBijzonderheid
    Private varAntwcarrosserieen() As nl.vwe.xmlmode_easyRV.cCarrosserie

    ''' <summary>
    ''' The parameterless constructor lets COM clients create the class; the values then stay empty.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Copies the values of the answer; Nothing (no answer yet) leaves them empty.
    ''' </summary>
    Public Sub New(ByVal parAntw As nl.vwe.xmlmode_easyRV.cTechGegV2)
        ' Leaving before the With block matters: reading members of a Nothing answer would throw a
        ' NullReferenceException.
        If parAntw Is Nothing Then Exit Sub
        With parAntw
            varAntwkenteken = .kenteken
            varAntwmeldcode = .meldcode
            varAntwsoort = .soort
            varAntwchassisnummer = .chassisnummer
            varAntwplaatschassisnummer = .plaatschassisnummer
            varAntwbrandstofcode = .brandstofcode
            varAntwgasinstallatie = .gasinstallatie
            varAntwbrandstofcode2 = .brandstofcode2
            varAntwaantalcilinders = .aantalcilinders
            varAntwwielbasis = .wielbasis
            varAntwinrichting = .inrichting
            varAntwmaxmassa = .maxmassa
            varAntwmaxmassatechnisch = .maxmassatechnisch
            varAntwmassabedrijfsklaar = .massabedrijfsklaar
            varAntwmassaleegvoertuig = .massaleegvoertuig
            varAntwdatumeerstetoelating = .datumeerstetoelating
            varAntwafstandvoorzhartkoppeling = .afstandvoorzhartkoppeling
            varAntweegvoertuigcategorie = .eegvoertuigcategorie
            varAntweegvoertuigcategorietoevoeging = .eegvoertuigcategorietoevoeging
            varAntweeguitvoeringtoevoeging = .eeguitvoeringtoevoeging
            ' The expiry date sits one level deeper, in keuring, which can be missing; If then
            ' gives Nothing, which for a Date field is the default Date, so an answer without
            ' keuring yields prpVervaldatumapk = #1/1/0001# instead of an exception.
            varAntwvervaldatumapk = If(.keuring Is Nothing, Nothing, .keuring.vervaldatumapk)
            ' The array references are stored as they are, not copied element by element, so they
            ' may be Nothing when the answer has none; the Count properties below cover that case.
            varAntwassen = .assen
            varAntwbijzonderheden = .bijzonderheden
            varAntwcarrosserieen = .carrosserieen
        End With
    End Sub

    ''' <summary>
    ''' Every scalar property only returns the field filled by the constructor; none of them can be
    ''' set from outside.
    ''' </summary>
    Public ReadOnly Property prpKenteken() As String
        Get
            Return varAntwkenteken
        End Get
    End Property

    Public ReadOnly Property prpMeldcode() As String
        Get
            Return varAntwmeldcode
        End Get
    End Property

    Public ReadOnly Property prpSoort() As String
        Get
            Return varAntwsoort
        End Get
    End Property

    Public ReadOnly Property prpChassisnummer() As String
        Get
            Return varAntwchassisnummer
        End Get
    End Property

    Public ReadOnly Property prpPlaatschassisnummer() As String
        Get
            Return varAntwplaatschassisnummer
        End Get
    End Property

    Public ReadOnly Property prpBrandstofcode() As String
        Get
            Return varAntwbrandstofcode
        End Get
    End Property

    Public ReadOnly Property prpGasinstallatie() As String
        Get
            Return varAntwgasinstallatie
        End Get
    End Property

    Public ReadOnly Property prpBrandstofcode2() As String
        Get
            Return varAntwbrandstofcode2
        End Get
    End Property

    Public ReadOnly Property prpAantalcilinders() As Short
        Get
            Return varAntwaantalcilinders
        End Get
    End Property

    Public ReadOnly Property prpWielbasis() As Short
        Get
            Return varAntwwielbasis
        End Get
    End Property

    Public ReadOnly Property prpInrichting() As String
        Get
            Return varAntwinrichting
        End Get
    End Property

    Public ReadOnly Property prpMaxmassa() As Integer
        Get
            Return varAntwmaxmassa
        End Get
    End Property

    Public ReadOnly Property prpMaxmassatechnisch() As Integer
        Get
            Return varAntwmaxmassatechnisch
        End Get
    End Property

    Public ReadOnly Property prpMassabedrijfsklaar() As Integer
        Get
            Return varAntwmassabedrijfsklaar
        End Get
    End Property

    Public ReadOnly Property prpMassaleegvoertuig() As Integer
        Get
            Return varAntwmassaleegvoertuig
        End Get
    End Property

    Public ReadOnly Property prpDatumeerstetoelating() As Date
        Get
            Return varAntwdatumeerstetoelating
        End Get
    End Property

    Public ReadOnly Property prpAfstandvoorzhartkoppeling() As Short
        Get
            Return varAntwafstandvoorzhartkoppeling
        End Get
    End Property

    Public ReadOnly Property prpEegvoertuigcategorie() As String
        Get
            Return varAntweegvoertuigcategorie
        End Get
    End Property

    Public ReadOnly Property prpEegvoertuigcategorietoevoeging() As String
        Get
            Return varAntweegvoertuigcategorietoevoeging
        End Get
    End Property

    Public ReadOnly Property prpEeguitvoeringtoevoeging() As String
        Get
            Return varAntweeguitvoeringtoevoeging
        End Get
    End Property

    Public ReadOnly Property prpVervaldatumapk() As Date
        Get
            Return varAntwvervaldatumapk
        End Get
    End Property

    ''' <summary>
    ''' The count is 0 both for a missing array and for an empty one, so a client loop from 0 to
    ''' prpAssenCount - 1 never touches a Nothing array.
    ''' </summary>
    Public ReadOnly Property prpAssenCount() As Integer
        Get
            If varAntwassen Is Nothing Then Return 0
            Return varAntwassen.Length
        End Get
    End Property

    ''' <summary>
    ''' Indexes run from 0 to prpAssenCount - 1; with two axles, 0 and 1 are valid and 2 throws
    ''' IndexOutOfRangeException, and calling this while the array is Nothing throws
    ''' NullReferenceException, so read the count first.
    ''' </summary>
    Public Function mtdAssenNummer(ByVal parIndex As Integer) As Integer
        Return varAntwassen(parIndex).nummer
    End Function

    Public Function mtdAssenMaxlast(ByVal parIndex As Integer) As Integer
        Return varAntwassen(parIndex).maxlast
    End Function

    ''' <summary>
    ''' The same rule as for the axles: 0 covers both a missing list and an empty one.
    ''' </summary>
    Public ReadOnly Property prpBijzonderhedenCount() As Integer
        Get
            If varAntwbijzonderheden Is Nothing Then Return 0
            Return varAntwbijzonderheden.Length
        End Get
    End Property

    ''' <summary>
    ''' Indexes run from 0 to prpBijzonderhedenCount - 1; the same index passed to
    ''' mtdBijzonderhedenOmschrijving gives the text of the same entry.
    ''' </summary>
    Public Function mtdBijzonderhedenNummer(ByVal parIndex As Integer) As Integer
        Return varAntwbijzonderheden(parIndex).nummer
    End Function

    Public Function mtdBijzonderhedenOmschrijving(ByVal parIndex As Integer) As String
        Return varAntwbijzonderheden(parIndex).omschrijving
    End Function

    ''' <summary>
    ''' Again 0 for a missing or empty list, so the index methods below are only safe to call below
    ''' this count.
    ''' </summary>
    Public ReadOnly Property prpCarrosserieenCount() As Integer
        Get
            If varAntwcarrosserieen Is Nothing Then Return 0
            Return varAntwcarrosserieen.Length
        End Get
    End Property

    ''' <summary>
    ''' Indexes run from 0 to prpCarrosserieenCount - 1; one index used with the three carrosserie
    ''' methods reads number, code and description of the same body entry.
    ''' </summary>
    Public Function mtdCarrosserieenNummer(ByVal parIndex As Integer) As Integer
        Return varAntwcarrosserieen(parIndex).nummer
    End Function

    Public Function mtdCarrosserieenCarrosseriecode(ByVal parIndex As Integer) As String
        Return varAntwcarrosserieen(parIndex).carrosseriecode
    End Function

    ''' <summary>
    ''' Like its two sibling methods, this throws when the index is out of range or when there are
    ''' no body entries at all.
    ''' </summary>
    Public Function mtdCarrosserieenOmschrijving(ByVal parIndex As Integer) As String
        Return varAntwcarrosserieen(parIndex).omschrijving
    End Function

End Class
