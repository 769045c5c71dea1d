' Runs backup and restore of administrations behind a modal backup form, and exposes that work to
' COM. A caller hands in settings through mtdBupDataLetCom or prpBupDataSet, then mtdBupFormOpen
' shows frmBackup, which receives this object and calls back into the Friend methods. Making a
' backup calls mtdBupBackupToTempFile first (optional SQL dumps, zipping into the temp folder,
' preparing a clsFrkWrite) and mtdBupWrite after it. Restoring calls
' mtdBupTerugzettenVanBronNaarTempFile and then mtdBupUnZipNaarDoelFolder. The zip and file-series
' helpers share one temp folder manager, their progress events are raised again as this class's
' events, and results come back through prpBupDataGet and prpBupDataExtraGet.
Option Strict On
Option Explicit On

Imports DorbeRel.ssDbToegang1000
Imports DorbeRel.ssNetwerk1000
Imports System.IO
Imports System.Security.AccessControl
Imports System.Runtime.InteropServices

''' <summary>
''' ComClass takes its class and interface ids from the two constants below, so changing either
''' gives the class a different COM identity, and clients bound to the old ids no longer find it.
''' </summary>
<ComClass(clsBupObject.conBupIdClass, clsBupObject.conBupIdInterface)> _
Public Class clsBupObject

  'Interface (voor COM)
  '...................................................
  Friend Const conBupIdClass As String = "98C7CA1D-99B3-407F-B94A-4024C4A6A951"
  Friend Const conBupIdInterface As String = "941995F2-6247-4440-A7DA-8920BB242197"

  ' Events genereren, voor b.v. COM toegang. ComClass genereert de COM-events op basis van de events van de klassemodule.
  Public Event evtBupZipMajorStatusPercentage(ByVal parZipPercentage As Integer)
  ''' <summary>
  ''' The zip events are raised again without the cancel flag, so a listener on these two events
  ''' cannot stop the zipping.
  ''' </summary>
  Public Event evtBupZipMinorStatusPercentage(ByVal parZipItemName As String, ByVal parZipPercentage As Integer)
  ''' <summary>
  ''' Carries both percentages from clsFrkWrite's progress event; the source and target names and
  ''' the cancel flag are dropped.
  ''' </summary>
  Public Event evtBupFileReeksWriteStatusPercentage(ByVal parBupFrkPercentageMajor As Integer, ByVal parBupFrkPercentageMinor As Integer)
  ''' <summary>
  ''' The cancel flag is passed ByRef right through, so a listener that sets it to True changes the
  ''' argument seen by the clsFrkRead handler.
  ''' </summary>
  Public Event evtFrkReadProgress(ByVal parFrkSrcFolderFileExtName As String, ByVal parFrkTrgFolderFileExtName As String, ByVal parFrkPercentageMajor As Integer, ByVal parFrkPercentageMinor As Integer, ByRef parFrkReadCancel As Boolean)
  ''' <summary>
  ''' The unzip events are Friend, so they stay out of the COM interface, but they still pass the
  ''' cancel flag ByRef.
  ''' </summary>
  Friend Event evtZupMajorStatus(ByVal parZupFolderFileExtName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Boolean)
  Friend Event evtZupMinorStatus(ByVal parZupFileExtName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Boolean)
  ''' <summary>
  ''' Raised once per SQL dump, with the dump's file name, just before that database is restored.
  ''' </summary>
  Public Event evtVoortgangRestoren(ByVal parAdmReadFileExtName As String)

  'Types, constantes etc.
  '...................................................
  Friend Const conBupPrgVersionNumber As Byte = 2
  ''' <summary>
  ''' mtdBupFormOpen presets the result to Cancelled, so the other values come only from code that
  ''' runs while the form is open.
  ''' </summary>
  Public Enum enmBupResult As Short
    encBupResultOk
    encBupResultCancelled
    encBupResultError
  End Enum

  ''' <summary>
  ''' Pack and the BStr string fields fix the layout that COM callers see, and the field order is
  ''' that layout, so reordering fields changes it.
  ''' </summary>
  <StructLayout(LayoutKind.Sequential, Pack:=4)> _
  Public Structure vtpBupData
    <MarshalAs(UnmanagedType.BStr)> Dim vtvBupDataFolderAdmi As String
    <MarshalAs(UnmanagedType.BStr)> Dim vtvBupDataAdministratieNaam As String
    <MarshalAs(UnmanagedType.BStr)> Dim vtvBupDataDoelFolderAdmi As String
    <MarshalAs(UnmanagedType.BStr)> Dim vtvBupDataStartFase As String
    Dim vtvBupDataFolderSelectedType As usrTvwFolder.enmTvwFolderSelectedType
    Dim vtvBupDataSqlSupport As usrTvwFolder.enmTvwSqlSupport
    Dim vtvBupDataAdmFile As Boolean
    ''' <summary>
    ''' Never left Nothing once set through mtdBupDataLetCom or prpBupDataSet, which put a fresh
    ''' clsDbLoginSettingsClass in its place.
    ''' </summary>
    Dim vtvBupDbLoginSettings As clsDbLoginSettings
  End Structure

  ''' <summary>
  ''' Working state for making a backup; it is passed ByRef, so the methods here write paths, the
  ''' writer and error text back into the caller's copy.
  ''' </summary>
  Public Structure vtpBupDataInternMaken
    Dim vtvBupMakenWachtwoord As String
    Dim vtvBupMakenDoelFolder As String
    Dim vtvBupMakenBupsInBupFolderAanwezig As Boolean
    Dim vtvBupMakenBronFolder As String
    Dim vtvBupMakenFolderFileExtNameSqlTempFile As String ' backup van alleen de database van 1 administratie naar een nieuw bestand naar de lokale map leggen
    Dim vtvBupKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup
    Dim vtvBupMakenBackupName As String
    ''' <summary>
    ''' After mtdBupSqlDbToSqlFile, index i holds the dump made for entry i of
    ''' vtvBupMakenFolderFileExtNameAdmiesToZip.
    ''' </summary>
    Dim vtvBupMakenFileExtNameSqlTempFile() As String ' de tijdelijke sql-backup file naam
    Dim vtvBupMakenFolderFileExtNameAdmiesToZip() As String ' te zippen folders of nieuwe files (voor sql)
    ''' <summary>
    ''' Filled by mtdBupZip with the zip files made in the temp folder; these are deleted after
    ''' writing, or on failure.
    ''' </summary>
    Dim vtvBupMakenZipFolderFileExtArray() As String  ' zip files incl folder etc
    Dim vtvBupMakenDeleteFolderFileExtArray() As String
    Dim vtvBupMakenFrkWrite As clsFrkWrite
    ''' <summary>
    ''' Each failure path overwrites it with a single line starting with "- "; nothing in this class
    ''' appends to it.
    ''' </summary>
    Dim vtvBupMakenBackUpFoutBericht As String 'foutmeldingen bij het backuppen
    Dim vtvBupMakenDriveLetter As String
    Dim vtvBupMakenAdministratieNaam As String
    Dim vtvBupMakenDeleteSorteerKolom As clsLvwFileSort.enmLvwFileKolom
    Dim vtvBupMakenDeleteSorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode
  End Structure

  ''' <summary>
  ''' Working state for a restore, filled partly by the form and partly by the restore methods here.
  ''' </summary>
  Public Structure vtpBupDataInternTerugZetten
    Dim vtvBupTerugzettenWachtwoord As String
    Dim vtvBupTerugzettenBackupFolderFileExtName As String 'gevuld bij terugzetten
    Dim vtvBupTerugzettenBackupName As String
    Dim vtvBupTerugzettenFrkRead As clsFrkRead
    Dim vtvBupTerugzettenSourceFileType As clsFrkSupport.enmFrkFileType
    ''' <summary>
    ''' When True, mtdBupTerugzettenVanBronNaarTempFile reuses the reader already stored here, and
    ''' prpBupDataExtraGet reports the restored target.
    ''' </summary>
    Dim vtvBupTerugzettenBupBevat1Admi As Boolean   'is true indien de backup maar 1 admi bevat
    Dim vtvBupTerugzettenBronSorteerKolom As clsLvwFileSort.enmLvwFileKolom 'bij het sorteren van lvwBron
    Dim vtvBupTerugzettenBronSorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode  'bij het sorteren van lvwBron 
    Dim vtvBupTerugzettenBronSortOrder As System.Windows.Forms.SortOrder  'bij het sorteren van lvwBron 
    Dim vtvBupTerugzettenBronFolderName As String   'in de map (folder) bevinden zich meerdere administratie-bestanden
    Dim vtvBupTerugzettenDoelFolderName As String 'gevuld bij terugzetten
    ''' <summary>
    ''' Set by mtdBupUnZipNaarDoelFolder only when exactly one file came out of the zips.
    ''' </summary>
    Dim vtvBupTerugzettenDoelFolderFileExtName As String
    Dim vtvBupTerugzettenAdmiFileExtArray() As String
    Dim vtvBupTerugzettenZipFolderFileExtArray() As String
    Dim vtvBupTerugzettenDbLoginSettings As clsDbLoginSettings
    Dim vtvBupTerugzettenDoelDriveLetter As String 'gevuld bij terugzetten
    Dim vtvBupTerugzettenFolderFileExtToZupPrevious As String 'gevuld bij terugzetten
  End Structure

  ''' <summary>
  ''' Marshaled to COM the same way as vtpBupData and returned by prpBupDataExtraGet.
  ''' </summary>
  <StructLayout(LayoutKind.Sequential, Pack:=4)> _
  Public Structure vtpBupDataExtra
    Dim vtvBupDataExtraResult As enmBupResult
    <MarshalAs(UnmanagedType.BStr)> Dim vtvBupDataExtraErrMsg As String
    <MarshalAs(UnmanagedType.BStr)> Dim vtvBupDataExtraTerugGezetteDoelFolderFileExtName As String
    Dim vtvBupDataExtraTerugZettenDbLoginSettings As clsDbLoginSettings
  End Structure

  ' Variabelen
  '...................................................
  Dim WithEvents varBupForm As frmBackup
  ''' <summary>
  ''' True from the form's load event until its closed event, and used to stop a second open and to
  ''' skip closing a form that is not shown.
  ''' </summary>
  Dim varBupFormLoaded As Boolean = False
  Dim varBupBackupFolder As String
  Dim varBupDataFolderAdmi As String
  ''' <summary>
  ''' Because these are WithEvents, assigning a new instance moves the event forwarding below over
  ''' to that instance.
  ''' </summary>
  Dim WithEvents varFrkWrite As clsFrkWrite
  Dim WithEvents varFrkRead As clsFrkRead
  ''' <summary>
  ''' One temp folder for SQL dumps, zip files and extracted dumps, so all steps of a run find each
  ''' other's files.
  ''' </summary>
  Dim varTempFolderManager As clsTempFolderManager
  Dim WithEvents varZipFile As clsZipFile

  ' Routines
  '...................................................
  Public Sub mtdBupDataLetCom(ByRef parBupData As vtpBupData)
    ' COM callers use this Sub because prpBupDataSet is hidden from COM; both routes replace
    ' missing login settings, so later SQL calls get an object.
    varBupData = parBupData
    'Sql database?
    If varBupData.vtvBupDbLoginSettings Is Nothing Then
      varBupData.vtvBupDbLoginSettings = New clsDbLoginSettingsClass()
    End If
  End Sub
  ''' <summary>
  ''' The .NET route for the same assignment as mtdBupDataLetCom.
  ''' </summary>
  <ComVisible(False)> _
  Public WriteOnly Property prpBupDataSet() As vtpBupData
    Set(ByVal Value As vtpBupData)
      varBupData = Value
      'Sql database?
      If varBupData.vtvBupDbLoginSettings Is Nothing Then
        varBupData.vtvBupDbLoginSettings = New clsDbLoginSettingsClass()
      End If
    End Set
  End Property

  ''' <summary>
  ''' Shows frmBackup modally and hands it this object, so that the form can call the backup and
  ''' restore methods; it does nothing while a form is already loaded.
  ''' </summary>
  Public Sub mtdBupFormOpen()
    If varBupFormLoaded = False Then
      varBupForm = New frmBackup
      With varBupForm
        'In de variable varBupData zitten geen bruikbare gegevens. Deze gegevens altijd overnemen.
        'Indien er echter fouten optreden dan de variabele varBupData pas later (bij het maken van een backup) controleren.
        .mtdBupDataOvernemen()
        .prpBupObjectSet = Me
        ' Preset so that a dialog closed without any action reports Cancelled through
        ' prpBupDataExtraGet.
        varBupDataExtra.vtvBupDataExtraResult = enmBupResult.encBupResultCancelled
        ' ShowDialog blocks until the form closes, and the form's load event sets varBupFormLoaded
        ' in the meantime.
        .ShowDialog()
      End With
    End If
  End Sub
  Private Sub varBupForm_evtFormLoad() Handles varBupForm.evtFormLoad
    varBupFormLoaded = True
  End Sub
  ''' <summary>
  ''' Closes the form only while it is loaded; the closed handler then clears the flag.
  ''' </summary>
  Public Sub mtdBupFormClose()
    If varBupFormLoaded = True Then
      varBupForm.Close()
    End If
  End Sub
  ''' <summary>
  ''' Runs for every way the form closes, so the flag cannot stay True after the form is gone.
  ''' </summary>
  Private Sub varBupForm_evtFormClosed() Handles varBupForm.evtFormClosed
    'Wordt ook aangeroepen wanneer op het kruisje rechtsboven in het scherm wordt geklikt 
    varBupFormLoaded = False
  End Sub

  Public ReadOnly Property prpBupDataGet() As vtpBupData
    Get
      Return varBupData
    End Get
  End Property
  ''' <summary>
  ''' Reads the form's restore state, so varBupForm must exist first, which means mtdBupFormOpen has
  ''' been called. Example: a backup with one administration restored to target X returns X and that
  ''' run's login settings; otherwise it returns "" and Nothing.
  ''' </summary>
  Public ReadOnly Property prpBupDataExtraGet() As vtpBupDataExtra
    Get
      With varBupForm.prpBupDataInternTerugZetten
        If .vtvBupTerugzettenBupBevat1Admi Then
          varBupDataExtra.vtvBupDataExtraTerugGezetteDoelFolderFileExtName = .vtvBupTerugzettenDoelFolderFileExtName
          varBupDataExtra.vtvBupDataExtraTerugZettenDbLoginSettings = .vtvBupTerugzettenDbLoginSettings
        Else
          varBupDataExtra.vtvBupDataExtraTerugGezetteDoelFolderFileExtName = ""
          varBupDataExtra.vtvBupDataExtraTerugZettenDbLoginSettings = Nothing
        End If
      End With
      Return varBupDataExtra
    End Get
  End Property

  ''' <summary>
  ''' Reads the stored backup folder from the current user's registry hive, passing the user's
  ''' desktop folder as the default argument.
  ''' </summary>
  Friend Function mtdBupDataReadBackupMapFromRegistry() As String
    'in registry "Software\FendaVel\v7\Folder\BackupBup\Folder"
    Return clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encCUR_USER, _
                                              "Software\FendaVel\v7\", _
                                              "Folder\BackupBup\", _
                                              "Folder", _
                                              Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
  End Function
  ''' <summary>
  ''' Writes the same registry value that mtdBupDataReadBackupMapFromRegistry reads.
  ''' </summary>
  Friend Sub mtdBupDataWriteBackupMapToRegistry(ByVal parBackupMap As String)
    clsMtdRegistry.mtdRegistryValueSet(clsMtdRegistry.enmBaseRegistryKey.encCUR_USER, _
                                       "Software\FendaVel\v7\", _
                                       "Folder\BackupBup\", _
                                       "Folder", _
                                       parBackupMap)
  End Sub

  'Van usrBupF0MakenOfTerugZetten naar clsBupObject overgezet
  Friend Sub mtdBupBackupToTempFile(ByRef parBupDataInternMaken As vtpBupDataInternMaken, ByRef parPhsVerder As Boolean)
    ' First step of making a backup: dumps SQL databases when needed, zips the sources into the
    ' temp folder and prepares a clsFrkWrite. parPhsVerder is only ever set to True here, so on
    ' any failure the caller's value stays unchanged and the error text tells what went wrong.
    Dim lvlLocalSqlBackup As Boolean
    Dim lvlDelete As String
    Dim lvlFrkWriteDelete As Boolean
    Dim lvlFrkFileType As clsFrkSupport.enmFrkFileType
    Dim lvlFrkWriteInfo As clsFrkWrite.enmFrkWriteInfo
    Dim lvlFolderFileExtNameSqlTempFile As String = ""

    'Backuparray vullen, welke folders moeten worden opgenomen in de backup
    '------------------------------------------------
    Select Case varBupData.vtvBupDataFolderSelectedType
      ' A folder source zips the administration files as they are, so no dump step is needed.
      Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
        lvlLocalSqlBackup = False

      Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
        lvlLocalSqlBackup = True
        ' Returns "" when every database was dumped, otherwise the error text of the first
        ' failure.
        lvlFolderFileExtNameSqlTempFile = mtdBupSqlDbToSqlFile(parBupDataInternMaken)

    End Select

    ' The folder case never sets the variable, so "" means go on for both folder sources and dumps
    ' that succeeded.
    If lvlFolderFileExtNameSqlTempFile = "" Then ' Zonder fouten naar een sql-file kon worden gebackupt
      'Zippen van backup-directory
      '------------------------------------------------
      If varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
        ' For SQL the dump files are zipped; for a folder the administration paths themselves. In
        ' both cases the zip paths come back in vtvBupMakenZipFolderFileExtArray.
        lvlFrkWriteDelete = mtdBupZip(parBupDataInternMaken.vtvBupMakenFileExtNameSqlTempFile, _
                                      parBupDataInternMaken.vtvBupMakenWachtwoord, _
                                      parBupDataInternMaken.vtvBupMakenZipFolderFileExtArray)
      Else
        lvlFrkWriteDelete = mtdBupZip(parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip, _
                                      parBupDataInternMaken.vtvBupMakenWachtwoord, _
                                      parBupDataInternMaken.vtvBupMakenZipFolderFileExtArray)
      End If

      'Sql-bestand deleten
      If lvlLocalSqlBackup Then
        'sql-backup nu deleten
        For Each lvlDelete In parBupDataInternMaken.vtvBupMakenFileExtNameSqlTempFile
          ' The dumps are removed whether or not the zipping worked, because only the zips are
          ' needed from here on.
          clsMtdFile.mtdFileDelete(lvlDelete)
        Next
      End If

      'Let op een false betekent ook ECHT false!
      If lvlFrkWriteDelete = False Then
        ' Only the False case stops here; the zips that were made are removed at the end of the
        ' method.
        parBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "- Het comprimeren van de gegevens is niet gelukt."
      Else
        '================
        'Backup schrijven
        '================
        'Backupfile vullen
        varFrkWrite = New clsFrkWrite
        ' The same writer sits in the structure for mtdBupWrite and in varFrkWrite, so its write
        ' progress is forwarded as evtBupFileReeksWriteStatusPercentage.
        parBupDataInternMaken.vtvBupMakenFrkWrite = varFrkWrite
        If varBupData.vtvBupDataFolderSelectedType = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
          ' The file type stored in the backup records whether it holds SQL dumps or folder files.
          lvlFrkFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpSql
        Else
          lvlFrkFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeBackUpAccess
        End If

        ' Sets the source side: password, the zips to store, the file type and the program
        ' version.
        If parBupDataInternMaken.vtvBupMakenFrkWrite.mtdFrkSrcFileInfoSet(parBupDataInternMaken.vtvBupMakenWachtwoord, _
                                                                          Nothing, _
                                                                          Nothing, _
                                                                          parBupDataInternMaken.vtvBupMakenZipFolderFileExtArray, _
                                                                          lvlFrkFileType, _
                                                                          conBupPrgVersionNumber) = False Then
          parBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "- Het instellen van de back-up gegevens (1) is niet gelukt"
        Else
          'Verplaats de backup file naar doelfolder (removable media in ieder geval. bij backup naar directory wordt (onveilig) direct de file weggeschreven)
          lvlFrkWriteInfo = parBupDataInternMaken.vtvBupMakenFrkWrite.mtdFrkTrgFileInfoSet(clsMtdFile.mtdFileNamePostFixDelete(parBupDataInternMaken.vtvBupMakenDoelFolder & parBupDataInternMaken.vtvBupMakenBackupName, " Bestand 1 van 1 "), _
                                                                                           Nothing, _
                                                                                           "FendaVel V8 Back-up")

          ' The enum value decides whether the run goes on to mtdBupWrite, and which error text is
          ' set.
          Select Case lvlFrkWriteInfo
            Case clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot
              ' With earlier backups in the backup folder, too little space is not treated as an
              ' error; the caller is told to go on.
              If parBupDataInternMaken.vtvBupMakenBupsInBupFolderAanwezig = True Then
                ' niet erg, herbruik backup-folder
                parPhsVerder = True
                ' Leaving here skips the final delete, so the temp zips stay on disk for
                ' mtdBupWrite.
                Exit Sub
              Else
                parBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "- De disk in drive " & parBupDataInternMaken.vtvBupMakenDriveLetter & " bevat momenteel te weinig vrije ruimte."
              End If
            ' This range test depends on the order of enmFrkWriteInfo: every value at or above
            ' encFrkWriteInfoErrorFileFitNot counts as a written backup. Reordering that enum
            ' changes which results count as success. The insufficient-space case above is tested
            ' first, so it wins if its value also falls in this range.
            Case Is >= clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot
              'Backup geschreven
              parPhsVerder = True
              ' Also skips the final delete, keeping the zips for mtdBupWrite, which removes them
              ' after writing.
              Exit Sub
            ' Sets the same error text as Case Else, but also shows the user a message about free
            ' space or a read-only disc.
            Case clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorTrgNrOfDisks 'Er passen niet alle gegevens op 1 CD-write. Eindeloopconditie gevonden
              parBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "- Het instellen van de back-up gegevens (2) is niet gelukt"
              MsgBox( _
                "Drive " & parBupDataInternMaken.vtvBupMakenDriveLetter & " bevat onvoldoende vrije ruimte." & vbNewLine & _
                "Mogelijk betreft het een niet beschrijfbare CD.", _
                MsgBoxStyle.Information, _
                "FendaVel")

            ' Any other value counts as a failed setup of the backup file.
            Case Else
              parBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "- Het instellen van de back-up gegevens (2) is niet gelukt"
          End Select
        End If
      End If
    End If
    ' Reached only on failure paths, including a failed SQL dump, so the temp zips are removed
    ' here and not left behind.
    clsMtdFile.mtdFileDelete(parBupDataInternMaken.vtvBupMakenZipFolderFileExtArray)
  End Sub

  ''' <summary>
  ''' Dumps each selected database into the temp folder. Example: entry "C:\Data\Admi1" becomes
  ''' "Admi1", and with temp folder "T:\tmp\" the dump goes to "T:\tmp\Admi1.sql". It stops at the
  ''' first failure, shows a message and returns its text.
  ''' </summary>
  Private Function mtdBupSqlDbToSqlFile(ByRef parBupDataInternMaken As vtpBupDataInternMaken) As String

    Dim lvLFileExtNameSqlTempFile As String
    Dim lvlCounter As Integer
    Dim lvlBackupResult As String


    ' Sized to match the administration list, so index i of both arrays refers to the same
    ' database; entries after a failure stay Nothing.
    ReDim parBupDataInternMaken.vtvBupMakenFileExtNameSqlTempFile(UBound(parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip))

    For lvlCounter = LBound(parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip) To UBound(parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip)
      ' Overwrites the caller's entry with the text after the last "\", so after this call that
      ' array holds database names, not paths.
      parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip(lvlCounter) = Mid$(parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip(lvlCounter), InStrRev(parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip(lvlCounter), "\") + 1)
      lvLFileExtNameSqlTempFile = varTempFolderManager.prpTempFolder & parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip(lvlCounter) & ".sql"

      ' An empty result means success; any other text is the error reported by the backup call.
      lvlBackupResult = varNetMethods.mtdNetSqlDatabaseBackup(varBupData.vtvBupDbLoginSettings, parBupDataInternMaken.vtvBupMakenFolderFileExtNameAdmiesToZip(lvlCounter), lvLFileExtNameSqlTempFile, parBupDataInternMaken.vtvBupMakenWachtwoord)

      If lvlBackupResult <> "" Then
        MsgBox("Er is een fout opgetreden bij het backuppen van de Sql-database:" & vbNewLine & lvlBackupResult, MsgBoxStyle.Information, "FendaVel")
        parBupDataInternMaken.vtvBupMakenBackUpFoutBericht = "- Het kopieren van de Sql-database is niet gelukt"
        Return lvlBackupResult
      Else
        parBupDataInternMaken.vtvBupMakenFileExtNameSqlTempFile(lvlCounter) = lvLFileExtNameSqlTempFile
      End If
    Next
    Return ""
  End Function


  ''' <summary>
  ''' Zips each entry into the temp folder with the ".ssy" extension, without overwriting, and
  ''' returns the created zip paths through parZipFolderFileExtArray.
  ''' </summary>
  Private Function mtdBupZip(ByVal parZupFolderFileExtArray() As String, ByVal parZipWachtwoord As String, ByRef parZipFolderFileExtArray() As String) As Boolean
    Dim lvlZipFile As Boolean

    lvlZipFile = varZipFile.mtdZipFiles(parZupFolderFileExtArray, _
                                        parZipWachtwoord, "", _
                                        "FendaVel V8 Back-up", _
                                        clsZipFile.enmZipThreadControl.encZipThreadControlDyna, _
                                        clsZipFile.enmZipOverwrite.encZipOverwriteNot, _
                                        varTempFolderManager.prpTempFolder, _
                                        ".ssy", _
                                        parZipFolderFileExtArray)
    Return lvlZipFile
  End Function

  'Van usrBupF0MakenOfTerugZetten naar clsBupObject overgezet
  Friend Function mtdBupWrite(ByVal parBupDataInternMaken As vtpBupDataInternMaken) As Boolean
    'Backup eigenlijk wegschrijven
    If parBupDataInternMaken.vtvBupMakenFrkWrite Is Nothing Then
      ' Second step of making a backup: writes the prepared target with the writer from
      ' mtdBupBackupToTempFile, and returns False if no writer was prepared.
      mtdBupWrite = False
    Else
      varFrkWrite = parBupDataInternMaken.vtvBupMakenFrkWrite
      ' True only for exactly this enum value, which matches the value handled first in
      ' mtdBupBackupToTempFile.
      If varFrkWrite.mtdFrkTrgFileWrite() = clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot Then
        mtdBupWrite = True
      Else
        mtdBupWrite = False
      End If
    End If
    ' ...maak de temp-zip-files weer leeg
    clsMtdFile.mtdFileDelete(parBupDataInternMaken.vtvBupMakenZipFolderFileExtArray)
  End Function

  ''' <summary>
  ''' Restores an old-format backup by starting ssBackup6.exe from the program folder, and shows a
  ''' message instead if that program is not there.
  ''' </summary>
  Friend Sub mtbBupBackUpTerugzettenV6(ByVal parFolderName As String, ByVal parSelectedFileExtName As String)
    Dim lvlApplicationExtName As String
    Dim lvlFolderName As String
    Dim lvlSelectedFileExtName As String
    Dim lvlFolderFileExtNameAdmi As String


    lvlApplicationExtName = clsMtdString.mtdStringCharEndWith(Application.StartupPath, "\") & "ssBackup6.exe"
    If clsMtdFile.mtdFileExtNameCheck(lvlApplicationExtName) <> clsMtdFile.enmFileExtName.encFileExtNameExists Then
      MsgBox("Deze back-up, die met FendaVel versie 6 gemaakt is, kan niet terug gezet worden omdat het " & vbNewLine & _
             "programma ssBackup6.exe niet in de map " & clsMtdString.mtdStringCharEndWith(Application.StartupPath, "\") & " staat.", _
             MsgBoxStyle.Information, _
             "FendaVel")
      Exit Sub
    End If

    lvlFolderName = parFolderName
    lvlSelectedFileExtName = parSelectedFileExtName
    lvlFolderFileExtNameAdmi = varBupData.vtvBupDataFolderAdmi


    ' The arguments go as one text, separated by semicolons, for example
    ' "RestoreV6Backup;D:\Bak\;x.bup;C:\Admi\;"; Shell returns right away without waiting for the
    ' restore.
    Shell(lvlApplicationExtName & " RestoreV6Backup;" & lvlFolderName & ";" & lvlSelectedFileExtName & ";" & lvlFolderFileExtNameAdmi & ";", AppWinStyle.NormalFocus)
  End Sub

  ''' <summary>
  ''' First restore step: reads the chosen administrations from the backup file into zip files in
  ''' the temp folder, and returns False after deleting any partial zips.
  ''' </summary>
  Public Function mtdBupTerugzettenVanBronNaarTempFile(ByRef parBupDataInternTerugZetten As vtpBupDataInternTerugZetten, ByVal parMsgBoxTitle As String) As Boolean
    Dim lvlFrkReadResult As clsFrkRead.enmFrkReadResult

    ' A backup with one administration reuses the reader the caller already prepared; assigning it
    ' to varFrkRead routes its progress into evtFrkReadProgress.
    varFrkRead = parBupDataInternTerugZetten.vtvBupTerugzettenFrkRead

    If parBupDataInternTerugZetten.vtvBupTerugzettenBupBevat1Admi = False Then
      parBupDataInternTerugZetten.vtvBupTerugzettenFrkRead = New clsFrkRead()
      varFrkRead = parBupDataInternTerugZetten.vtvBupTerugzettenFrkRead
      ' For other backups a new reader is created and pointed at the chosen backup file, with its
      ' password.
      varFrkRead.mtdFrkTrgFileInfoSet(parBupDataInternTerugZetten.vtvBupTerugzettenBackupFolderFileExtName, _
                                      parBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord)
    End If

    'Write file terugzetten van bron naar doel
    lvlFrkReadResult = varFrkRead.mtdFrkSrcFileRead(varTempFolderManager.prpTempFolder, _
                                                    parBupDataInternTerugZetten.vtvBupTerugzettenAdmiFileExtArray, _
                                                    clsFrkRead.enmFrkTrgFileExtUsage.encFrkTrgFileExtIgnore, _
                                                    parMsgBoxTitle, _
                                                    parBupDataInternTerugZetten.vtvBupTerugzettenZipFolderFileExtArray, _
                                                    Nothing)

    ' This depends on the order of enmFrkReadResult: every result at or below
    ' encFrkReadResultErrorNoData (all negative) is a failure. Partly written zip files in the temp folder
    ' are removed, and the caller gets False.
    If lvlFrkReadResult <= clsFrkRead.enmFrkReadResult.encFrkReadResultErrorNoData Then
      'Fout tijdens schrijven
      'Admibestanden (geheel of gedeeltelijk) verwijderen. (sql-backup erbij)
      clsMtdFile.mtdFileDelete(parBupDataInternTerugZetten.vtvBupTerugzettenZipFolderFileExtArray)
      Return False
    End If

    ' The zip paths are now in vtvBupTerugzettenZipFolderFileExtArray for
    ' mtdBupUnZipNaarDoelFolder.
    Return True

  End Function

  ''' <summary>
  ''' Second restore step. Folder targets get the unzipped ".mdb" files directly; SQL targets get
  ''' dumps in the temp folder, which are restored database by database and then deleted. Any failed
  ''' restore makes the result False, but the loop still handles the remaining dumps.
  ''' </summary>
  Friend Function mtdBupUnZipNaarDoelFolder(ByRef parBupDataInternTerugZetten As vtpBupDataInternTerugZetten, _
                                            ByVal parFolderSelectedType As usrTvwFolder.enmTvwFolderSelectedType) As Boolean
    Dim lvlFolderFileExtName As String
    Dim lvlNetSqlDatabaseInfo As typNetSqlDatabaseInfo
    Dim lvlUnZipResult As Boolean
    Dim lvlZupFolderFileExtArray() As String = Nothing

    With parBupDataInternTerugZetten
      Select Case parFolderSelectedType
        Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeFolder
          ' Overwrites existing files in the target folder without asking.
          lvlUnZipResult = varZipFile.mtdZupFiles(.vtvBupTerugzettenZipFolderFileExtArray, _
                                                  .vtvBupTerugzettenWachtwoord, _
                                                  "FendaVel V8 Back-up", _
                                                  clsZipFile.enmZipThreadControl.encZipThreadControlDyna, _
                                                  clsZipFile.enmZipOverwrite.encZipOverwriteSilent, _
                                                  .vtvBupTerugzettenDoelFolderName, _
                                                  Nothing, _
                                                  ".mdb", _
                                                  lvlZupFolderFileExtArray)
        Case usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer
          ' Each dump is named after its zip; for example "T:\tmp\Admi1.ssy" gives "Admi1", so the
          ' dump becomes "Admi1.sql".
          lvlUnZipResult = varZipFile.mtdZupFiles(.vtvBupTerugzettenZipFolderFileExtArray, _
                                                  .vtvBupTerugzettenWachtwoord, _
                                                  "FendaVel V8 Back-up", _
                                                  clsZipFile.enmZipThreadControl.encZipThreadControlDyna, _
                                                  clsZipFile.enmZipOverwrite.encZipOverwriteSilent, _
                                                  varTempFolderManager.prpTempFolder, _
                                                  Array.ConvertAll(.vtvBupTerugzettenZipFolderFileExtArray, Function(parZip) System.IO.Path.GetFileNameWithoutExtension(parZip)), _
                                                  ".sql", _
                                                  lvlZupFolderFileExtArray)

          ' Each dump keeps its database's name (the zip's), not the timestamped restore name.
          ' The SQL target is the chosen folder name without its trailing "\", used as the server
          ' name.
          lvlNetSqlDatabaseInfo.tvrServerName = clsMtdString.mtdStringCharEndRemove(.vtvBupTerugzettenDoelFolderName, "\")
          lvlNetSqlDatabaseInfo.tvrDbLoginSettings = .vtvBupTerugzettenDbLoginSettings
          lvlNetSqlDatabaseInfo.tvrRemoteName = ""
          Dim lvlResult As String

          ' The database name used for the restore is the dump's file name without its extension,
          ' so "Admi1.sql" is restored as database Admi1.
          For Each lvlFolderFileExtName In lvlZupFolderFileExtArray
            RaiseEvent evtVoortgangRestoren(System.IO.Path.GetFileNameWithoutExtension(lvlFolderFileExtName) + ".sql")
            ' Lets the UI process the progress event before the restore call blocks.
            Application.DoEvents()

            ' Login settings are read from the registry the first time they are needed; later
            ' passes reuse them.
            If parBupDataInternTerugZetten.vtvBupTerugzettenDbLoginSettings Is Nothing Then
              parBupDataInternTerugZetten.vtvBupTerugzettenDbLoginSettings = New clsDbLoginSettingsClass()
              parBupDataInternTerugZetten.vtvBupTerugzettenDbLoginSettings.mtdDbSQLLoginSettingsFromRegistryRead(varNetMethods)
            End If
            'Leesrechten zetten op de *.sql-files zodat deze door OBA gelezen kunnen worden
            mtdSetFileAccessControl(lvlFolderFileExtName, "Iedereen")
            ' Read access is granted to each of these account names in turn; a name that cannot be
            ' resolved is skipped silently because mtdSetFileAccessControl swallows its errors.
            mtdSetFileAccessControl(lvlFolderFileExtName, "Everyone")
            mtdSetFileAccessControl(lvlFolderFileExtName, "Network Service")
            mtdSetFileAccessControl(lvlFolderFileExtName, "Local Service")
            lvlResult = varNetMethods.mtdNetSqlDatabaseRestore(parBupDataInternTerugZetten.vtvBupTerugzettenDbLoginSettings, lvlFolderFileExtName, System.IO.Path.GetFileNameWithoutExtension(lvlFolderFileExtName), parBupDataInternTerugZetten.vtvBupTerugzettenWachtwoord, "", "")
            If lvlResult <> "" Then
              MsgBox("Er is een fout opgetreden bij het terugzetten van de Sql-database:" & vbNewLine & lvlResult, MsgBoxStyle.Information, "Terugzetten back-up")
              ' Marks the whole restore as failed but keeps going, so the other dumps are still
              ' restored and every dump is deleted.
              lvlUnZipResult = False
            End If
            ' Deleted after each attempt, whether it succeeded or not, so no dumps stay in the
            ' temp folder.
            clsMtdFile.mtdFileDelete(lvlFolderFileExtName)
          Next

      End Select

      ' Only a single extracted file is recorded as the restored target that prpBupDataExtraGet
      ' reports.
      If lvlZupFolderFileExtArray.Length = 1 Then
        .vtvBupTerugzettenDoelFolderFileExtName = lvlZupFolderFileExtArray(0).ToString()
      End If
    End With

    Return lvlUnZipResult
  End Function

  ''' <summary>
  ''' Only the percentage is forwarded; the item name and cancel flag are dropped.
  ''' </summary>
  Private Sub varZipFile_evtZipMajorStatus(ByVal parZipItemName As String, ByVal parZipPercentage As Integer, ByRef parZipCancel As Boolean) Handles varZipFile.evtZipMajorStatus
    RaiseEvent evtBupZipMajorStatusPercentage(parZipPercentage)
  End Sub
  Private Sub varZipFile_evtZipMinorStatus(ByVal parZipItemName As String, ByVal parZipPercentage As Integer, ByRef parZipCancel As Boolean) Handles varZipFile.evtZipMinorStatus
    RaiseEvent evtBupZipMinorStatusPercentage(parZipItemName, parZipPercentage)
  End Sub
  ''' <summary>
  ''' Forwards both percentages of the current clsFrkWrite, whichever instance varFrkWrite points to
  ''' at that moment.
  ''' </summary>
  Private Sub varFrkWrite_evtFrkWriteProgress(ByVal parFrkSrcFolderFileExtName As String, ByVal parFrkTrgFolderFileExtName As String, ByVal parFrkPercentageMajor As Integer, ByVal parFrkPercentageMinor As Integer, ByRef parFrkWriteCancel As Boolean) Handles varFrkWrite.evtFrkWriteProgress
    RaiseEvent evtBupFileReeksWriteStatusPercentage(parFrkPercentageMajor, parFrkPercentageMinor)
  End Sub
  Private Sub varFrkRead_evtFrkReadProgress(ByVal parFrkSrcFolderFileExtName As String, ByVal parFrkTrgFolderFileExtName As String, ByVal parFrkPercentageMajor As Integer, ByVal parFrkPercentageMinor As Integer, ByRef parFrkReadCancel As Boolean) Handles varFrkRead.evtFrkReadProgress
    RaiseEvent evtFrkReadProgress(parFrkSrcFolderFileExtName, parFrkTrgFolderFileExtName, parFrkPercentageMajor, parFrkPercentageMinor, parFrkReadCancel)
  End Sub

  ''' <summary>
  ''' The cancel flag is passed ByRef, so a listener of the Friend event can change it.
  ''' </summary>
  Private Sub varZipFile_evtZupMajorStatus(ByVal parZupFolderFileExtName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Boolean) Handles varZipFile.evtZupMajorStatus
    RaiseEvent evtZupMajorStatus(parZupFolderFileExtName, parZupPercentage, parZupCancel)
  End Sub
  Private Sub varZipFile_evtZupMinorStatus(ByVal parZupFileExtName As String, ByVal parZupPercentage As Integer, ByRef parZupCancel As Boolean) Handles varZipFile.evtZupMinorStatus
    RaiseEvent evtZupMinorStatus(parZupFileExtName, parZupPercentage, parZupCancel)
  End Sub

  'Gekopieerd uit usrDlg.ascx.vb
  'Bovenliggende module op cls omgebouwd

  Friend Sub mtdDlgClsDataFolderNameDefaultSet(ByRef parDlgClsData As clsDlgFolder.vtpDlgClsData)

    ' Picks a starting folder for the folder dialog by trying, in order: the given name, the
    ' registry value, the default initial folder, the desktop and the current directory. The first
    ' one that mtdDlgFolderCheck accepts wins; otherwise the name is "", and any exception leaves
    ' the last assigned value.
    Try
      ' Adds a trailing "\" so the registry subkey joins correctly with the base key path below.
      parDlgClsData.vtvDlgClsDataFolderRegistry = clsMtdString.mtdStringCharEndWith(parDlgClsData.vtvDlgClsDataFolderRegistry, "\")

      If mtdDlgFolderCheck(parDlgClsData.vtvDlgClsDataFolderName, parDlgClsData) = True Then
        Exit Sub
      End If
      '-----------
      'Registry ?
      '-----------
      If parDlgClsData.vtvDlgClsDataFolderRegistry <> "" Then
        ' Reads the folder stored under the caller's subkey, with an empty default argument.
        parDlgClsData.vtvDlgClsDataFolderName = clsMtdRegistry.mtdRegistryValueGet(clsMtdRegistry.enmBaseRegistryKey.encCUR_USER, _
                                                                                   "Software\FendaVel\v7\", _
                                                                                   parDlgClsData.vtvDlgClsDataFolderRegistry, _
                                                                                   "Folder", _
                                                                                   "")
        If mtdDlgFolderCheck(parDlgClsData.vtvDlgClsDataFolderName, parDlgClsData) = True Then
          Exit Sub
        End If
      End If
      '---------------
      'Initial folder
      '---------------
      If parDlgClsData.vtvDlgClsDataFolderDefaultInitial <> "" Then
        parDlgClsData.vtvDlgClsDataFolderName = parDlgClsData.vtvDlgClsDataFolderDefaultInitial
        If mtdDlgFolderCheck(parDlgClsData.vtvDlgClsDataFolderName, parDlgClsData) = True Then
          Exit Sub
        End If
      End If
      '--------------------
      'Map Mijn Bureaublad
      '-------------------- 
      parDlgClsData.vtvDlgClsDataFolderName = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
      ' Desktop and current directory get a trailing "\" before checking, so the folder names keep
      ' one format.
      If parDlgClsData.vtvDlgClsDataFolderName <> "" Then
        parDlgClsData.vtvDlgClsDataFolderName = clsMtdString.mtdStringCharEndWith(parDlgClsData.vtvDlgClsDataFolderName, "\")
        If mtdDlgFolderCheck(parDlgClsData.vtvDlgClsDataFolderName, parDlgClsData) = True Then
          Exit Sub
        End If
      End If
      '-----------------------------------
      'Huidige map van het .exe-programma
      '-----------------------------------
      parDlgClsData.vtvDlgClsDataFolderName = CurDir()
      If parDlgClsData.vtvDlgClsDataFolderName <> "" Then
        parDlgClsData.vtvDlgClsDataFolderName = clsMtdString.mtdStringCharEndWith(parDlgClsData.vtvDlgClsDataFolderName, "\")
        If mtdDlgFolderCheck(parDlgClsData.vtvDlgClsDataFolderName, parDlgClsData) = True Then
          Exit Sub
        End If
      End If
      ' Reached only when no candidate passed the check.
      parDlgClsData.vtvDlgClsDataFolderName = ""

    Catch
    End Try
  End Sub

  ''' <summary>
  ''' True when the folder exists as given, or when its server-name form exists. The name is passed
  ''' ByRef, so a successful second try leaves the server-name form in the caller's field.
  ''' </summary>
  Private Function mtdDlgFolderCheck(ByRef parFolderName As String, ByRef parDlgClsData As clsDlgFolder.vtpDlgClsData) As Boolean
    If parFolderName <> "" Then
      If usrTvwFolder.mtdTvwFolderExists(parFolderName, parDlgClsData.vtvDlgDbLoginSettings) = True Then
        Return True
      Else
        ' The original text is replaced here even if the second check then fails.
        parFolderName = varNetMethods.mtdStringServerNameGet(parFolderName)
        If parFolderName <> "" Then
          If usrTvwFolder.mtdTvwFolderExists(parFolderName, parDlgClsData.vtvDlgDbLoginSettings) = True Then
            Return True
          End If
        End If
      End If
    End If

    Return False
  End Function

  ''' <summary>
  ''' Adds an Allow Read rule for one account to the file's existing security and writes it back;
  ''' any error, such as an unknown account name, is swallowed.
  ''' </summary>
  Private Sub mtdSetFileAccessControl(ByVal parFolderFileExtName As String, ByVal parIdentity As String)
    Try
      'Geef leesrechten voor *.sql-bestanden
      'http://www.codeproject.com/KB/system/File_Access_Control.aspx
      Dim lvlFileAccessRule As FileSystemAccessRule = _
      New FileSystemAccessRule(parIdentity, FileSystemRights.Read, AccessControlType.Allow)

      Dim lvlFileAcl As FileSecurity

      ' Reads the file's current security, so the new rule is added to the existing rules and does
      ' not replace them.
      lvlFileAcl = New FileSecurity(parFolderFileExtName, AccessControlSections.All)

      lvlFileAcl.AddAccessRule(lvlFileAccessRule)

      File.SetAccessControl(parFolderFileExtName, lvlFileAcl)
    Catch
    End Try
  End Sub

  ''' <summary>
  ''' Creates the helpers that the WithEvents handlers listen to, and the one temp folder manager
  ''' used by every step.
  ''' </summary>
  Sub New()
    varFrkWrite = New clsFrkWrite
    varFrkRead = New clsFrkRead
    varZipFile = New clsZipFile
    varTempFolderManager = New clsTempFolderManager()
  End Sub

  ''' <summary>
  ''' Gives callers the same temp folder manager, so they work in the same temp folder as the
  ''' methods here.
  ''' </summary>
  Friend ReadOnly Property prpTempFolderManager() As clsTempFolderManager
    Get
      Return varTempFolderManager
    End Get
  End Property
End Class
