' DorbeRel.ssDeclares1000: the maker's library of Windows API declarations and global strings, written here
' from its one caller (frmLvwFileName); only the members it uses. The registry is Mono's (~/.mono/registry).
Imports Microsoft.Win32

Namespace DorbeRel.ssDeclares1000

	''' <summary>Root keys of the registry, with the values of the Windows API.</summary>
	Public Enum apiEnmEROOTKEY As Integer
		HKEY_CURRENT_USER = &H80000001
	End Enum

	''' <summary>Global strings of the suite.</summary>
	Public Class clsGlbStringsClass
		''' <summary>The registry folder of the suite's settings (under HKEY_CURRENT_USER).</summary>
		Public Const conRegistryFolderFendaVelV10 As String = "Software\FendaVel\v7\"
	End Class

	''' <summary>The registry calls of the Windows API.</summary>
	Public Class clsApiEncapsulationClass

		''' <summary>
		''' Deletes parSubFolder under parFolder with everything in it. False when it isn't there.
		''' </summary>
		Public Function mtdRegistryFolderDelete(ByVal parRootKey As apiEnmEROOTKEY, ByVal parFolder As String, ByVal parSubFolder As String) As Boolean
			If String.IsNullOrEmpty(parSubFolder) Then Return False
			Dim lokFolder As String = (parFolder.TrimEnd("\"c) & "\" & parSubFolder).Trim("\"c)
			Dim lokRoot As RegistryKey = Registry.CurrentUser
			Using lokKey As RegistryKey = lokRoot.OpenSubKey(lokFolder)
				If lokKey Is Nothing Then Return False
			End Using
			lokRoot.DeleteSubKeyTree(lokFolder)
			Return True
		End Function

	End Class

End Namespace
