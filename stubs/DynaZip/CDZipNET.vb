' Stand-in for the zip side (CDZipNET) of the Windows zip engine DynaZip (dznet.dll), which no
' registry serves. Only the members that 004 calls; the work is handed on to SharpZipLib. Setting
' ActionDZ runs the action at once on the calling thread. Flags that only tune the Windows engine
' are kept and ignored. An existing ZIPFile is replaced, not added to.
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Zip.Compression
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams

Public Class CDZipNET

	Public Enum DZACTION
		ZIP_FileToZip = 1
		DZA_MemToMemZipFiles = 2
	End Enum

	Public Enum ZIPRESPONSE
		ZIP_OK = 0
		ZIP_NoFilesFound = 1
		ZIP_Cancelled = 2
		ZIP_Error = 3
	End Enum

	Public Enum MULTIVOLCONTROL
		Zip_NoVolumes = 0
	End Enum

	<Flags()> Public Enum ZIPSUBOPTION
		Zip_None = 0
	End Enum

	Public Enum MEMTOMEMACTION
		MTMA_Read = 0
		MTMA_Write = 1
	End Enum

	Public Enum MEMTOMEMRESPONSE
		MTMR_ContinueRequired = 0
		MTMR_LastBuffer = 1
		MTMR_ErrorAbort = 2
	End Enum

	''' <summary>Progress while a file is compressed; a non-zero Cancel stops the action.</summary>
	Public Event ZipMinorStatus(ByVal ItemName As String, ByVal Percent As Integer, ByRef Cancel As Integer)
	''' <summary>Asks the caller for input (MTMA_Read) and hands it output (MTMA_Write) in DZA_MemToMemZipFiles.</summary>
	Public Event ZipMemToMemCallback(ByVal Action As MEMTOMEMACTION, ByRef Buffer() As Byte, ByRef NrOfBytes As UInt32, ByVal TotalReadLow As UInt32, ByVal TotalReadHigh As UInt32, ByVal TotalWrittenLow As UInt32, ByVal TotalWrittenHigh As UInt32, ByRef Response As MEMTOMEMRESPONSE)

	Public Property ItemList As String = ""
	Public Property ZIPFile As String = ""
	Public Property Comment As String = ""
	Public Property AddCommentFlag As Boolean
	Public Property EncryptFlag As Boolean
	Public Property EncryptCode As String = ""
	Public Property RecurseFlag As Boolean
	Public Property NoDirectoryNamesFlag As Boolean
	Public Property NoDirectoryEntriesFlag As Boolean
	Public Property MinorStatusFlag As Boolean
	''' <summary>0 stores, 1 to 9 deflate from fast to best.</summary>
	Public Property CompressionFactor As Integer = 5
	Public Property ErrorCode As ZIPRESPONSE
	' Kept and ignored: they tune the Windows engine only.
	Public Property AfterDateFlag As Boolean
	Public Property AllQuiet As Boolean
	Public Property BackgroundProcessFlag As Boolean
	Public Property DiagnosticFlag As Boolean
	Public Property DosifyFlag As Boolean
	Public Property ExcludeFollowingFlag As Boolean
	Public Property FixFlag As Boolean
	Public Property FixHarderFlag As Boolean
	Public Property IncludeFollowing As String = ""
	Public Property IncludeOnlyFollowingFlag As Boolean
	Public Property LargeZIPFilesFlag As Boolean
	Public Property MajorStatusFlag As Boolean
	Public Property MessageCallbackFlag As Boolean
	Public Property MultiVolumeControl As MULTIVOLCONTROL
	Public Property PathForTempFlag As Boolean
	Public Property QuietFlag As Boolean
	Public Property ZipSubOptions As ZIPSUBOPTION

	Private varAction As DZACTION

	''' <summary>Setting it runs the action; ErrorCode tells the outcome.</summary>
	Public Property ActionDZ As DZACTION
		Get
			Return varAction
		End Get
		Set(ByVal value As DZACTION)
			varAction = value
			Try
				Select Case value
					Case DZACTION.ZIP_FileToZip
						ErrorCode = mtdFileToZip()
					Case DZACTION.DZA_MemToMemZipFiles
						ErrorCode = mtdMemToMem()
					Case Else
						ErrorCode = ZIPRESPONSE.ZIP_Error
				End Select
			Catch
				ErrorCode = ZIPRESPONSE.ZIP_Error
			End Try
		End Set
	End Property

	Private Function mtdFileToZip() As ZIPRESPONSE
		Dim lokFiles As List(Of String) = modDynaZip.mtdItemsExpand(ItemList, RecurseFlag)
		If lokFiles.Count = 0 Then Return ZIPRESPONSE.ZIP_NoFilesFound
		Dim lokZipFile As String = modDynaZip.mtdPathLocal(ZIPFile)
		Dim lokResult As ZIPRESPONSE = ZIPRESPONSE.ZIP_OK
		Using lokZip As New ZipOutputStream(File.Create(lokZipFile))
			lokZip.SetLevel(Math.Max(0, Math.Min(9, CompressionFactor)))
			If EncryptFlag AndAlso EncryptCode <> "" Then lokZip.Password = EncryptCode
			If AddCommentFlag Then lokZip.SetComment(Comment)
			Dim lokDone As New HashSet(Of String)
			For Each lokFile As String In lokFiles
				Dim lokName As String = modDynaZip.mtdEntryName(lokFile, NoDirectoryNamesFlag)
				If Not lokDone.Add(lokName) Then Continue For
				If Not NoDirectoryEntriesFlag AndAlso Not NoDirectoryNamesFlag Then
					Dim lokDir As String = Path.GetDirectoryName(lokName.Replace("/", Path.DirectorySeparatorChar))
					If lokDir <> "" AndAlso lokDone.Add(lokDir.Replace(Path.DirectorySeparatorChar, "/") & "/") Then
						lokZip.PutNextEntry(New ZipEntry(lokDir.Replace(Path.DirectorySeparatorChar, "/") & "/"))
					End If
				End If
				Dim lokInfo As New FileInfo(lokFile)
				Dim lokEntry As New ZipEntry(lokName)
				lokEntry.DateTime = lokInfo.LastWriteTime
				lokEntry.Size = lokInfo.Length
				lokEntry.ExternalFileAttributes = CInt(lokInfo.Attributes) And &HFF
				lokZip.PutNextEntry(lokEntry)
				If Not mtdCopy(lokFile, lokName, lokInfo.Length, lokZip) Then
					lokResult = ZIPRESPONSE.ZIP_Cancelled
					Exit For
				End If
				lokZip.CloseEntry()
			Next
		End Using
		If lokResult <> ZIPRESPONSE.ZIP_OK Then File.Delete(lokZipFile)
		Return lokResult
	End Function

	''' <summary>Copies one file into the archive, raising ZipMinorStatus per block; False when cancelled.</summary>
	Private Function mtdCopy(ByVal parFile As String, ByVal parName As String, ByVal parLength As Long, ByVal parZip As Stream) As Boolean
		Dim lokBuffer(65535) As Byte
		Dim lokDone As Long = 0
		Dim lokCancel As Integer = 0
		Using lokIn As FileStream = File.OpenRead(parFile)
			Do
				Dim lokCount As Integer = lokIn.Read(lokBuffer, 0, lokBuffer.Length)
				If lokCount > 0 Then parZip.Write(lokBuffer, 0, lokCount)
				lokDone += lokCount
				If MinorStatusFlag AndAlso (lokCount > 0 OrElse parLength = 0) Then
					RaiseEvent ZipMinorStatus(parName, If(parLength = 0, 100, CInt(lokDone * 100 \ parLength)), lokCancel)
					If lokCancel <> 0 Then Return False
				End If
				If lokCount = 0 Then Exit Do
			Loop
		End Using
		Return True
	End Function

	''' <summary>Reads the caller's bytes through the callback, deflates them and hands the result back.</summary>
	Private Function mtdMemToMem() As ZIPRESPONSE
		Dim lokIn As MemoryStream = modDynaZip.mtdMemRead(AddressOf mtdCallback)
		If lokIn Is Nothing Then Return ZIPRESPONSE.ZIP_Error
		Dim lokOut As New MemoryStream
		Using lokDeflate As New DeflaterOutputStream(lokOut, New Deflater(Math.Max(0, Math.Min(9, CompressionFactor))))
			lokDeflate.IsStreamOwner = False
			lokIn.WriteTo(lokDeflate)
		End Using
		If Not modDynaZip.mtdMemWrite(lokOut.ToArray, lokIn.Length, AddressOf mtdCallback) Then Return ZIPRESPONSE.ZIP_Error
		Return ZIPRESPONSE.ZIP_OK
	End Function

	Private Function mtdCallback(ByVal parWrite As Boolean, ByVal parBuffer() As Byte, ByRef parCount As UInt32, ByVal parRead As Long, ByVal parWritten As Long) As Integer
		Dim lokResponse As MEMTOMEMRESPONSE = MEMTOMEMRESPONSE.MTMR_ErrorAbort
		RaiseEvent ZipMemToMemCallback(If(parWrite, MEMTOMEMACTION.MTMA_Write, MEMTOMEMACTION.MTMA_Read), parBuffer, parCount, CUInt(parRead And &HFFFFFFFFL), CUInt(parRead >> 32), CUInt(parWritten And &HFFFFFFFFL), CUInt(parWritten >> 32), lokResponse)
		Return lokResponse
	End Function

End Class
