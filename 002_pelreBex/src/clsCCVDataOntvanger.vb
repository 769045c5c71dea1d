Imports System.IO.Ports

''' <summary>
''' Receives the bytes the CCV PIN terminal sends on clsCCVCommunicatie's serial port. Made while the
''' port is closed; the port is opened right after. Each byte is read with ReadByte and a timeout (the
''' port's DataReceived event doesn't fire under Mono); a timeout throws System.TimeoutException.
''' </summary>
Public Class clsCCVDataOntvanger

#Region " Declarations "

    Private varPort As SerialPort

#End Region

#Region " Public Functions "

    Public Sub New(ByVal parPort As SerialPort)
        Me.varPort = parPort
    End Sub

    ''' <summary>The next byte, waiting up to the port's ReadTimeout.</summary>
    Public Function mtdGetNextByte() As Byte
        Dim lokByte As Integer = Me.varPort.ReadByte()
        If lokByte < 0 Then
            Throw New TimeoutException("De pinterminal stuurt geen gegevens meer.")
        End If
        Return CByte(lokByte)
    End Function

    ''' <summary>The next byte, waiting up to parMilliseconden.</summary>
    Public Function mtdGetNextByte(ByVal parMilliseconden As Integer) As Byte
        Dim lokReadTimeout As Integer = Me.varPort.ReadTimeout
        Try
            Me.varPort.ReadTimeout = parMilliseconden
            Return Me.mtdGetNextByte()
        Finally
            Me.varPort.ReadTimeout = lokReadTimeout
        End Try
    End Function

    ''' <summary>Drops what was received and not read yet.</summary>
    Public Sub mtdClearReadBuffer()
        If Me.varPort IsNot Nothing AndAlso Me.varPort.IsOpen Then
            Me.varPort.DiscardInBuffer()
        End If
    End Sub

    ''' <summary>Lets go of the port; clsCCVCommunicatie closes it.</summary>
    Public Sub mtdDisconnect()
        Me.varPort = Nothing
    End Sub

#End Region

End Class
