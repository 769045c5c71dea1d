''' <summary>
''' Encrypts or decrypts bytes in place by XORing each with a key byte read from a boolean shift
''' chain. mtdTrfTransform resets the shared Y and Z tables via mtdTrfFirst, then mtdTrfByte
''' advances them before every byte, so the key depends on position and a second run with identical
''' parameters restores the data.
''' </summary>
Friend Class clsFrkTransform

    ' globale tabellen
    Dim varTrfArrayY() As Boolean
    Dim varTrfArrayZ() As Boolean

    ''' <summary>
    ''' Returns False on any exception, leaving earlier bytes already changed; a parChainSize below
    ''' 8 fails on any non-empty buffer because mtdTrfByte reads Z(0) to Z(7).
    ''' </summary>
    Friend Function mtdTrfTransform(ByVal parByteArray() As Byte, ByVal parChainSize As Integer, _
                                    ByVal parCyclesInitial As Integer, ByVal parCyclesPerByte As Integer) As Boolean

        Dim intLoop As Integer

        Try

            ' transformation buffer?
            If parByteArray Is Nothing Then
                Return True
            End If

            ' initialisatie
            mtdTrfFirst(parChainSize - 1, parCyclesInitial)

            ' transformeer buffer
            For intLoop = 0 To parByteArray.GetUpperBound(0)

                parByteArray(intLoop) = mtdTrfByte(parByteArray(intLoop), parCyclesPerByte)

            Next

        Catch
            Return False
        End Try

        Return True

    End Function

    Private Sub mtdTrfFirst(ByVal parChainUBound As Integer, ByVal parCyclesInitial As Integer)

        ' init tables
        ReDim varTrfArrayY(parChainUBound)
        ' Only Z's last element starts True; with chain size 8, one cycle turns every Z True.
        ReDim varTrfArrayZ(parChainUBound)

        ' setting first value
        varTrfArrayZ(parChainUBound) = True

        ' initial cycles
        mtdTrfNext(parCyclesInitial)

    End Sub

    Private Function mtdTrfByte(ByVal parByte As Byte, ByVal parCyclesPerByte As Integer) As Byte

        Dim bytMask As Byte = &H80
        Dim intLoop As Integer
        Dim bytKey As Byte = 0

        ' nieuwe keyByte genereren
        mtdTrfNext(parCyclesPerByte)

        ' maak KeyByte aan
        For intLoop = 0 To 7

            ' Z(0) sets bit 0x80 down to Z(7) for 0x01, so a second cycle from all True, giving
            ' F,T,F,T,F,T,F,T, yields key 0x55.
            If varTrfArrayZ(intLoop) Then
                bytKey += bytMask
            End If

            bytMask /= 2
        Next

        ' XOR'en
        Return CByte(parByte Xor bytKey)

    End Function

    Private Sub mtdTrfNext(ByVal parNrOfCycles As Integer)

        Dim intLoop As Integer
        Dim intIndX As Integer
        Dim intUbound As Integer

        ' local van
        intUbound = varTrfArrayZ.GetUpperBound(0)

        ' cycles
        For intLoop = 1 To parNrOfCycles

            ' nieuwe keyChain genereren
            For intIndX = 0 To intUbound

                ' eerste?
                If intIndX = 0 Then
                    ' Index 0 wraps to the previous pass's last Z; later indices chain on Z(i-1)
                    ' already updated this pass, and Y keeps that input.
                    varTrfArrayZ(0) = varTrfArrayZ(intUbound) Xor varTrfArrayY(0)
                    varTrfArrayY(0) = varTrfArrayZ(intUbound)
                Else
                    varTrfArrayZ(intIndX) = varTrfArrayZ(intIndX - 1) Xor varTrfArrayY(intIndX)
                    varTrfArrayY(intIndX) = varTrfArrayZ(intIndX - 1)
                End If
            Next
        Next

    End Sub

End Class
