''' <summary>
''' Represents one defect record as a count, a kind from enmGebrekSoort and an identifying string.
''' Two shared conversions map between that kind and the codes ADV, AFK, OPM, RAP and REP. The
''' string constructor feeds its inputs through a parse and one of these conversions, so text data
''' builds the same object as typed values. An empty second class follows.
''' </summary>
Public Class clsAPKGebrek
	Public GebrekAantal As Int32
	Public GebrekActie As enmGebrekSoort
	Public GebrekIdentificatie As String

	Public Sub New()
		'Default constructor
	End Sub

	Public Sub New(ByVal parGebrekAantal As Int32, _
								 ByVal parGebrekActie As enmGebrekSoort, _
								 ByVal parGebrekIdentificatie As String)
		GebrekAantal = parGebrekAantal
		GebrekActie = parGebrekActie
		GebrekIdentificatie = parGebrekIdentificatie
	End Sub

	Public Sub New(ByVal parGebrekAantal As String, _
					ByVal parGebrekActie As String, _
					ByVal parGebrekIdentificatie As String)
		' A non-numeric count such as "abc" leaves GebrekAantal at 0 instead of throwing.
		Int32.TryParse(parGebrekAantal, GebrekAantal)
		' An unknown code makes this constructor throw ArgumentException, so no object is created.
		GebrekActie = GebrekStringCodeToSoort(parGebrekActie)
		GebrekIdentificatie = parGebrekIdentificatie
	End Sub

	Public Shared Function GebrekSoortToStringCode(ByVal parGebreksoort As enmGebrekSoort) As String
		Select Case parGebreksoort
			Case enmGebrekSoort.Advies
				Return "ADV"
			Case enmGebrekSoort.Afkeurpunt
				Return "AFK"
			Case enmGebrekSoort.Opmerkingpunt
				Return "OPM"
			Case enmGebrekSoort.ReparatieAdviespunt
				Return "RAP"
			Case enmGebrekSoort.Reparatiepunt
				Return "REP"
			Case Else
				Throw New System.ArgumentException("Onbekende eunm waarde", "parGebreksoort")
		End Select
	End Function

	Public Shared Function GebrekStringCodeToSoort(ByVal parGebreksoortStringCode As String) As enmGebrekSoort
		' Trimming and upper-casing make " adv " map to Advies; a Nothing argument fails on Trim
		' before the Select.
		Select Case parGebreksoortStringCode.Trim.ToUpper
			Case "ADV"
				Return enmGebrekSoort.Advies
			Case "AFK"
				Return enmGebrekSoort.Afkeurpunt
			Case "OPM"
				Return enmGebrekSoort.Opmerkingpunt
			Case "RAP"
				Return enmGebrekSoort.ReparatieAdviespunt
			Case "REP"
				Return enmGebrekSoort.Reparatiepunt
			Case Else
				Throw New System.ArgumentException("Onbekende string waarde", "parGebreksoortStringCode")
		End Select
	End Function
End Class

Public Class clsSharedGarageTypes

	Public Sub New()
		'Default constructor
	End Sub

End Class
