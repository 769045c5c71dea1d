' Compresses and decompresses byte arrays entirely in memory through two component objects,
' feeding input and collecting output through memory-to-memory callback events. Each public call
' stores the caller's input in a private field and calls an adjust routine on the component. It
' then starts a worker thread that sets the component's action property, and waits until that
' thread ends. While the action runs, the component raises callbacks: read requests are served in
' chunks from the input field, and write requests append to the output field. Afterwards the
' output field goes through clsMtdArray.mtdArrayCopy to the caller, and Finally clears both
' fields.
Option Strict Off
Option Explicit On

Imports System.Threading

<ComClass(clsZipByteArray.conZipByteArrayIdClass, clsZipByteArray.conZipByteArrayIdInterface)> _
Public Class clsZipByteArray

    ''' <summary>
    ''' Class and interface identities for the ComClass attribute; changing them changes the COM
    ''' identity clients bind to.
    ''' </summary>
    Friend Const conZipByteArrayIdClass As String = "C8100B3D-0253-45D5-973D-F3DC7EAA740E"
    Friend Const conZipByteArrayIdInterface As String = "31EF19F8-03CF-4F5D-AD68-D9D35E54A5B0"

    ''' <summary>
    ''' WithEvents is required so the Handles clauses on the two callback subs receive these
    ''' objects' events.
    ''' </summary>
    Private WithEvents varZipObjectDyna As CDZipNET
    Private WithEvents varZupObjectDyna As CDUnZipNET

    ''' <summary>
    ''' Uncompressed data: input when zipping, output when unzipping. varZipByteArray plays the
    ''' opposite roles.
    ''' </summary>
    Private varZupByteArray() As Byte
    Private varZipByteArray() As Byte

    Public Sub New()
        MyBase.New()

        varZipObjectDyna = New CDZipNET
        varZupObjectDyna = New CDUnZipNET
    End Sub

    Public Function mtdZipByteArray(ByRef parByteArrayZup() As Byte, _
                                    ByRef parByteArrayZip() As Byte) As Boolean

        ' Cleared first so any failure before the final copy leaves the caller holding Nothing.
        parByteArrayZip = Nothing

        Try

            ' Must be set before the thread starts, because the read callback takes its data from
            ' this field.
            varZupByteArray = parByteArrayZup

            Call mtdZipAdjust(varZipObjectDyna)

            ' The action is set on a worker thread; the loop joins in one-second slices until that
            ' thread ends, so the output is read only after the setter has returned.
            Dim l_thread As New Threading.Thread(AddressOf mtdZipByteArrayEntry)
            l_thread.Name = "FendaVel compressie"
            l_thread.Start()
            Do While l_thread.IsAlive
                l_thread.Join(1000)
            Loop

            ' False is returned when the copy yields Nothing.
            parByteArrayZip = clsMtdArray.mtdArrayCopy(varZipByteArray)
            If parByteArrayZip Is Nothing Then
                mtdZipByteArray = False
                Exit Function
            End If

            mtdZipByteArray = True
            Exit Function

        Catch
            mtdZipByteArray = False
            Exit Function

        Finally

            ' Clearing both fields releases the buffers and leaves no output from this call for
            ' the next one.
            varZupByteArray = Nothing
            varZipByteArray = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Runs on the worker thread; assigning this action starts the memory-to-memory zip, during
    ''' which the component raises ZipMemToMemCallback.
    ''' </summary>
    Private Sub mtdZipByteArrayEntry()
        varZipObjectDyna.ActionDZ = CDZipNET.DZACTION.DZA_MemToMemZipFiles
    End Sub

    ''' <summary>
    ''' Read requests are served by filling parByteArray from the input and reporting the count;
    ''' write requests append the supplied bytes to the output.
    ''' </summary>
    Private Sub mtdZipMemToMemCallback(ByVal parMemToMemAction As CDZipNET.MEMTOMEMACTION, _
                                       ByRef parByteArray() As Byte, _
                                       ByRef parNrOfBytes As UInt32, _
                                       ByVal parTotalReadLow As UInt32, _
                                       ByVal parTotalReadHigh As UInt32, _
                                       ByVal parTotalWrittenLow As UInt32, _
                                       ByVal parTotalWrittenHigh As UInt32, _
                                      ByRef parMemToMemResponse As CDZipNET.MEMTOMEMRESPONSE) _
                          Handles varZipObjectDyna.ZipMemToMemCallback

        Dim l_NrOfBytes As Integer, l_TotalWritten As Integer, l_loop As Integer

        Select Case parMemToMemAction

            Case CDZipNET.MEMTOMEMACTION.MTMA_Read
                Try
                    ' The read offset is taken from the low word only; converting through strings
                    ' throws for values above Integer range, and that lands in the Catch as an
                    ' abort.
                    l_loop = CInt(parTotalReadLow.ToString)
                    l_NrOfBytes = varZupByteArray.GetLength(0) - l_loop

                    ' Example: 10,000 input bytes and a 4,096-byte buffer give reads of 4,096 and
                    ' 4,096 with ContinueRequired, then 1,808 with LastBuffer.
                    If l_NrOfBytes > CInt(parNrOfBytes.ToString) Then
                        l_NrOfBytes = CInt(parNrOfBytes.ToString)
                        parMemToMemResponse = CDZipNET.MEMTOMEMRESPONSE.MTMR_ContinueRequired
                    Else
                        parMemToMemResponse = CDZipNET.MEMTOMEMRESPONSE.MTMR_LastBuffer
                    End If

                    parNrOfBytes = UInt32.Parse(l_NrOfBytes.ToString)

                    ' When nothing remains, no bytes are copied but the count and LastBuffer are
                    ' still reported.
                    If l_NrOfBytes > 0 Then
                        System.Array.Copy(varZupByteArray, l_loop, parByteArray, 0, l_NrOfBytes)
                    End If

                Catch
                    parMemToMemResponse = CDZipNET.MEMTOMEMRESPONSE.MTMR_ErrorAbort
                End Try


            Case CDZipNET.MEMTOMEMACTION.MTMA_Write
                l_NrOfBytes = CInt(parNrOfBytes.ToString)

                ' Both written totals at zero mark the first chunk, so output starts at index 0.
                ' Otherwise it appends after the current end: with 3,000 bytes held and 500 new,
                ' the array grows to 3,500 and the copy starts at 3,000.
                If CLng(parTotalWrittenLow.ToString) = 0 And CLng(parTotalWrittenHigh.ToString) = 0 Then
                    l_TotalWritten = 0
                Else
                    l_TotalWritten = UBound(varZipByteArray) + 1
                End If

                Try
                    ReDim Preserve varZipByteArray(l_TotalWritten + l_NrOfBytes - 1)
                    System.Array.Copy(parByteArray, 0, varZipByteArray, l_TotalWritten, l_NrOfBytes)
                    parMemToMemResponse = CDZipNET.MEMTOMEMRESPONSE.MTMR_ContinueRequired
                Catch
                    parMemToMemResponse = CDZipNET.MEMTOMEMRESPONSE.MTMR_ErrorAbort
                End Try


            ' Any action other than read or write aborts the operation.
            Case Else
                parMemToMemResponse = CDZipNET.MEMTOMEMRESPONSE.MTMR_ErrorAbort

        End Select

    End Sub


    Public Function mtdZupByteArray(ByRef parByteArrayZip() As Byte, _
                                    ByRef parByteArrayZup() As Byte) As Boolean

        parByteArrayZup = Nothing

        Try

            ' Compressed input must be in place before the worker thread starts its read
            ' callbacks.
            varZipByteArray = parByteArrayZip

            Call mtdZupAdjust(varZupObjectDyna)

            ' Same blocking pattern as compression: the result is read only after the worker
            ' thread has ended.
            Dim l_thread As New Threading.Thread(AddressOf mtdZupByteArrayEntry)
            l_thread.Name = "FendaVel decompressie"
            l_thread.Start()
            Do While l_thread.IsAlive
                l_thread.Join(1000)
            Loop

            parByteArrayZup = clsMtdArray.mtdArrayCopy(varZupByteArray)
            If parByteArrayZup Is Nothing Then
                mtdZupByteArray = False
                Exit Function
            End If

            mtdZupByteArray = True
            Exit Function

        Catch
            mtdZupByteArray = False
            Exit Function

        Finally

            varZipByteArray = Nothing
            varZupByteArray = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Assigning this action starts the memory-to-memory unzip, which raises UnZipMemToMemCallback.
    ''' </summary>
    Private Sub mtdZupByteArrayEntry()
        varZupObjectDyna.ActionDZ = CDUnZipNET.DUZACTION.DZU_MemToMemUnzipFiles
    End Sub


    ''' <summary>
    ''' Mirrors the zip callback with the roles swapped: reads come from varZipByteArray and writes
    ''' append to varZupByteArray.
    ''' </summary>
    Private Sub mtdZupMemToMemCallback(ByVal parMemToMemAction As CDUnZipNET.MEMTOMEMACTION, _
                                       ByRef parByteArray() As Byte, _
                                       ByRef parNrOfBytes As UInt32, _
                                       ByVal parTotalReadLow As UInt32, _
                                       ByVal parTotalReadHigh As UInt32, _
                                       ByVal parTotalWrittenLow As UInt32, _
                                       ByVal parTotalWrittenHigh As UInt32, _
                                      ByRef parMemToMemResponse As CDUnZipNET.MEMTOMEMRESPONSE) _
                          Handles varZupObjectDyna.UnZipMemToMemCallback

        Dim l_NrOfBytes As Integer, l_TotalWritten As Integer, l_loop As Integer

        Select Case parMemToMemAction

            Case CDUnZipNET.MEMTOMEMACTION.MTMA_Read
                Try
                    l_loop = CInt(parTotalReadLow.ToString)
                    l_NrOfBytes = varZipByteArray.GetLength(0) - l_loop

                    If l_NrOfBytes > CInt(parNrOfBytes.ToString) Then
                        l_NrOfBytes = CInt(parNrOfBytes.ToString)
                        parMemToMemResponse = CDUnZipNET.MEMTOMEMRESPONSE.MTMR_ContinueRequired
                    Else
                        parMemToMemResponse = CDUnZipNET.MEMTOMEMRESPONSE.MTMR_LastBuffer
                    End If

                    parNrOfBytes = UInt32.Parse(l_NrOfBytes.ToString)

                    If l_NrOfBytes > 0 Then
                        System.Array.Copy(varZipByteArray, l_loop, parByteArray, 0, l_NrOfBytes)
                    End If

                Catch
                    parMemToMemResponse = CDUnZipNET.MEMTOMEMRESPONSE.MTMR_ErrorAbort
                End Try


            Case CDUnZipNET.MEMTOMEMACTION.MTMA_Write
                l_NrOfBytes = CInt(parNrOfBytes.ToString)

                ' Zero written totals again reset the output to start at index 0; otherwise each
                ' chunk is appended after the current upper bound.
                If CLng(parTotalWrittenLow.ToString) = 0 And CLng(parTotalWrittenHigh.ToString) = 0 Then
                    l_TotalWritten = 0
                Else
                    l_TotalWritten = UBound(varZupByteArray) + 1
                End If

                Try
                    ReDim Preserve varZupByteArray(l_TotalWritten + l_NrOfBytes - 1)
                    System.Array.Copy(parByteArray, 0, varZupByteArray, l_TotalWritten, l_NrOfBytes)
                    parMemToMemResponse = CDUnZipNET.MEMTOMEMRESPONSE.MTMR_ContinueRequired
                Catch
                    parMemToMemResponse = CDUnZipNET.MEMTOMEMRESPONSE.MTMR_ErrorAbort
                End Try


            Case Else
                parMemToMemResponse = CDUnZipNET.MEMTOMEMRESPONSE.MTMR_ErrorAbort

        End Select

    End Sub

End Class
