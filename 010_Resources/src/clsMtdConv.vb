Public Class clsMtdConv

	''' <summary>
	''' Converts a number, or a number as text (also "N0"-formatted with group separators), to a Long.
	''' Nothing, DBNull and text without digits give 0.
	''' </summary>
	Public Shared Function mtdConvToLong(ByVal parValue As Object) As Long
		If parValue Is Nothing OrElse IsDBNull(parValue) Then Return 0
		If Not TypeOf parValue Is String Then Return CLng(parValue)
		Dim lokDigits As New System.Text.StringBuilder
		For Each lokChar As Char In CStr(parValue)
			If Char.IsDigit(lokChar) OrElse (lokChar = "-"c AndAlso lokDigits.Length = 0) Then lokDigits.Append(lokChar)
		Next
		If lokDigits.Length = 0 OrElse lokDigits.ToString = "-" Then Return 0
		Return CLng(lokDigits.ToString)
	End Function

End Class
