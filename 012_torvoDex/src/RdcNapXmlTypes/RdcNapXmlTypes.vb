' Defines the XML shapes of a NAP exchange for XmlSerializer. AANVRAGENAUTOPAS is the request root
' and AANVRAGENAUTOPASANTWOORD is the answer root. Both carry a shared ALGEMENEGEGEVENS block; the
' request also nests an AANVRAGENAUTOPASAUTOBOVAGGARANTIE block, and the answer carries a list of
' MELDING entries. Property names become element names unless an attribute renames them or turns
' them into XML attributes. Initializers and constructors fill most string fields and child
' objects, so a newly built object writes its elements as empty elements instead of dropping them.
Imports Microsoft.VisualBasic
Imports System.Xml.Serialization

Namespace RdcNapXmlTypes

#Region "NAP"


#Region "Algemene klassen"

	''' <summary>
	''' Can be serialized on its own as a root, or as repeated MELDING elements inside
	''' AANVRAGENAUTOPASANTWOORD.
	''' </summary>
	<Serializable(), _
	 CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
	 ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
	 System.Xml.Serialization.XmlRootAttribute(IsNullable:=False)> _
Public Class MELDING

		Private mELDINGTEXTField As String = ""

		''' <summary>
		''' Starts at the same value as the DefaultValue on MELDINGNUMMER. An untouched instance
		''' therefore writes no attribute, and a parsed message without the attribute still reads
		''' back as 9999. The attribute is spelled MELDINGSNUMMER, which differs from the property
		''' name.
		''' </summary>
		Private mELDINGNUMMERField As String = "9999"

		''' <remarks/>
		Public Property MELDINGTEXT() As String
			Get
				Return Me.mELDINGTEXTField
			End Get
			Set(ByVal value As String)
				Me.mELDINGTEXTField = value
			End Set
		End Property

		''' <remarks/>
		<System.ComponentModel.DefaultValueAttribute("9999"), _
		 System.Xml.Serialization.XmlAttributeAttribute("MELDINGSNUMMER")> _
		Public Property MELDINGNUMMER() As String
			Get
				Return Me.mELDINGNUMMERField
			End Get
			Set(ByVal value As String)
				Me.mELDINGNUMMERField = value
			End Set
		End Property
	End Class

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
	 ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
	 System.Xml.Serialization.XmlRootAttribute(IsNullable:=False)> _
Public Class ALGEMENEGEGEVENS

		Private rDCNUMMERField As String = ""

		''' <summary>
		''' Starts as one slot holding Nothing. XmlElement without an array wrapper writes each item
		''' as a sibling WACHTWOORD element, so callers either fill index 0 or assign a new array
		''' with one entry per element.
		''' </summary>
		Private wACHTWOORDField() As String = New String(0) {}

		''' <summary>
		''' Kept as String because XmlSerializer accepts the xs:integer data type only on string
		''' members. The text is meant to be a whole number, but nothing here checks it.
		''' </summary>
		Private rEFERENTIEField As String = ""

		''' <remarks/>
		Public Property RDCNUMMER() As String
			Get
				Return Me.rDCNUMMERField
			End Get
			Set(ByVal value As String)
				Me.rDCNUMMERField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("WACHTWOORD")> _
		Public Property WACHTWOORD() As String()
			Get
				Return Me.wACHTWOORDField
			End Get
			Set(ByVal value() As String)
				Me.wACHTWOORDField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
		Public Property REFERENTIE() As String
			Get
				Return Me.rEFERENTIEField
			End Get
			Set(ByVal value As String)
				Me.rEFERENTIEField = value
			End Set
		End Property
	End Class

#End Region

#Region "Aanvraag"

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
	 ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
	 System.Xml.Serialization.XmlRootAttribute(IsNullable:=False)> _
