' Stand-in for the unzip side (CDUnZipNET) of the Windows zip engine DynaZip (dznet.dll), which no
' registry serves. Only the members that 004 calls; the work is handed on to SharpZipLib. Setting
' ActionDZ runs the action at once on the calling thread. Flags that only tune the Windows engine
' are kept and ignored.
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams

Public Class CDUnZipNET

	Public Enum DUZACTION
		UNZ_Open = 1
		UNZ_NextItem = 2
		UNZ_ExtractItems = 3
		UNZ_GetCommentSize = 4
		UNZ_GetComment = 5
		DZU_MemToMemUnzipFiles = 6
	End Enum

	Public Enum UNZIPRESPONSE
		UNZ_Ok = 0
		UNZ_BadPasswordSupplied = 1
		UNZ_NoMoreItems = 2
		UNZ_Cancelled = 3
		UNZ_Error = 4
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

	''' <summary>Progress while an item is extracted ("Extracting: name"); a non-zero Cancel stops the action.</summary>
	Public Event UnZipMinorStatus(ByVal ItemName As String, ByVal Percent As Integer, ByRef Cancel As Integer)
	''' <summary>Lets the caller change an item's target path, DOS date, DOS time and attributes; a non-zero ReturnValue skips it.</summary>
	Public Event UnZipRenameCallback(ByRef FileName As String, ByRef FileDate As UInt32, ByRef FileTime As UInt32, ByRef FileAttributes As UInt32, ByVal OriginalName As String, ByRef ReturnValue As Integer)
	''' <summary>Asks the caller for input (MTMA_Read) and hands it output (MTMA_Write) in DZU_MemToMemUnzipFiles.</summary>
	Public Event UnZipMemToMemCallback(ByVal Action As MEMTOMEMACTION, ByRef Buffer() As Byte, ByRef NrOfBytes As UInt32, ByVal TotalReadLow As UInt32, ByVal TotalReadHigh As UInt32, ByVal TotalWrittenLow As UInt32, ByVal TotalWrittenHigh As UInt32, ByRef Response As MEMTOMEMRESPONSE)

	Public Property ZIPFile As String = ""
	Public Property Filespec As String = "*.*"
	Public Property Destination As String = ""
	Public Property DecryptFlag As Boolean
	Public Property DecryptCode As String = ""
	Public Property OverwriteFlag As Boolean
	Public Property RecurseFlag As Boolean
	Public Property NoDirectoryItemsFlag As Boolean
	Public Property NoDirectoryNamesFlag As Boolean
	Public Property MinorStatusFlag As Boolean
	Public Property RenameCallbackFlag As Boolean
	Public Property ErrorCode As UNZIPRESPONSE
	''' <summary>Items after UNZ_Open and UNZ_ExtractItems, the comment's length after UNZ_GetComment(Size).</summary>
	Public Property ReturnCount As Integer
	Public Property ReturnString As String = ""
	' The item that UNZ_NextItem reached.
	Public Property zi_FileName As String = ""
	''' <summary>yyyy/MM/dd HH:mm:ss</summary>
	Public Property zi_DateTimeEx As String = ""
	Public Property zi_cSize As Long
	Public Property zi_oSize As Long
	Public Property zi_attr As Integer
	' Kept and ignored: they tune the Windows engine only.
	Public Property BackgroundProcessFlag As Boolean
	Public Property QuietFlag As Boolean

	Private varAction As DUZACTION
	Private varItem As Integer = -1

	''' <summary>Setting it runs the action; ErrorCode tells the outcome.</summary>
	Public Property ActionDZ As DUZACTION
		Get
			Return varAction
		End Get
		Set(ByVal value As DUZACTION)
			varAction = value
			Try
				ErrorCode = UNZIPRESPONSE.UNZ_Ok
				Select Case value
					Case DUZACTION.UNZ_Open
						varItem = -1
						Using lokZip As New ZipFile(modDynaZip.mtdPathLocal(ZIPFile))
							ReturnCount = CInt(lokZip.Count)
						End Using
					Case DUZACTION.UNZ_NextItem
						mtdNextItem()
					Case DUZACTION.UNZ_GetCommentSize, DUZACTION.UNZ_GetComment
						Using lokZip As New ZipFile(modDynaZip.mtdPathLocal(ZIPFile))
							If value = DUZACTION.UNZ_GetComment Then ReturnString = lokZip.ZipFileComment
							ReturnCount = lokZip.ZipFileComment.Length
						End Using
					Case DUZACTION.UNZ_ExtractItems
						ErrorCode = mtdExtract()
					Case DUZACTION.DZU_MemToMemUnzipFiles
						ErrorCode = mtdMemToMem()
					Case Else
						ErrorCode = UNZIPRESPONSE.UNZ_Error
				End Select
			Catch
				ErrorCode = UNZIPRESPONSE.UNZ_Error
			End Try
		End Set
	End Property

	Private Sub mtdNextItem()
		Using lokZip As New ZipFile(modDynaZip.mtdPathLocal(ZIPFile))
			If varItem + 1 >= lokZip.Count Then
				ErrorCode = UNZIPRESPONSE.UNZ_NoMoreItems
				Return
			End If
			varItem += 1
			Dim lokEntry As ZipEntry = lokZip(varItem)
			zi_FileName = lokEntry.Name
			zi_DateTimeEx = lokEntry.DateTime.ToString("yyyy\/MM\/dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
			zi_cSize = lokEntry.CompressedSize
			zi_oSize = lokEntry.Size
			zi_attr = lokEntry.ExternalFileAttributes And &HFF
		End Using
	End Sub

	''' <summary>Extracts the items that fit Filespec into Destination; a wrong or missing password gives UNZ_BadPasswordSupplied.</summary>
	Private Function mtdExtract() As UNZIPRESPONSE
		Dim lokCount As Integer = 0
		ReturnCount = 0
		Using lokZip As New ZipFile(modDynaZip.mtdPathLocal(ZIPFile))
			If DecryptFlag Then lokZip.Password = DecryptCode
			For Each lokEntry As ZipEntry In lokZip
				Dim lokName As String = If(NoDirectoryNamesFlag, Path.GetFileName(lokEntry.Name.TrimEnd("/"c)), lokEntry.Name)
				If Not modDynaZip.mtdSpecMatch(Path.GetFileName(lokEntry.Name.TrimEnd("/"c)), Filespec) Then Continue For
				If lokEntry.IsDirectory Then
					If Not NoDirectoryItemsFlag AndAlso Not NoDirectoryNamesFlag Then Directory.CreateDirectory(Path.Combine(modDynaZip.mtdPathLocal(Destination), lokName))
					Continue For
				End If
				If lokEntry.IsCrypted AndAlso Not DecryptFlag Then Return UNZIPRESPONSE.UNZ_BadPasswordSupplied
				Dim lokTarget As String = Path.Combine(modDynaZip.mtdPathLocal(Destination), lokName)
				Dim lokDate As UInt32 = CUInt((lokEntry.DosTime >> 16) And &HFFFF)
				Dim lokTime As UInt32 = CUInt(lokEntry.DosTime And &HFFFF)
				Dim lokAttr As UInt32 = CUInt(lokEntry.ExternalFileAttributes And &HFF)
				If RenameCallbackFlag Then
					Dim lokReturn As Integer = 0
					RaiseEvent UnZipRenameCallback(lokTarget, lokDate, lokTime, lokAttr, lokEntry.Name, lokReturn)
					If lokReturn <> 0 Then Continue For
					lokTarget = modDynaZip.mtdPathLocal(lokTarget)
				End If
				If File.Exists(lokTarget) AndAlso Not OverwriteFlag Then Continue For
				Dim lokDir As String = Path.GetDirectoryName(Path.GetFullPath(lokTarget))
				Directory.CreateDirectory(lokDir)
				Dim lokResult As UNZIPRESPONSE = mtdExtractItem(lokZip, lokEntry, lokTarget)
				If lokResult <> UNZIPRESPONSE.UNZ_Ok Then Return lokResult
				File.SetLastWriteTime(lokTarget, mtdDosDateTime(lokDate, lokTime))
				lokCount += 1
				ReturnCount = lokCount
			Next
		End Using
		Return UNZIPRESPONSE.UNZ_Ok
	End Function

	Private Function mtdExtractItem(ByVal parZip As ZipFile, ByVal parEntry As ZipEntry, ByVal parTarget As String) As UNZIPRESPONSE
		Dim lokBuffer(65535) As Byte
		Dim lokDone As Long = 0
		Dim lokCancel As Integer = 0
		Try
			Using lokIn As Stream = parZip.GetInputStream(parEntry), lokOut As FileStream = File.Create(parTarget)
				Do
					Dim lokCount As Integer = lokIn.Read(lokBuffer, 0, lokBuffer.Length)
					If lokCount > 0 Then lokOut.Write(lokBuffer, 0, lokCount)
					lokDone += lokCount
					If MinorStatusFlag AndAlso (lokCount > 0 OrElse parEntry.Size <= 0) Then
						RaiseEvent UnZipMinorStatus("Extracting: " & parEntry.Name, If(parEntry.Size <= 0, 100, CInt(lokDone * 100 \ parEntry.Size)), lokCancel)
						If lokCancel <> 0 Then Throw New OperationCanceledException
					End If
					If lokCount = 0 Then Exit Do
				Loop
			End Using
			Return UNZIPRESPONSE.UNZ_Ok
		Catch ex As Exception
			' A wrong ZipCrypto password fails the header check, or (1 in 256) the CRC at the end.
			If File.Exists(parTarget) Then File.Delete(parTarget)
			If TypeOf ex Is OperationCanceledException Then Return UNZIPRESPONSE.UNZ_Cancelled
			If parEntry.IsCrypted AndAlso TypeOf ex Is ICSharpCode.SharpZipLib.SharpZipBaseException Then Return UNZIPRESPONSE.UNZ_BadPasswordSupplied
			Return UNZIPRESPONSE.UNZ_Error
		End Try
	End Function

	Private Shared Function mtdDosDateTime(ByVal parDate As UInt32, ByVal parTime As UInt32) As Date
		Try
			Return New Date(CInt(1980 + (parDate >> 9)), CInt((parDate >> 5) And 15), CInt(parDate And 31), CInt(parTime >> 11), CInt((parTime >> 5) And 63), CInt((parTime And 31) * 2))
		Catch
			Return Now
		End Try
	End Function

	''' <summary>Reads the caller's deflated bytes through the callback, inflates them and hands the result back.</summary>
	Private Function mtdMemToMem() As UNZIPRESPONSE
		Dim lokIn As MemoryStream = modDynaZip.mtdMemRead(AddressOf mtdCallback)
		If lokIn Is Nothing Then Return UNZIPRESPONSE.UNZ_Error
		Dim lokRead As Long = lokIn.Length
		Dim lokOut As New MemoryStream
		Using lokInflate As New InflaterInputStream(lokIn)
			lokInflate.CopyTo(lokOut)
		End Using
		If Not modDynaZip.mtdMemWrite(lokOut.ToArray, lokRead, AddressOf mtdCallback) Then Return UNZIPRESPONSE.UNZ_Error
		Return UNZIPRESPONSE.UNZ_Ok
	End Function

	Private Function mtdCallback(ByVal parWrite As Boolean, ByVal parBuffer() As Byte, ByRef parCount As UInt32, ByVal parRead As Long, ByVal parWritten As Long) As Integer
		Dim lokResponse As MEMTOMEMRESPONSE = MEMTOMEMRESPONSE.MTMR_ErrorAbort
		RaiseEvent UnZipMemToMemCallback(If(parWrite, MEMTOMEMACTION.MTMA_Write, MEMTOMEMACTION.MTMA_Read), parBuffer, parCount, CUInt(parRead And &HFFFFFFFFL), CUInt(parRead >> 32), CUInt(parWritten And &HFFFFFFFFL), CUInt(parWritten >> 32), lokResponse)
		Return lokResponse
	End Function

End Class
