Imports Microsoft

''' <summary>
''' Holds only Shared functions, with Long and Integer overloads of each except the percentage-of
''' function, so calls go through the class name.
''' </summary>
Public Class clsMtdMath

  Public Shared Function mtdMathNumberIsEven(ByVal parLong As Long) As Boolean
    ' Integer division truncates toward zero, so negatives work: -3 \ 2 = -1, and -2 differs from
    ' -3, so -3 is odd.
    Return parLong = (parLong \ 2) * 2
  End Function

  Public Shared Function mtdMathNumberIsEven(ByVal parInteger As Integer) As Boolean
    ' Same test as the Long overload: 7 \ 2 = 3, 3 * 2 = 6, which differs from 7, so 7 is odd.
    Return parInteger = (parInteger \ 2) * 2
  End Function

  Public Shared Function mtdMathNumberLimitLowHigh( _
                            ByVal parLimitLow As Long, _
                            ByVal parLong As Long, _
                            ByVal parLimitHigh As Long) _
                            As Long
    ' Expects parLimitLow <= parLimitHigh; the lower limit is tested first.
    If parLong < parLimitLow Then
      Return parLimitLow
    ElseIf parLong > parLimitHigh Then
      Return parLimitHigh
    Else
      Return parLong
    End If

  End Function

  Public Shared Function mtdMathNumberLimitLowHigh( _
                            ByVal parLimitLow As Integer, _
                            ByVal parInteger As Integer, _
                            ByVal parLimitHigh As Integer) _
                            As Integer
    ' If low exceeds high, the lower limit wins: low 10, high 5 and value 3 return 10.
    If parInteger < parLimitLow Then
      Return parLimitLow
    ElseIf parInteger > parLimitHigh Then
      Return parLimitHigh
    Else
      Return parInteger
    End If

  End Function

  ''' <summary>
  ''' The / operator divides in floating point, so the Long is divided by 100 before scaling, and
  ''' the product is not held in a Long until CLng converts it.
  ''' </summary>
  Public Shared Function mtdMathPercentageOf( _
                            ByVal parPercentage As Single, _
                            ByVal parLong As Long) _
                            As Long
    ' Example: 12.5 percent of 200 gives 25. CLng rounds halves to even, so 2.5 becomes 2.
    Return CLng(parLong / 100 * parPercentage)
  End Function

  Public Shared Function mtdMathPercentage( _
                            ByVal parLongValue As Long, _
                            ByVal parLongTotal As Long) _
                            As Long
    ' A zero total returns 0 instead of dividing. Example: 1 of 3 gives 33.
    If parLongTotal = 0 Then
      Return 0
    End If
    ' The division keeps fractions, so 2 of 3 gives 66.67, which rounds to 67 instead of
    ' truncating to 66.
    Return CLng(parLongValue / parLongTotal * 100)
  End Function

  Public Shared Function mtdMathPercentage( _
                            ByVal parIntegerValue As Integer, _
                            ByVal parIntegerTotal As Integer) _
                            As Integer
    If parIntegerTotal = 0 Then
      Return 0
    End If
    ' CInt throws an OverflowException once the ratio times 100 passes the Integer range.
    Return CInt(parIntegerValue / parIntegerTotal * 100)
  End Function


End Class
