' Stand-in for the Windows COM type library "Microsoft Scripting Runtime" (scrrun.dll), imported as
' DorbeRel.Scripting. Only the types and members the parts call; the work is done with System.IO.
Imports System.IO

Namespace DorbeRel.Scripting

	Public Interface FileSystemObject
		Function GetDriveName(ByVal Path As String) As String
		Function GetDrive(ByVal DriveSpec As String) As Drive
		Function GetBaseName(ByVal Path As String) As String
		Function GetExtensionName(ByVal Path As String) As String
	End Interface

	Public Interface Drive
		ReadOnly Property DriveLetter() As String
		ReadOnly Property DriveType() As Integer
		ReadOnly Property IsReady() As Boolean
		ReadOnly Property FreeSpace() As Object
		ReadOnly Property TotalSize() As Object
	End Interface

	Public Class FileSystemObjectClass
		Implements FileSystemObject

		Public Function GetDriveName(ByVal Path As String) As String Implements FileSystemObject.GetDriveName
			If String.IsNullOrEmpty(Path) Then Return ""
			If Path.StartsWith("/") Then Return mtdMountPointGet(Path)
			Return If(System.IO.Path.GetPathRoot(Path), "").TrimEnd("\"c, "/"c) & If(Path.StartsWith("/"), "/", "")
		End Function

		''' <summary>A rooted path's drive on this machine is the mount point that holds it: the longest one its path
		''' begins with.</summary>
		Private Function mtdMountPointGet(ByVal parPath As String) As String
			Dim lokPath As String = parPath.Replace("\"c, "/"c).TrimEnd("/"c) & "/"
			Dim lokBest As String = "/"
			For Each lokDrive As DriveInfo In DriveInfo.GetDrives()
				Dim lokRoot As String = lokDrive.Name.TrimEnd("/"c) & "/"
				If lokRoot.Length > lokBest.Length AndAlso lokPath.StartsWith(lokRoot, StringComparison.Ordinal) Then lokBest = lokRoot
			Next
			Return If(lokBest = "/", lokBest, lokBest.TrimEnd("/"c))
		End Function

		Public Function GetDrive(ByVal DriveSpec As String) As Drive Implements FileSystemObject.GetDrive
			If String.IsNullOrEmpty(DriveSpec) Then Throw New IOException("Drive not found")
			' DriveInfo accepts a drive letter with no drive behind it, so this stub returns a
			' Drive for a missing drive, unlike the Scripting runtime, which raises an error.
			Return New DriveClass(New DriveInfo(DriveSpec))
		End Function

		Public Function GetBaseName(ByVal Path As String) As String Implements FileSystemObject.GetBaseName
			Return System.IO.Path.GetFileNameWithoutExtension(If(Path, "").TrimEnd("\"c, "/"c))
		End Function

		Public Function GetExtensionName(ByVal Path As String) As String Implements FileSystemObject.GetExtensionName
			Return System.IO.Path.GetExtension(If(Path, "").TrimEnd("\"c, "/"c)).TrimStart("."c)
		End Function
	End Class

	Public Class DriveClass
		Implements Drive

		Private varDriveInfo As DriveInfo

		Public Sub New(ByVal parDriveInfo As DriveInfo)
			varDriveInfo = parDriveInfo
		End Sub

		Public ReadOnly Property DriveLetter() As String Implements Drive.DriveLetter
			Get
				Return varDriveInfo.Name.TrimEnd("\"c, ":"c)
			End Get
		End Property

		''' <summary>The Scripting numbering: 0 unknown, 1 removable, 2 fixed, 3 remote, 4 CD-ROM, 5 RAM disk.</summary>
		Public ReadOnly Property DriveType() As Integer Implements Drive.DriveType
			Get
				Select Case varDriveInfo.DriveType
					Case IO.DriveType.Removable : Return 1
					Case IO.DriveType.Fixed : Return 2
					Case IO.DriveType.Network : Return 3
					Case IO.DriveType.CDRom : Return 4
					Case IO.DriveType.Ram : Return 5
					Case Else : Return 0
				End Select
			End Get
		End Property

		Public ReadOnly Property IsReady() As Boolean Implements Drive.IsReady
			Get
				Return varDriveInfo.IsReady
			End Get
		End Property

		Public ReadOnly Property FreeSpace() As Object Implements Drive.FreeSpace
			Get
				' AvailableFreeSpace takes user quotas into account, which the Scripting runtime
				' does only in AvailableSpace; its FreeSpace reports all the drive's free space.
				Return varDriveInfo.AvailableFreeSpace
			End Get
		End Property

		Public ReadOnly Property TotalSize() As Object Implements Drive.TotalSize
			Get
				Return varDriveInfo.TotalSize
			End Get
		End Property
	End Class

End Namespace
