' Holds one mileage reading as four plain values and exposes them to COM. Instances are filled
' once through the four-argument constructor and then read or changed through the properties, each
' backed by its own private field.
Option Strict Off
Option Explicit On

''' <summary>
''' ComClass takes the three GUID constants below as the COM class, interface and events
''' identifiers, so changing any of them gives the type a new COM identity.
''' </summary>
<ComClass(clsKILOMETERHISTORIE.ClassId, clsKILOMETERHISTORIE.InterfaceId, clsKILOMETERHISTORIE.EventsId)> Public Class clsKILOMETERHISTORIE
	
	Public Const ClassId As String = "D4577099-6381-423E-8B0B-FF75F07F5D2D"
	Public Const InterfaceId As String = "FFA2473E-63F5-49C9-B066-147789AEC7E9"
	Public Const EventsId As String = "9D65E3C6-5447-4513-83A3-740D3AF070DC"
	
	Private varDATUMKILOMETERSTAND As String
	Private varKILOMETERSTAND As String
	
	Private varVERVANGENKILOMETERTELLER As Boolean
	Private varEigenTellerStand As Boolean
	
	
	Public Sub New()
		MyBase.New()
	End Sub
	
	''' <summary>
	''' The fourth argument is stored in varEigenTellerStand, not in a field named after it;
	''' clsRdcNapOpvoerKilometers passes True here for every entry it builds.
	''' </summary>
	Public Sub New(ByVal parDATUMKILOMETERSTAND As String, ByVal parKILOMETERSTAND As String, ByVal parVERVANGENKILOMETERTELLER As Boolean, ByVal parVERVANGENKILOMETERTELLERSpecified As Boolean)
		
		varDATUMKILOMETERSTAND = parDATUMKILOMETERSTAND
		varKILOMETERSTAND = parKILOMETERSTAND
		varVERVANGENKILOMETERTELLER = parVERVANGENKILOMETERTELLER
		varEigenTellerStand = parVERVANGENKILOMETERTELLERSpecified
		
	End Sub
	
	Public Property prpDATUMKILOMETERSTAND() As String
		Get
			prpDATUMKILOMETERSTAND = varDATUMKILOMETERSTAND
		End Get
		Set(ByVal Value As String)
			' VB string equality treats Nothing and "" as equal, so assigning "" to a field that
			' is still Nothing leaves it Nothing; the other String setters behave the same way.
			If varDATUMKILOMETERSTAND = Value Then Exit Property
			varDATUMKILOMETERSTAND = Value
		End Set
	End Property
	
	Public Property prpKILOMETERSTAND() As String
		Get
			prpKILOMETERSTAND = varKILOMETERSTAND
		End Get
		Set(ByVal Value As String)
			If varKILOMETERSTAND = Value Then Exit Property
			varKILOMETERSTAND = Value
		End Set
	End Property
	
	Public Property prpVERVANGENKILOMETERTELLER() As Boolean
		Get
			prpVERVANGENKILOMETERTELLER = varVERVANGENKILOMETERTELLER
		End Get
		Set(ByVal Value As Boolean)
			If varVERVANGENKILOMETERTELLER = Value Then Exit Property
			varVERVANGENKILOMETERTELLER = Value
		End Set
	End Property
	
	Public Property prpEigenTellerStand() As Boolean
		Get
			prpEigenTellerStand = varEigenTellerStand
		End Get
		Set(ByVal Value As Boolean)
			If varEigenTellerStand = Value Then Exit Property
			varEigenTellerStand = Value
		End Set
	End Property
End Class
