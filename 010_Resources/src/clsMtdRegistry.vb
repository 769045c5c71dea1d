Imports Microsoft.Win32

''' <summary>
''' Registry access of the suite. Under Mono the registry is kept in files under ~/.mono/registry.
''' </summary>
Public Class clsMtdRegistry

	Public Enum enmBaseRegistryKey
		encCUR_USER
		encCLASSES_ROOT
		encLocalMachine
	End Enum

	Private Shared Function mtdRegistryBaseKeyGet(ByVal parBaseKey As enmBaseRegistryKey) As RegistryKey
		Select Case parBaseKey
			Case enmBaseRegistryKey.encCLASSES_ROOT
				Return Registry.ClassesRoot
			Case enmBaseRegistryKey.encLocalMachine
				Return Registry.LocalMachine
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

	''' <summary>
	''' Writes parValue as parKey under parPreFolder &amp; parFolder, making the folder when missing.
	''' </summary>
	Public Shared Sub mtdRegistryValueSet(ByVal parBaseKey As enmBaseRegistryKey, _
	                                      ByVal parPreFolder As String, _
	                                      ByVal parFolder As String, _
	                                      ByVal parKey As String, _
	                                      ByVal parValue As String)
		Using lokKey As RegistryKey = mtdRegistryBaseKeyGet(parBaseKey).CreateSubKey((parPreFolder & parFolder).Trim("\"c))
			lokKey.SetValue(If(parKey, ""), If(parValue, ""))
		End Using
	End Sub

	''' <summary>
	''' Keeps a most-recent list of at most parCount values, named parKey &amp; 1 to parKey &amp; parCount:
	''' parValue goes first, an equal value (case ignored) further on is dropped, the last falls off.
	''' </summary>
	Public Shared Sub mtdRegistryRangeValueSet(ByVal parBaseKey As enmBaseRegistryKey, _
	                                           ByVal parPreFolder As String, _
	                                           ByVal parFolder As String, _
	                                           ByVal parKey As String, _
	                                           ByVal parValue As String, _
	                                           ByVal parCount As Integer)
		If parValue = "" Then Return
		Dim lokValues As New System.Collections.Generic.List(Of String) From {parValue}
		Dim lokOld() As String = mtdRegistryRangeValuesGet(parBaseKey, parPreFolder, parFolder, parKey, parCount)
		For lokIndex As Integer = 1 To UBound(lokOld)
			If LCase(lokOld(lokIndex)) <> LCase(parValue) AndAlso lokValues.Count < parCount Then lokValues.Add(lokOld(lokIndex))
		Next
		For lokIndex As Integer = 1 To lokValues.Count
			mtdRegistryValueSet(parBaseKey, parPreFolder, parFolder, parKey & lokIndex, lokValues(lokIndex - 1))
		Next
	End Sub

	''' <summary>
	''' The values of the most-recent list of mtdRegistryRangeValueSet from index 1 on; index 0 stays "".
	''' </summary>
	Public Shared Function mtdRegistryRangeValuesGet(ByVal parBaseKey As enmBaseRegistryKey, _
	                                                 ByVal parPreFolder As String, _
	                                                 ByVal parFolder As String, _
	                                                 ByVal parKey As String, _
	                                                 ByVal parCount As Integer) As String()
		Dim lokValues As New System.Collections.Generic.List(Of String) From {""}
		For lokIndex As Integer = 1 To parCount
			Dim lokValue As String = mtdRegistryValueGet(parBaseKey, parPreFolder, parFolder, parKey & lokIndex, "")
			If lokValue <> "" Then lokValues.Add(lokValue)
		Next
		Return lokValues.ToArray
	End Function

End Class
