' Stand-in for the Windows COM type library "Microsoft XML, v4.0" (msxml4.dll), imported as DorbeRel.msXml4.
' Only the DOM interfaces that the C# wrapper of part 001 names.
Namespace DorbeRel.msXml4

	''' <summary>A node of an XML DOM tree.</summary>
	Public Interface IXMLDOMNode
	End Interface

	''' <summary>An element of an XML DOM tree.</summary>
	Public Interface IXMLDOMElement
	End Interface

	''' <summary>An XML DOM document.</summary>
	Public Interface IXMLDOMDocument2
	End Interface

End Namespace
