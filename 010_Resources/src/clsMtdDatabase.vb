Imports System.Net.Sockets

''' <summary>
''' Database helpers of the suite. SQL Server does not run here: the SQL server of this machine is the
''' MariaDB server that answers on the host of BACKEND_SQL_HOST (this machine, 127.0.0.1, when unset).
''' </summary>
Public Class clsMtdDatabase

	Private Const conSqlServerPort As Integer = 3306

	''' <summary>
	''' The SQL servers of this computer, joined by ";": the computer's name when its server answers,
	''' "" when none does.
	''' </summary>
	Public Function mtdSqlServerListMyComputer() As String
		Dim lokHost As String = Environment.GetEnvironmentVariable("BACKEND_SQL_HOST")
		If String.IsNullOrEmpty(lokHost) Then lokHost = "127.0.0.1"
		Try
			Using lokClient As New TcpClient
				If lokClient.ConnectAsync(lokHost, conSqlServerPort).Wait(2000) AndAlso lokClient.Connected Then
					Return UCase(Environment.MachineName)
				End If
			End Using
		Catch
		End Try
		Return ""
	End Function

End Class
