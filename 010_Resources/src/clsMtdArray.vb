Public Class clsMtdArray

	''' <summary>Gives a copy of the array; Nothing gives Nothing.</summary>
	Public Shared Function mtdArrayCopy(ByVal parArray() As Byte) As Byte()
		If parArray Is Nothing Then Return Nothing
		Return CType(parArray.Clone, Byte())
	End Function

	''' <summary>Gives a copy of the array; Nothing gives Nothing.</summary>
	Public Shared Function mtdArrayCopy(ByVal parArray() As String) As String()
		If parArray Is Nothing Then Return Nothing
		Return CType(parArray.Clone, String())
	End Function

End Class
