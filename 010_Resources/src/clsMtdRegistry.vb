Imports Microsoft.Win32

''' <summary>
''' Registry access of the suite. Under Mono the registry is kept in files under ~/.mono/registry.
''' </summary>
Public Class clsMtdRegistry

	Public Enum enmBaseRegistryKey
		encCUR_USER
		encCLASSES_ROOT
	End Enum

	Private Shared Function mtdRegistryBaseKeyGet(ByVal parBaseKey As enmBaseRegistryKey) As RegistryKey
		Select Case parBaseKey
			Case enmBaseRegistryKey.encCLASSES_ROOT
				Return Registry.ClassesRoot
			Case Else
				Return Registry.CurrentUser
		End Select
	End Function

	''' <summary>
	''' Reads parKey (Nothing or "" for the key's default value) under parPreFolder &amp; parFolder;
	''' gives parDefault when the folder or the value is missing.
	''' </summary>
	Public Shared Function mtdRegistryValueGet(ByVal parBaseKey As enmBaseRegistryKey, _
	                                           ByVal parPreFolder As String, _
	                                           ByVal parFolder As String, _
	                                           ByVal parKey As String, _
	                                           ByVal parDefault As String) As String
		Try
			Using lokKey As RegistryKey = mtdRegistryBaseKeyGet(parBaseKey).OpenSubKey((parPreFolder & parFolder).Trim("\"c))
				If lokKey Is Nothing Then Return parDefault
				Dim lokValue As Object = lokKey.GetValue(If(parKey, ""))
				If lokValue Is Nothing Then Return parDefault
				Return lokValue.ToString
			End Using
		Catch
			Return parDefault
		End Try
	End Function

End Class
