' Return the current culture's digit-group and decimal separators for formatting and parsing
' numbers in the application.
Imports System.Windows

Public Class clsMtdInfo

  Public Shared Function mtdInfoSeperatorNumberGroupGet() As String
    Return Forms.Application.CurrentCulture.NumberFormat.NumberGroupSeparator
  End Function

  Public Shared Function mtdInfoSeperatorNumberDecimalGet() As String
    Return Forms.Application.CurrentCulture.NumberFormat.NumberDecimalSeparator
  End Function

End Class
