' DorbeRel.ssNetwerk1000: the maker's network library, written here from its callers (006, 008, 009).
' The Windows network (providers, domains, servers, shares) has no counterpart on this machine: the tree
' classes clsNetRoot -> clsNetProvider -> clsNetDomain -> clsNetServer / clsNetSqlServer find this machine
' only: one provider ("Microsoft Windows-Netwerk"), its domain, this computer as its server (no shares) and,
' when it answers, this computer's SQL server. SQL Server does not run here either: the SQL side is MariaDB on
' this machine (see DorbeRel.ssDbToegang1000); a backup is a dump of the database made with mariadb-dump,
' a restore loads such a dump with the mariadb client.
Imports System.IO
Imports System.Net.Sockets
Imports DorbeRel.ssDbToegang1000
Imports MySqlConnector

Namespace DorbeRel.ssNetwerk1000

#Region " Types "

	''' <summary>A resource of the Windows network.</summary>
	Public Structure typNetResourceVb
		Public tvrRemoteName As String
	End Structure

	''' <summary>A database of a SQL server: its server, login and name (tvrRemoteName).</summary>
	Public Structure typNetSqlDatabaseInfo
		Public tvrServerName As String
		Public tvrDbLoginSettings As clsDbLoginSettings
		Public tvrRemoteName As String
		Public tvrDatabaseSize As Long
		Public tvrDateCreated As Date
	End Structure

	Public Structure typNetSqlServerInfoVb
		Public tvrSqlServerName As String
	End Structure

	Public Structure typNetSqlDriveInfoVb
		''' <summary>Ends with "\", so the drive name can be appended.</summary>
		Public tvrNetSqlServerName As String
		Public tvrNetSqlDriveName As String
	End Structure

	Public Structure typNetSqlFolderInfoVb
		Public tvrNetSqlServerName As String
		''' <summary>The full path of the folder on the server.</summary>
		Public tvrNetSqlFolderName As String
		''' <summary>The folder's own name.</summary>
		Public tvrNetSqlFolderNameSub As String
	End Structure

#End Region

#Region " clsNetMethods "

	Public Class clsNetMethods

		Private Const conDumpPasswordHeader As String = "-- wachtwoord: "
		Friend Const conNetProviderName As String = "Microsoft Windows-Netwerk"

		''' <summary>
		''' The SQL servers found, from index 1 on (index 0 stays ""): this machine's server when it answers.
		''' </summary>
		Public Function mtdNetSqlServerNamesGet() As String()
			Dim lokServerName As String = New clsDbUtils().mtdSqlServerNameLocalGet()
			If lokServerName = "" Then Return New String() {""}
			Return New String() {"", lokServerName}
		End Function

		Public Function mtdNetSqlServerExists(ByVal parServerName As String) As Boolean
			Return mtdNetSqlServerReachable(parServerName)
		End Function

		''' <summary>
		''' True when a SQL server answers at the address of parServerName.
		''' </summary>
		Friend Shared Function mtdNetSqlServerReachable(ByVal parServerName As String) As Boolean
			Dim lokHost As String = ""
			Dim lokPort As Integer
			clsDbUtils.mtdServerAddressGet(mtdStringServerCharsRemoveShared(parServerName), lokHost, lokPort)
			Try
				Using lokClient As New TcpClient
					Return lokClient.ConnectAsync(lokHost, lokPort).Wait(2000) AndAlso lokClient.Connected
				End Using
			Catch
				Return False
			End Try
		End Function

		''' <summary>
		''' Dumps database parDatabaseName to parFileExtName. Returns "" when done, else the error. With a
		''' password, the dump records it (as a hash) and only restores with that password.
		''' </summary>
		Public Function mtdNetSqlDatabaseBackup(ByVal parDbLoginSettings As clsDbLoginSettings, ByVal parDatabaseName As String, ByVal parFileExtName As String, ByVal parPassword As String) As String
			Try
				Using lokOutput As New FileStream(parFileExtName, FileMode.Create)
					If parPassword <> "" Then
						Dim lokHeader() As Byte = Text.Encoding.UTF8.GetBytes(conDumpPasswordHeader & mtdPasswordHashGet(parPassword) & vbLf)
						lokOutput.Write(lokHeader, 0, lokHeader.Length)
					End If
					Return mtdClientRun("mariadb-dump", parDbLoginSettings, "--single-transaction --routines --events " & mtdArgumentQuote(parDatabaseName), Nothing, lokOutput)
				End Using
			Catch ex As Exception
				Return ex.Message
			End Try
		End Function

		''' <summary>
		''' Loads the dump parFileExtName into database parDatabaseName (made when missing). Returns "" when
		''' done, else the error. The data and log folders of SQL Server have no counterpart here.
		''' </summary>
		Public Function mtdNetSqlDatabaseRestore(ByVal parDbLoginSettings As clsDbLoginSettings, ByVal parFileExtName As String, ByVal parDatabaseName As String, ByVal parPassword As String, ByVal parDataFolder As String, ByVal parLogFolder As String) As String
			Try
				Using lokInput As New FileStream(parFileExtName, FileMode.Open, FileAccess.Read)
					Dim lokFirstLine As String = mtdFirstLineRead(lokInput)
					If lokFirstLine.StartsWith(conDumpPasswordHeader) Then
						If lokFirstLine.Substring(conDumpPasswordHeader.Length) <> mtdPasswordHashGet(parPassword) Then
							Return "Het wachtwoord van de back-up is onjuist."
						End If
					Else
						lokInput.Position = 0
					End If
					Using lokConnection As New MySqlConnection(parDbLoginSettings.mtdConnectionStringGet(""))
						lokConnection.Open()
						Using lokCommand As New MySqlCommand("CREATE DATABASE IF NOT EXISTS " & mtdIdentifierQuote(parDatabaseName), lokConnection)
							lokCommand.ExecuteNonQuery()
						End Using
					End Using
					Return mtdClientRun("mariadb", parDbLoginSettings, "--database=" & mtdArgumentQuote(parDatabaseName), lokInput, Nothing)
				End Using
			Catch ex As Exception
				Return ex.Message
			End Try
		End Function

		''' <summary>
		''' The databases of the server of parDbLoginSettings with their size and date, the server's own
		''' databases left out.
		''' </summary>
		Public Function mtdNetSqlDatabasesGet(ByVal parDbLoginSettings As clsDbLoginSettings) As List(Of typNetSqlDatabaseInfo)
			Dim lokDatabases As New List(Of typNetSqlDatabaseInfo)
			Using lokConnection As New MySqlConnection(parDbLoginSettings.mtdConnectionStringGet(""))
				lokConnection.Open()
				Dim lokReserved As New List(Of String)
				Using lokCommand As New MySqlCommand("", lokConnection)
					For lokIndex As Integer = 0 To libDbtDatabaseServer.conDatabaseNamesReserved.Length - 1
						lokReserved.Add("@parReserved" & lokIndex)
						lokCommand.Parameters.AddWithValue("@parReserved" & lokIndex, libDbtDatabaseServer.conDatabaseNamesReserved(lokIndex))
					Next
					lokCommand.CommandText = "SELECT s.SCHEMA_NAME, COALESCE(SUM(t.DATA_LENGTH + t.INDEX_LENGTH), 0), MIN(t.CREATE_TIME) " &
						"FROM information_schema.SCHEMATA s LEFT JOIN information_schema.TABLES t ON t.TABLE_SCHEMA = s.SCHEMA_NAME " &
						"WHERE s.SCHEMA_NAME NOT IN (" & String.Join(", ", lokReserved) & ") GROUP BY s.SCHEMA_NAME"
					Using lokReader As MySqlDataReader = lokCommand.ExecuteReader()
						While lokReader.Read()
							Dim lokInfo As New typNetSqlDatabaseInfo
							lokInfo.tvrServerName = parDbLoginSettings.prpDbtSQLServerNameGet
							lokInfo.tvrDbLoginSettings = parDbLoginSettings
							lokInfo.tvrRemoteName = lokReader.GetString(0)
							lokInfo.tvrDatabaseSize = Convert.ToInt64(lokReader.GetValue(1))
							If Not lokReader.IsDBNull(2) Then lokInfo.tvrDateCreated = lokReader.GetDateTime(2)
							lokDatabases.Add(lokInfo)
						End While
					End Using
				End Using
			End Using
			Return lokDatabases
		End Function

		''' <summary>
		''' Runs a client tool of MariaDB with the login of parDbLoginSettings, feeding parInput and
		''' writing its output to parOutput. Returns "" when it ends well, else its error text.
		''' </summary>
		Private Function mtdClientRun(ByVal parTool As String, ByVal parDbLoginSettings As clsDbLoginSettings, ByVal parArguments As String, ByVal parInput As Stream, ByVal parOutput As Stream) As String
			Dim lokHost As String = ""
			Dim lokPort As Integer
			clsDbUtils.mtdServerAddressGet(parDbLoginSettings.prpDbtSQLServerNameGet, lokHost, lokPort)
			' The login goes in an option file, so it never shows on a command line.
			Dim lokOptionFile As String = Path.GetTempFileName()
			Try
				File.WriteAllText(lokOptionFile, "[client]" & vbLf & "host=" & lokHost & vbLf & "port=" & lokPort & vbLf &
					"user=" & mtdOptionQuote(parDbLoginSettings.prpSQLUserNameGet) & vbLf & "password=" & mtdOptionQuote(parDbLoginSettings.prpSQLPasswordGet) & vbLf)
				Dim lokStartInfo As New ProcessStartInfo(parTool, "--defaults-extra-file=" & mtdArgumentQuote(lokOptionFile) & " --protocol=TCP " & parArguments) With {
					.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True, .RedirectStandardError = True}
				Using lokProcess As Process = Process.Start(lokStartInfo)
					Dim lokError As Threading.Tasks.Task(Of String) = lokProcess.StandardError.ReadToEndAsync()
					Dim lokCopy As Threading.Tasks.Task = If(parOutput Is Nothing, lokProcess.StandardOutput.ReadToEndAsync(), lokProcess.StandardOutput.BaseStream.CopyToAsync(parOutput))
					If parInput IsNot Nothing Then parInput.CopyTo(lokProcess.StandardInput.BaseStream)
					lokProcess.StandardInput.Close()
					lokCopy.Wait()
					lokProcess.WaitForExit()
					If lokProcess.ExitCode <> 0 Then Return If(lokError.Result.Trim <> "", lokError.Result.Trim, parTool & " ended with " & lokProcess.ExitCode)
				End Using
				Return ""
			Finally
				File.Delete(lokOptionFile)
			End Try
		End Function

		Private Shared Function mtdFirstLineRead(ByVal parStream As Stream) As String
			Dim lokBytes As New List(Of Byte)
			Dim lokByte As Integer = parStream.ReadByte()
			While lokByte >= 0 AndAlso lokByte <> 10 AndAlso lokBytes.Count < 200
				lokBytes.Add(CByte(lokByte))
				lokByte = parStream.ReadByte()
			End While
			Return Text.Encoding.UTF8.GetString(lokBytes.ToArray)
		End Function

		Private Shared Function mtdPasswordHashGet(ByVal parPassword As String) As String
			Using lokSha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
				Return BitConverter.ToString(lokSha.ComputeHash(Text.Encoding.UTF8.GetBytes(If(parPassword, "")))).Replace("-", "")
			End Using
		End Function

		Friend Shared Function mtdIdentifierQuote(ByVal parName As String) As String
			Return "`" & parName.Replace("`", "``") & "`"
		End Function

		Private Shared Function mtdArgumentQuote(ByVal parArgument As String) As String
			Return """" & parArgument.Replace("\", "\\").Replace("""", "\""") & """"
		End Function

		Private Shared Function mtdOptionQuote(ByVal parValue As String) As String
			Return """" & If(parValue, "").Replace("\", "\\").Replace("""", "\""") & """"
		End Function

		''' <summary>
		''' True when parSqlFolderName ("SERVER\folder") names an existing folder on that server; only the
		''' folders of this machine's server can be read.
		''' </summary>
		Public Function mtdSqlFolderExist(ByVal parSqlFolderName As String, ByVal parDbLoginSettings As clsDbLoginSettings) As Boolean
			If Not clsDbUtils.mtdServerIsLocal(mtdStringServerNameGet(parSqlFolderName)) Then Return False
			Dim lokFolderName As String = mtdStringSqlFolderNameGet(parSqlFolderName)
			Return lokFolderName <> "" AndAlso Directory.Exists(lokFolderName)
		End Function

		''' <summary>
		''' Finds the provider and domain of a server name. The network can't be searched here: only this
		''' machine is found.
		''' </summary>
		Public Function mtdServerFind(ByVal parServerName As String, ByRef parProviderName As String, ByRef parDomainName As String) As Boolean
			If Not clsDbUtils.mtdServerIsLocal(mtdStringServerNameGet(parServerName)) Then Return False
			Return mtdNetDomainLocalDataGet(parProviderName, parDomainName)
		End Function

		''' <summary>
		''' Finds a share on the network. There is no network here: nothing is found.
		''' </summary>
		Public Function mtdShareFind(ByVal parServerShareName As String, ByRef parDomainName As String, ByRef parServerName As String, ByRef parServerNameSelected As String, ByRef parShareName As String) As Boolean
			Return False
		End Function

		''' <summary>
		''' The network provider and the domain (workgroup) of this computer, as the tree's path places them.
		''' </summary>
		Public Function mtdNetDomainLocalDataGet(ByRef parProviderName As String, ByRef parDomainName As String) As Boolean
			parProviderName = conNetProviderName
			parDomainName = UCase(Environment.UserDomainName)
			Return True
		End Function

#Region " Naam methoden "

		''' <summary>"\\SERVER\SHARE\MAP" or "SERVER\C:\MAP" gives "SERVER".</summary>
		Public Function mtdStringServerNameGet(ByVal parFolderName As String) As String
			Return Split(mtdStringServerCharsRemoveShared(parFolderName), "\")(0)
		End Function

		''' <summary>"\\SERVER\SHARE\MAP\" gives "SHARE\MAP\".</summary>
		Public Function mtdStringServerNameRemove(ByVal parFolderName As String) As String
			Dim lokFolderName As String = mtdStringServerCharsRemoveShared(parFolderName)
			Dim lokIndex As Integer = lokFolderName.IndexOf("\"c)
			Return If(lokIndex < 0, "", lokFolderName.Substring(lokIndex + 1))
		End Function

		''' <summary>"\\SERVER\SHARE\MAP" gives "\\SERVER\SHARE".</summary>
		Public Function mtdStringServerShareNameGet(ByVal parFolderName As String) As String
			Dim lokParts() As String = Split(mtdStringServerCharsRemoveShared(parFolderName), "\")
			Return "\\" & lokParts(0) & If(lokParts.Length > 1, "\" & lokParts(1), "")
		End Function

		''' <summary>"\\SERVER" gives "SERVER".</summary>
		Public Function mtdStringServerCharsRemove(ByVal parServerName As String) As String
			Return mtdStringServerCharsRemoveShared(parServerName)
		End Function

		Private Shared Function mtdStringServerCharsRemoveShared(ByVal parServerName As String) As String
			Return If(parServerName, "").TrimStart("\"c)
		End Function

		''' <summary>"SERVER\C:\MAP\" gives "C:\MAP\".</summary>
		Public Function mtdStringSqlFolderNameGet(ByVal parSqlFolderName As String) As String
			Return mtdStringServerNameRemove(parSqlFolderName)
		End Function

#End Region

	End Class

	Public Class clsNetMethodsClass
		Inherits clsNetMethods
	End Class

#End Region

#Region " Netwerk: root -> provider -> domein -> server -> share "

	Public Class clsNetList(Of T)
		Inherits List(Of T)
	End Class

	Public Class clsNetProviders
		Inherits clsNetList(Of clsNetProvider)
		Public Function prpNetProviderCountGet() As Integer
			Return Count
		End Function
	End Class

	Public Class clsNetServers
		Inherits clsNetList(Of clsNetServer)
		Public ReadOnly Property prpNetServerCountGet() As Integer
			Get
				Return Count
			End Get
		End Property
	End Class

	Public MustInherit Class clsNetResource
		Protected varNetResourceVb As typNetResourceVb
		Public ReadOnly Property prpNetResourceVbGet() As typNetResourceVb
			Get
				Return varNetResourceVb
			End Get
		End Property
		Friend Shared Function mtdNetResourceNew(Of T As {clsNetResource, New})(ByVal parRemoteName As String) As T
			mtdNetResourceNew = New T
			mtdNetResourceNew.varNetResourceVb.tvrRemoteName = parRemoteName
		End Function
	End Class

	''' <summary>The Windows network: the one provider of this machine.</summary>
	Public Class clsNetRoot
		Private ReadOnly varNetProviders As New clsNetProviders
		Public Function mtdNetProvidersRead() As Boolean
			varNetProviders.Clear()
			varNetProviders.Add(clsNetResource.mtdNetResourceNew(Of clsNetProvider)(clsNetMethods.conNetProviderName))
			Return varNetProviders.Count > 0
		End Function
		Public ReadOnly Property prpNetProvidersGet() As clsNetProviders
			Get
				Return varNetProviders
			End Get
		End Property
	End Class

	Public Class clsNetRootClass
		Inherits clsNetRoot
	End Class

	Public Class clsNetProvider
		Inherits clsNetResource
		Private ReadOnly varNetDomains As New clsNetList(Of clsNetDomain)
		Public Function mtdNetDomainsRead() As Boolean
			Dim lokProviderName As String = "", lokDomainName As String = ""
			varNetDomains.Clear()
			If New clsNetMethods().mtdNetDomainLocalDataGet(lokProviderName, lokDomainName) Then varNetDomains.Add(mtdNetResourceNew(Of clsNetDomain)(lokDomainName))
			Return varNetDomains.Count > 0
		End Function
		Public ReadOnly Property prpNetDomainsGet() As clsNetList(Of clsNetDomain)
			Get
				Return varNetDomains
			End Get
		End Property
	End Class

	Public Class clsNetDomain
		Inherits clsNetResource
		Private ReadOnly varNetServers As New clsNetServers
		Private ReadOnly varNetSqlServers As New clsNetList(Of clsNetSqlServer)
		Public Function mtdNetServersRead() As Boolean
			varNetServers.Clear()
			varNetServers.Add(mtdNetResourceNew(Of clsNetServer)("\\" & UCase(Environment.MachineName)))
			Return varNetServers.Count > 0
		End Function
		Public ReadOnly Property prpNetServersGet() As clsNetServers
			Get
				Return varNetServers
			End Get
		End Property
		Public Function mtdNetSqlServersRead() As Boolean
			varNetSqlServers.Clear()
			Dim lokServerName As String = New clsDbUtils().mtdSqlServerNameLocalGet()
			If lokServerName <> "" Then varNetSqlServers.Add(New clsNetSqlServer(lokServerName))
			Return varNetSqlServers.Count > 0
		End Function
		Public ReadOnly Property prpNetSqlServersGet() As clsNetList(Of clsNetSqlServer)
			Get
				Return varNetSqlServers
			End Get
		End Property
	End Class

	Public Class clsNetServer
		Inherits clsNetResource
		Private ReadOnly varNetShares As New clsNetList(Of clsNetShare)
		Public Function mtdNetSharesRead() As Boolean
			Return varNetShares.Count > 0
		End Function
		Public ReadOnly Property prpNetSharesGet() As clsNetList(Of clsNetShare)
			Get
				Return varNetShares
			End Get
		End Property
	End Class

	Public Class clsNetShare
		Inherits clsNetResource
	End Class

#End Region

#Region " SQL: server -> station -> map "

	''' <summary>A SQL server; the drives and folders of this machine's server are read from disk.</summary>
	Public Class clsNetSqlServer
		Private ReadOnly varInfo As typNetSqlServerInfoVb
		Private ReadOnly varNetSqlDrives As New clsNetList(Of clsNetSqlDrive)

		Public Sub New(ByVal parSqlServerName As String)
			varInfo.tvrSqlServerName = parSqlServerName
		End Sub

		Public ReadOnly Property prpNetSqlServerInfoVbGet() As typNetSqlServerInfoVb
			Get
				Return varInfo
			End Get
		End Property

		Public Function mtdNetSqlDrivesRead(ByVal parDbLoginSettings As clsDbLoginSettings) As Boolean
			varNetSqlDrives.Clear()
			If clsDbUtils.mtdServerIsLocal(varInfo.tvrSqlServerName) Then
				For Each lokDriveName As String In Directory.GetLogicalDrives()
					varNetSqlDrives.Add(New clsNetSqlDrive(varInfo.tvrSqlServerName, lokDriveName))
				Next
			End If
			Return varNetSqlDrives.Count > 0
		End Function

		Public ReadOnly Property prpNetSqlDrivesGet() As clsNetList(Of clsNetSqlDrive)
			Get
				Return varNetSqlDrives
			End Get
		End Property
	End Class

	Public Class clsNetSqlDrive
		Private ReadOnly varInfo As typNetSqlDriveInfoVb
		Private ReadOnly varFolderRoot As clsNetSqlFolder

		Public Sub New(ByVal parSqlServerName As String, ByVal parDriveName As String)
			varInfo.tvrNetSqlServerName = parSqlServerName.TrimEnd("\"c) & "\"
			varInfo.tvrNetSqlDriveName = parDriveName
			varFolderRoot = New clsNetSqlFolder(varInfo.tvrNetSqlServerName, parDriveName)
		End Sub

		Public ReadOnly Property prpNetSqlDriveInfoVbGet() As typNetSqlDriveInfoVb
			Get
				Return varInfo
			End Get
		End Property

		Public ReadOnly Property prpNetSqlFolderRootGet() As clsNetSqlFolder
			Get
				Return varFolderRoot
			End Get
		End Property
	End Class

	Public Class clsNetSqlFolders
		Inherits clsNetList(Of clsNetSqlFolder)
		Public ReadOnly Property prpNetSqlFolderCountGet() As Integer
			Get
				Return Count
			End Get
		End Property
	End Class

	Public Class clsNetSqlFolder
		Private ReadOnly varInfo As typNetSqlFolderInfoVb
		Private ReadOnly varNetSqlFolders As New clsNetSqlFolders

		Public Sub New(ByVal parSqlServerName As String, ByVal parFolderName As String)
			varInfo.tvrNetSqlServerName = parSqlServerName
			varInfo.tvrNetSqlFolderName = parFolderName
			varInfo.tvrNetSqlFolderNameSub = Path.GetFileName(parFolderName.TrimEnd("\"c, "/"c))
		End Sub

		Public ReadOnly Property prpNetSqlFolderInfoVbGet() As typNetSqlFolderInfoVb
			Get
				Return varInfo
			End Get
		End Property

		Public Function mtdNetSqlFoldersRead() As Boolean
			varNetSqlFolders.Clear()
			Try
				If clsDbUtils.mtdServerIsLocal(varInfo.tvrNetSqlServerName.TrimEnd("\"c)) Then
					For Each lokFolderName As String In Directory.GetDirectories(varInfo.tvrNetSqlFolderName)
						varNetSqlFolders.Add(New clsNetSqlFolder(varInfo.tvrNetSqlServerName, lokFolderName))
					Next
				End If
			Catch
				Return False
			End Try
			Return True
		End Function

		Public ReadOnly Property prpNetSqlFoldersGet() As clsNetSqlFolders
			Get
				Return varNetSqlFolders
			End Get
		End Property
	End Class

#End Region

End Namespace
