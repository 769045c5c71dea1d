' Helpers shared by the DynaZip stand-ins CDZipNET and CDUnZipNET (see CDZipNET.vb).
Imports System.Text.RegularExpressions

Friend Module modDynaZip

	''' <summary>One memory-to-memory callback: the response is the MEMTOMEMRESPONSE value (0 go on, 1 last buffer, 2 abort).</summary>
	Friend Delegate Function dlgMemCallback(ByVal parWrite As Boolean, ByVal parBuffer() As Byte, ByRef parCount As UInt32, ByVal parRead As Long, ByVal parWritten As Long) As Integer

	Private Const conBufferSize As Integer = 32768

	''' <summary>A Windows path of the callers as a path of this machine.</summary>
	Friend Function mtdPathLocal(ByVal parPath As String) As String
		If parPath Is Nothing Then Return ""
		If Path.DirectorySeparatorChar = "/"c Then Return parPath.Replace("\"c, "/"c)
		Return parPath
	End Function

	''' <summary>The files named by an item list: quoted or space-separated names, with * and ? in the name.</summary>
	Friend Function mtdItemsExpand(ByVal parItemList As String, ByVal parRecurse As Boolean) As List(Of String)
		Dim lokFiles As New List(Of String)
		For Each lokMatch As Match In Regex.Matches(If(parItemList, ""), """([^""]*)""|(\S+)")
			Dim lokItem As String = mtdPathLocal(If(lokMatch.Groups(1).Success, lokMatch.Groups(1).Value, lokMatch.Groups(2).Value))
			If lokItem = "" Then Continue For
			Dim lokName As String = Path.GetFileName(lokItem)
			If lokName.IndexOfAny({"*"c, "?"c}) >= 0 OrElse parRecurse Then
				Dim lokDir As String = Path.GetDirectoryName(Path.GetFullPath(lokItem))
				If Directory.Exists(lokDir) Then
					lokFiles.AddRange(Directory.GetFiles(lokDir, lokName, If(parRecurse, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)))
				End If
			ElseIf File.Exists(lokItem) Then
				lokFiles.Add(Path.GetFullPath(lokItem))
			End If
		Next
		Return lokFiles
	End Function

	''' <summary>The name of a file inside an archive: its name only, or its path without the root.</summary>
	Friend Function mtdEntryName(ByVal parFile As String, ByVal parNoDirectoryNames As Boolean) As String
		If parNoDirectoryNames Then Return Path.GetFileName(parFile)
		Return parFile.Substring(Path.GetPathRoot(parFile).Length).Replace("\"c, "/"c)
	End Function

	''' <summary>True when a name fits a DOS file spec such as *.* or *.mdb.</summary>
	Friend Function mtdSpecMatch(ByVal parName As String, ByVal parSpec As String) As Boolean
		If parSpec = "" OrElse parSpec = "*.*" OrElse parSpec = "*" Then Return True
		Dim lokPattern As String = "^" & Regex.Escape(parSpec).Replace("\*", ".*").Replace("\?", ".") & "$"
		Return Regex.IsMatch(parName, lokPattern, RegexOptions.IgnoreCase)
	End Function

	''' <summary>Asks the caller for its bytes until it answers the last buffer; Nothing when it aborts.</summary>
	Friend Function mtdMemRead(ByVal parCallback As dlgMemCallback) As MemoryStream
		Dim lokData As New MemoryStream
		Dim lokBuffer(conBufferSize - 1) As Byte
		Do
			Dim lokCount As UInt32 = CUInt(lokBuffer.Length)
			Dim lokResponse As Integer = parCallback(False, lokBuffer, lokCount, lokData.Length, 0)
			If lokResponse = 2 OrElse lokCount > lokBuffer.Length Then Return Nothing
			lokData.Write(lokBuffer, 0, CInt(lokCount))
			If lokResponse = 1 Then Exit Do
		Loop
		lokData.Position = 0
		Return lokData
	End Function

	''' <summary>Hands the result to the caller in buffers; False when it aborts.</summary>
	Friend Function mtdMemWrite(ByVal parData() As Byte, ByVal parRead As Long, ByVal parCallback As dlgMemCallback) As Boolean
		Dim lokWritten As Long = 0
		Do While lokWritten < parData.Length
			Dim lokCount As Integer = CInt(Math.Min(conBufferSize, parData.Length - lokWritten))
			Dim lokBuffer(lokCount - 1) As Byte
			Array.Copy(parData, lokWritten, lokBuffer, 0, lokCount)
			If parCallback(True, lokBuffer, CUInt(lokCount), parRead, lokWritten) = 2 Then Return False
			lokWritten += lokCount
		Loop
		Return True
	End Function

End Module