Public Class AANVRAGENAUTOPAS

		Private aLGEMENEGEGEVENSField As ALGEMENEGEGEVENS

		Private kENTEKENField As String

		Private kILOMETERSTANDField As String

		Private nAAMTAVField As String

		Private aUTOBOVAGGARANTIEField As AANVRAGENAUTOPASAUTOBOVAGGARANTIE

		''' <summary>
		''' RELEASENUMMER, VERSIENUMMER and DIENST become attributes of the root element. They have
		''' no DefaultValue, so they are written even when unchanged, for example DIENST="NAP".
		''' </summary>
		Private rELEASENUMMERField As String = "1"

		Private vERSIENUMMERField As String = "1"

		Private dIENSTField As String = "NAP"

		''' <remarks/>
		Public Sub New()
			' Creates both child blocks so callers can set nested values at once, such as
			' ALGEMENEGEGEVENS.RDCNUMMER, without a null check. It also makes both child elements
			' appear in the output.
			Me.aLGEMENEGEGEVENSField = New ALGEMENEGEGEVENS
			Me.aUTOBOVAGGARANTIEField = New AANVRAGENAUTOPASAUTOBOVAGGARANTIE
			' Empty strings, not Nothing, make XmlSerializer write KENTEKEN, KILOMETERSTAND and
			' NAAMTAV as empty elements instead of omitting them. The last three assignments
			' repeat the field initializers.
			Me.kENTEKENField = ""
			Me.kILOMETERSTANDField = ""
			Me.nAAMTAVField = ""
			Me.rELEASENUMMERField = "1"
			Me.vERSIENUMMERField = "1"
			Me.dIENSTField = "NAP"
		End Sub

		''' <remarks/>
		Public Property ALGEMENEGEGEVENS() As ALGEMENEGEGEVENS
			Get
				Return Me.aLGEMENEGEGEVENSField
			End Get
			Set(ByVal value As ALGEMENEGEGEVENS)
				Me.aLGEMENEGEGEVENSField = value
			End Set
		End Property

		''' <remarks/>
		Public Property KENTEKEN() As String
			Get
				Return Me.kENTEKENField
			End Get
			Set(ByVal value As String)
				Me.kENTEKENField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
		Public Property KILOMETERSTAND() As String
			Get
				Return Me.kILOMETERSTANDField
			End Get
			Set(ByVal value As String)
				Me.kILOMETERSTANDField = value
			End Set
		End Property

		''' <remarks/>
		Public Property NAAMTAV() As String
			Get
				Return Me.nAAMTAVField
			End Get
			Set(ByVal value As String)
				Me.nAAMTAVField = value
			End Set
		End Property

		''' <remarks/>
		Public Property AUTOBOVAGGARANTIE() As AANVRAGENAUTOPASAUTOBOVAGGARANTIE
			Get
				Return Me.aUTOBOVAGGARANTIEField
			End Get
			Set(ByVal value As AANVRAGENAUTOPASAUTOBOVAGGARANTIE)
				Me.aUTOBOVAGGARANTIEField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute("RELEASENUMMER")> _
		Public Property RELEASENUMMER() As String
			Get
				Return Me.rELEASENUMMERField
			End Get
			Set(ByVal value As String)
				Me.rELEASENUMMERField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute("VERSIENUMMER")> _
		Public Property VERSIENUMMER() As String
			Get
				Return Me.vERSIENUMMERField
			End Get
			Set(ByVal value As String)
				Me.vERSIENUMMERField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute("DIENST")> _
		Public Property DIENST() As String
			Get
				Return Me.dIENSTField
			End Get
			Set(ByVal value As String)
				Me.dIENSTField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Unlike its siblings, this type has no XmlRoot and is used only as the AUTOBOVAGGARANTIE
	''' child of the request. All three members are integer-typed text under the same string rule as
	''' REFERENTIE.
	''' </summary>
	<Serializable(), _
	 CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
	 ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)> _
Public Class AANVRAGENAUTOPASAUTOBOVAGGARANTIE

		Private bOVAGAANVULLENDEGARANTIEField As String = ""

		Private bOVAGSTANDAARDGARANTIEField As String = ""

		Private mERKCODEField As String = ""

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
		Public Property BOVAGAANVULLENDEGARANTIE() As String
			Get
				Return Me.bOVAGAANVULLENDEGARANTIEField
			End Get
			Set(ByVal value As String)
				Me.bOVAGAANVULLENDEGARANTIEField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
		Public Property BOVAGSTANDAARDGARANTIE() As String
			Get
				Return Me.bOVAGSTANDAARDGARANTIEField
			End Get
			Set(ByVal value As String)
				Me.bOVAGSTANDAARDGARANTIEField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
		Public Property MERKCODE() As String
			Get
				Return Me.mERKCODEField
			End Get
			Set(ByVal value As String)
				Me.mERKCODEField = value
			End Set
		End Property
	End Class

#End Region

#Region "Antwoord"

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
	 ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
	 System.Xml.Serialization.XmlRootAttribute(IsNullable:=False)> _
Public Class AANVRAGENAUTOPASANTWOORD

		Private aLGEMENEGEGEVENSField As ALGEMENEGEGEVENS

		''' <summary>
		''' Each item becomes its own MELDING element directly under the root, with no wrapper
		''' element. An answer with two messages therefore has two sibling MELDING elements.
		''' </summary>
		Private mELDINGField() As MELDING

		''' <summary>
		''' These fields have no initializers. The constructor sets them to the same fixed values
		''' the request uses, so both roots carry matching attributes.
		''' </summary>
		Private rELEASENUMMERField As String

		Private vERSIENUMMERField As String

		Private dIENSTField As String

		''' <remarks/>
		Public Sub New()
			Me.aLGEMENEGEGEVENSField = New ALGEMENEGEGEVENS
			' Starts with a single slot that is Nothing. Code building an answer must set index 0
			' or replace the array before reading MELDINGTEXT through it.
			Me.mELDINGField = New MELDING(0) {}
			Me.rELEASENUMMERField = "1"
			Me.vERSIENUMMERField = "1"
			Me.dIENSTField = "NAP"
		End Sub

		''' <remarks/>
		Public Property ALGEMENEGEGEVENS() As ALGEMENEGEGEVENS
			Get
				Return Me.aLGEMENEGEGEVENSField
			End Get
			Set(ByVal value As ALGEMENEGEGEVENS)
				Me.aLGEMENEGEGEVENSField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("MELDING")> _
		Public Property MELDING() As MELDING()
			Get
				Return Me.mELDINGField
			End Get
			Set(ByVal value() As MELDING)
				Me.mELDINGField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute("RELEASENUMMER")> _
		Public Property RELEASENUMMER() As String
			Get
				Return Me.rELEASENUMMERField
			End Get
			Set(ByVal value As String)
				Me.rELEASENUMMERField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute("VERSIENUMMER")> _
		Public Property VERSIENUMMER() As String
			Get
				Return Me.vERSIENUMMERField
			End Get
			Set(ByVal value As String)
				Me.vERSIENUMMERField = value
			End Set
		End Property

		''' <remarks/>
		<System.Xml.Serialization.XmlAttributeAttribute("DIENST")> _
		Public Property DIENST() As String
			Get
				Return Me.dIENSTField
			End Get
			Set(ByVal value As String)
				Me.dIENSTField = value
			End Set
		End Property
	End Class

#End Region

#End Region

End Namespace
