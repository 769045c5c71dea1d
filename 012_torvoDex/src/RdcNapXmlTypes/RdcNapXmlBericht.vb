Imports System.Xml.Serialization

Namespace RdcNapXmlTypes

#Region "Bericht"

	''' <summary>
	''' The error answer of the RDC host (rs6000): its MELDING plus the function and error number
	''' that clsRdcNapAutoPas puts in the detail of the error.
	''' </summary>
	<Serializable(), _
	 CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.42"), _
	 ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True), _
	 System.Xml.Serialization.XmlRootAttribute(IsNullable:=False)> _
Public Class Err_van_rs6000

		Private mELDINGField As MELDING

		Private functieField As String = ""

		Private errorNrField As String = ""

		''' <remarks/>
		Public Property MELDING() As MELDING
			Get
				Return Me.mELDINGField
			End Get
			Set(ByVal value As MELDING)
				Me.mELDINGField = value
			End Set
		End Property

		''' <remarks/>
		Public Property Functie() As String
			Get
				Return Me.functieField
			End Get
			Set(ByVal value As String)
				Me.functieField = value
			End Set
		End Property

		''' <remarks/>
		Public Property ErrorNr() As String
			Get
				Return Me.errorNrField
			End Get
			Set(ByVal value As String)
				Me.errorNrField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Wrapper that mtdAddStufSoMSGetsIt puts around an answer to read it as a server error:
	''' BERICHT stays Nothing unless the answer is an Err_van_rs6000 element.
	''' </summary>
	<Serializable(), _
	 ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlRootAttribute("clsXmlBericht", IsNullable:=False)> _
Public Class clsXmlBericht

		Private bERICHTField As Err_van_rs6000

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("Err_van_rs6000")> _
		Public Property BERICHT() As Err_van_rs6000
			Get
				Return Me.bERICHTField
			End Get
			Set(ByVal value As Err_van_rs6000)
				Me.bERICHTField = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Wrapper that mtdAddStufSoMSGetsIt puts around an answer to read it as AANVRAGENAUTOPASANTWOORD.
	''' </summary>
	<Serializable(), _
	 ComponentModel.DesignerCategoryAttribute("code"), _
	 System.Xml.Serialization.XmlRootAttribute("clsXmlAVAPA", IsNullable:=False)> _
Public Class clsXmlAVAPA

		Private bERICHTField As AANVRAGENAUTOPASANTWOORD

		''' <remarks/>
		<System.Xml.Serialization.XmlElementAttribute("AANVRAGENAUTOPASANTWOORD")> _
		Public Property BERICHT() As AANVRAGENAUTOPASANTWOORD
			Get
				Return Me.bERICHTField
			End Get
			Set(ByVal value As AANVRAGENAUTOPASANTWOORD)
				Me.bERICHTField = value
			End Set
		End Property
	End Class

#End Region

End Namespace
