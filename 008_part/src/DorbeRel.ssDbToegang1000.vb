' DorbeRel.ssDbToegang1000: the maker's database-access library, written here from its callers (006, 008,
' 009). SQL Server does not run on this machine: the SQL side runs against MariaDB through MySqlConnector.
' A server name stands for a host ("HOST", "HOST\INSTANCE" or "HOST,PORT"); the local server (this
' machine's name, "(local)", "." or "localhost") is reached at the address in the environment variable
' BACKEND_SQL_HOST, by default this machine (127.0.0.1). Login settings are kept in the registry under
' HKEY_CURRENT_USER\Software\FendaVel\v7\SQL\<server>.
Imports DorbeRel.quavoRix
Imports Microsoft.Win32
Imports MySqlConnector

Namespace DorbeRel.ssDbToegang1000

#Region " Enumeraties "

	Public Enum enmSQLConnectType
		encSqlAutoConnectTCP = 0
	End Enum

#End Region

#Region " clsDbLoginSettings "

	''' <summary>
	''' The login of one SQL server (or the folder of a JET administration) and its place in the registry.
	''' </summary>
	Public Class clsDbLoginSettings

		Friend Const conRegistryFolderSql As String = "Software\FendaVel\v7\SQL"

		Private varDbType As enmDbType = enmDbType.encDbTypeJET
		Private varSQLServerName As String = ""
		Private varJETFolder As String = ""
		Private varSQLUserName As String = ""
		Private varSQLPassword As String = ""
		Private varSQLConnectType As enmSQLConnectType = enmSQLConnectType.encSqlAutoConnectTCP

		Public ReadOnly Property prpDbTypeGet() As enmDbType
			Get
				Return varDbType
			End Get
		End Property
		Public WriteOnly Property prpDbTypeSet() As enmDbType
			Set(ByVal value As enmDbType)
				varDbType = value
			End Set
		End Property

		Public ReadOnly Property prpDbtSQLServerNameGet() As String
			Get
				Return varSQLServerName
			End Get
		End Property
		Public WriteOnly Property prpDbtSQLServerNameSet() As String
			Set(ByVal value As String)
				varSQLServerName = value
			End Set
		End Property

		Public ReadOnly Property prpJETFolderGet() As String
			Get
				Return varJETFolder
			End Get
		End Property
		Public WriteOnly Property prpJETFolderSet() As String
			Set(ByVal value As String)
				varJETFolder = value
			End Set
		End Property

		Friend ReadOnly Property prpSQLUserNameGet() As String
			Get
				Return varSQLUserName
			End Get
		End Property

		Friend ReadOnly Property prpSQLPasswordGet() As String
			Get
				Return varSQLPassword
			End Get
		End Property

		''' <summary>
		''' Makes these settings a SQL login of the given server.
		''' </summary>
		Public Sub mtdInitializeSQL(ByVal parServerName As String, ByVal parConnectType As enmSQLConnectType, ByVal parUserName As String, ByVal parPassword As String)
			varDbType = enmDbType.encDbTypeSQL
			varSQLServerName = parServerName
			varSQLConnectType = parConnectType
			varSQLUserName = parUserName
			varSQLPassword = parPassword
		End Sub

		''' <summary>
		''' Reads the login of parServerName from the registry. False when none is stored; the settings
		''' then stay as they were.
		''' </summary>
		Public Function mtdDbSQLLoginSettingsFromRegistryReadNET(ByVal parServerName As String) As Boolean
			If String.IsNullOrEmpty(parServerName) Then Return False
			Using lokKey As RegistryKey = Registry.CurrentUser.OpenSubKey(mtdRegistryFolderGet(parServerName))
				If lokKey Is Nothing OrElse lokKey.GetValue("UserName") Is Nothing Then Return False
				mtdInitializeSQL(parServerName, CType(CInt(lokKey.GetValue("ConnectType", 0)), enmSQLConnectType), CStr(lokKey.GetValue("UserName", "")), CStr(lokKey.GetValue("Password", "")))
			End Using
			Return True
		End Function

		''' <summary>
		''' Reads the login of the server set in these settings or, when none is set, of the server whose
		''' login was written last.
		''' </summary>
		Public Function mtdDbSQLLoginSettingsFromRegistryRead(ByVal parNetMethods As DorbeRel.ssNetwerk1000.clsNetMethods) As Boolean
			Dim lokServerName As String = varSQLServerName
			If lokServerName = "" Then
				lokServerName = CStr(Registry.CurrentUser.OpenSubKey(conRegistryFolderSql)?.GetValue("Server", ""))
			End If
			Return mtdDbSQLLoginSettingsFromRegistryReadNET(lokServerName)
		End Function

		''' <summary>
		''' Sets the login of parServerName and writes it to the registry; that server becomes the one
		''' read by mtdDbSQLLoginSettingsFromRegistryRead.
		''' </summary>
		Public Sub mtdDbSQLLoginSettingsSetAndWriteNET(ByVal parUserName As String, ByVal parPassword As String, ByVal parServerName As String)
			mtdInitializeSQL(parServerName, varSQLConnectType, parUserName, parPassword)
			Using lokKey As RegistryKey = Registry.CurrentUser.CreateSubKey(mtdRegistryFolderGet(parServerName))
				lokKey.SetValue("UserName", parUserName)
				lokKey.SetValue("Password", parPassword)
				lokKey.SetValue("ConnectType", CInt(varSQLConnectType))
			End Using
			Using lokKey As RegistryKey = Registry.CurrentUser.CreateSubKey(conRegistryFolderSql)
				lokKey.SetValue("Server", parServerName)
			End Using
		End Sub

		Private Shared Function mtdRegistryFolderGet(ByVal parServerName As String) As String
			Return conRegistryFolderSql & "\" & UCase(parServerName).Replace("\", "$")
		End Function

		''' <summary>
		''' The connection string of this login; parDatabase may be "".
		''' </summary>
		Friend Function mtdConnectionStringGet(ByVal parDatabase As String) As String
			Return clsDbUtils.mtdConnectionStringGet(varSQLServerName, varSQLUserName, varSQLPassword, parDatabase)
		End Function

	End Class

	Public Class clsDbLoginSettingsClass
		Inherits clsDbLoginSettings
	End Class

#End Region

#Region " clsDbUtils "

	''' <summary>
	''' Server-wide tasks: the local server's name, the suite's own account and the rights of a login.
	''' </summary>
	Public Class clsDbUtils

		''' <summary>Name of the suite's own SQL account.</summary>
		Friend Const conFendaVelAccount As String = "fendavel"

		''' <summary>
		''' The name of the SQL server of this machine, "" when none answers.
		''' </summary>
		Public Function mtdSqlServerNameLocalGet() As String
			Dim lokServerName As String = UCase(Environment.MachineName)
			If DorbeRel.ssNetwerk1000.clsNetMethods.mtdNetSqlServerReachable(lokServerName) Then Return lokServerName
			Return ""
		End Function

		''' <summary>
		''' Creates the suite's account on parServerName with the login of the user of this machine (the
		''' local server only) and writes its login settings. False when that is not possible.
		''' </summary>
		Public Function mtdCreateFendaVelAccount(ByVal parServerName As String) As Boolean
			If Not mtdServerIsLocal(parServerName) Then Return False
			Return mtdCreateFendaVelAccountWithConnection(parServerName, "Server=" & mtdSocketGet() & ";Protocol=Unix;User ID=" & Environment.UserName)
		End Function

		''' <summary>
		''' Creates the suite's account on parServerName with the given administrator login and writes its
		''' login settings.
		''' </summary>
		Public Function mtdCreateFendaVelAccountWithAccount(ByVal parServerName As String, ByVal parUserName As String, ByVal parPassword As String) As Boolean
			Return mtdCreateFendaVelAccountWithConnection(parServerName, mtdConnectionStringGet(parServerName, parUserName, parPassword, ""))
		End Function

		Private Function mtdCreateFendaVelAccountWithConnection(ByVal parServerName As String, ByVal parConnectionString As String) As Boolean
			Dim lokPassword As String = Guid.NewGuid.ToString("N")
			Try
				Using lokConnection As New MySqlConnection(parConnectionString)
					lokConnection.Open()
					For Each lokSql As String In New String() {
						"CREATE USER IF NOT EXISTS @parUser@'%' IDENTIFIED BY @parPassword",
						"ALTER USER @parUser@'%' IDENTIFIED BY @parPassword",
						"GRANT SELECT, INSERT, UPDATE, DELETE, CREATE, DROP, ALTER, INDEX, REFERENCES, CREATE TEMPORARY TABLES, LOCK TABLES, CREATE VIEW, SHOW VIEW, CREATE ROUTINE, ALTER ROUTINE, EXECUTE, TRIGGER, EVENT, SHOW DATABASES ON *.* TO @parUser@'%'"}
						Using lokCommand As New MySqlCommand(lokSql, lokConnection)
							lokCommand.Parameters.AddWithValue("@parUser", conFendaVelAccount)
							lokCommand.Parameters.AddWithValue("@parPassword", lokPassword)
							lokCommand.ExecuteNonQuery()
						End Using
					Next
				End Using
			Catch
				Return False
			End Try
			Dim lokSettings As New clsDbLoginSettings
			lokSettings.mtdDbSQLLoginSettingsSetAndWriteNET(conFendaVelAccount, lokPassword, parServerName)
			Return True
		End Function

		''' <summary>
		''' True when the login may create databases on the server.
		''' </summary>
		Public Function mtdUserIsServerDbCreator(ByVal parServerName As String, ByVal parUserName As String, ByVal parPassword As String) As Boolean
			Try
				Using lokConnection As New MySqlConnection(mtdConnectionStringGet(parServerName, parUserName, parPassword, ""))
					lokConnection.Open()
					Using lokCommand As New MySqlCommand("SELECT COUNT(*) FROM information_schema.USER_PRIVILEGES WHERE PRIVILEGE_TYPE = @parPrivilege AND GRANTEE = CONCAT('''', SUBSTRING_INDEX(CURRENT_USER(), '@', 1), '''@''', SUBSTRING_INDEX(CURRENT_USER(), '@', -1), '''')", lokConnection)
						lokCommand.Parameters.AddWithValue("@parPrivilege", "CREATE")
						Return CInt(lokCommand.ExecuteScalar()) > 0
					End Using
				End Using
			Catch
				Return False
			End Try
		End Function

		''' <summary>
		''' True for a name of this machine's server.
		''' </summary>
		Friend Shared Function mtdServerIsLocal(ByVal parServerName As String) As Boolean
			Dim lokHost As String = UCase(Split(Split(If(parServerName, ""), "\")(0), ",")(0).Trim)
			Return lokHost = UCase(Environment.MachineName) OrElse lokHost = "(LOCAL)" OrElse lokHost = "." OrElse lokHost = "LOCALHOST" OrElse lokHost = mtdLocalHostGet()
		End Function

		Friend Shared Function mtdLocalHostGet() As String
			Dim lokHost As String = Environment.GetEnvironmentVariable("BACKEND_SQL_HOST")
			Return If(String.IsNullOrEmpty(lokHost), "127.0.0.1", lokHost)
		End Function

		Private Shared Function mtdSocketGet() As String
			Return If(IO.File.Exists("/run/mysqld/mysqld.sock"), "/run/mysqld/mysqld.sock", "/var/run/mysqld/mysqld.sock")
		End Function

		''' <summary>
		''' Host and port of a server name: "HOST\INSTANCE" uses HOST, "HOST,PORT" that port (3306 else).
		''' </summary>
		Friend Shared Sub mtdServerAddressGet(ByVal parServerName As String, ByRef parHost As String, ByRef parPort As Integer)
			Dim lokParts() As String = Split(Split(If(parServerName, ""), "\")(0), ",")
			parHost = If(mtdServerIsLocal(parServerName), mtdLocalHostGet(), lokParts(0).Trim)
			parPort = 3306
			If lokParts.Length > 1 Then Integer.TryParse(lokParts(1), parPort)
		End Sub

		Friend Shared Function mtdConnectionStringGet(ByVal parServerName As String, ByVal parUserName As String, ByVal parPassword As String, ByVal parDatabase As String) As String
			Dim lokHost As String = ""
			Dim lokPort As Integer
			mtdServerAddressGet(parServerName, lokHost, lokPort)
			Dim lokBuilder As New MySqlConnectionStringBuilder With {
				.Server = lokHost, .Port = CUInt(lokPort), .UserID = parUserName, .Password = parPassword,
				.Database = parDatabase, .ConnectionTimeout = 5, .SslMode = MySqlSslMode.None, .Pooling = False}
			Return lokBuilder.ConnectionString
		End Function

	End Class

	Public Class clsDbUtilsClass
		Inherits clsDbUtils
	End Class

#End Region

#Region " libDbtDatabaseServer "

	''' <summary>
	''' The naming rules of a database on the server.
	''' </summary>
	Public Class libDbtDatabaseServer

		Friend Shared ReadOnly conDatabaseNamesReserved() As String = {"master", "model", "msdb", "tempdb", "mysql", "information_schema", "performance_schema", "sys"}
		Private Const conDatabaseNameCharsInvalid As String = "/\.:*?""<>|'`[];,"
		Private Const conDatabaseNameLengthMax As Integer = 64

		''' <summary>
		''' Throws an exception whose message says why parDatabaseName can't be a database name.
		''' </summary>
		Public Sub mtdCheckGeldigheidDatabasenaam(ByVal parDatabaseName As String)
			If Trim(parDatabaseName) = "" Then
				Throw New ArgumentException("De databasenaam mag niet leeg zijn.")
			End If
			If parDatabaseName.Length > conDatabaseNameLengthMax Then
				Throw New ArgumentException("De databasenaam mag niet langer zijn dan " & conDatabaseNameLengthMax & " tekens.")
			End If
			If parDatabaseName.IndexOfAny(conDatabaseNameCharsInvalid.ToCharArray) >= 0 Then
				Throw New ArgumentException("De databasenaam mag geen van deze tekens bevatten: " & conDatabaseNameCharsInvalid)
			End If
			If Array.IndexOf(conDatabaseNamesReserved, LCase(parDatabaseName)) >= 0 Then
				Throw New ArgumentException("De databasenaam '" & parDatabaseName & "' is gereserveerd.")
			End If
		End Sub

	End Class

#End Region

End Namespace
