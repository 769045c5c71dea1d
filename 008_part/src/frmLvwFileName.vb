' Runs a modal dialog for giving a database a new name, either a database file on disk or an entry
' in a usrLvwFile list. The shared RenameDatabaseFile overloads build the form and feed it either
' a full path or the list. They show the dialog and return prpCompleteFileName, which changes to
' the new path only after a successful file rename. Both inputs pass through
' SetFilePathNameAndExt, which splits the path into folder, name and extension and fills the
' old-name label and the edit box. The edit box strips characters as they are typed, and OK
' validates by database type before either closing or staying open after a message.
Option Explicit On

Imports System.IO
Imports DorbeRel.ssDbToegang1000
Imports DorbeRel.quavoRix
Imports DorbeRel.ssDeclares1000

Public Class frmLvwFileName
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region 'Windows Form Designer generated code

    '*************************************************************************************************
    '**   Eigenschappen
    '*************************************************************************************************

#Region " Eigenschappen "


    ''' <summary>
    ''' Picks the branch taken in usrBtnOk_Click. Only the path entry sets it directly; the list
    ''' entry derives it in prpUsrLvwFile.
    ''' </summary>
    Public Property prpDatabaseType As enmDbType
        Get
            Return varDatabaseType
        End Get
        Set(ByVal value As enmDbType)
            varDatabaseType = value
        End Set
    End Property

    ''' <summary>
    ''' The setter re-splits the path and refreshes the label and edit box. The getter is what
    ''' RenameDatabaseFile returns to its caller.
    ''' </summary>
    Public Property prpCompleteFileName As String
        Get
            Return varCompleteFileName
        End Get
        Set(ByVal value As String)
            varCompleteFileName = value
            SetFilePathNameAndExt(varCompleteFileName)
        End Set
    End Property
    ''' <summary>
    ''' The full path of the file being renamed, used as the source of File.Move.
    ''' </summary>
    Dim varCompleteFileName As String
#End Region

    '*************************************************************************************************
    '**   Declaraties voor eigenschappen
    '*************************************************************************************************

#Region " Declaraties voor eigenschappen "

    Dim varDatabaseType As enmDbType

    ''' <summary>
    ''' A SQL Server folder selected in the list gives the SQL type, and any other folder gives JET.
    ''' The full path is built as folder name plus selected file name. Nothing leaves the form state
    ''' untouched.
    ''' </summary>
    Public WriteOnly Property prpUsrLvwFile() As usrLvwFile
        Set(ByVal value As usrLvwFile)
            varUsrLvwFile = value
            If Not value Is Nothing Then
                usrLblNaamOud.Text = Path.GetFileNameWithoutExtension(varUsrLvwFile.prpLvwFileSelectedFileExtNameGet)

                'Standaard local
                If varUsrLvwFile.prpLvwFolderSelectedTypeGet = usrTvwFolder.enmTvwFolderSelectedType.encTvwFolderSelectedTypeSqlServer Then
                    varDatabaseType = enmDbType.encDbTypeSQL
                Else
                    varDatabaseType = enmDbType.encDbTypeJET
                End If
                SetFilePathNameAndExt(varUsrLvwFile.prpLvwFileFolderNameGet & varUsrLvwFile.prpLvwFileSelectedFileExtNameGet)
            End If

        End Set
    End Property
    Dim varUsrLvwFile As usrLvwFile

#End Region

    '***************************************************************************************************************
    '** Form Level Variables
    '***************************************************************************************************************

#Region " Form Level Variables "

    ''' <summary>
    ''' Set while TextChanged rewrites the box, because assigning Text raises TextChanged again.
    ''' </summary>
    Dim varTxtFileNameChangedBusy As Boolean = False
    ''' <summary>
    ''' Keeps the old name without extension, even while the user edits the box. After a move it
    ''' names the registry folder to delete.
    ''' </summary>
    Dim varFileName As String
    Dim varFileExtension As String
    Dim varFilePath As String

#End Region 'Form Level Variables

    '*************************************************************************************************
    '**   Toewijzing van de variable aan de fysieke naam
    '*************************************************************************************************

#Region " Toewijzing van de variable aan de fysieke naam "

    ''' <summary>
    ''' Example: "C:\Data\Klant.mdb" gives name "Klant", extension ".mdb" and folder "C:\Data".
    ''' </summary>
    Private Sub SetFilePathNameAndExt(ByVal parFilenameWithPath As String)

        Dim varFileInfo As New FileInfo(parFilenameWithPath)

        varCompleteFileName = parFilenameWithPath
        varFileName = Path.GetFileNameWithoutExtension(varFileInfo.Name)
        varFileExtension = varFileInfo.Extension
        varFilePath = varFileInfo.DirectoryName

        usrLblNaamOud.Text = varFileName
        ' This assignment raises TextChanged, which filters the text and sets the OK button's
        ' enabled state.
        usrTxtFileNaam.Text = varFileName
    End Sub

#End Region

    '*************************************************************************************************
    '** Usr Controls
    '*************************************************************************************************

#Region " Usr Controls "

    ''' <summary>
    ''' TextChanged trims only the left side, so trailing spaces survive typing and are removed here
    ''' when focus leaves.
    ''' </summary>
    Private Sub usrTxtFileNaam_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrTxtFileNaam.LostFocus
        usrTxtFileNaam.Text = Trim(usrTxtFileNaam.Text)
    End Sub

    Private Sub usrTxtFileNaam_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrTxtFileNaam.TextChanged
        If varTxtFileNameChangedBusy = True Then Exit Sub
        varTxtFileNameChangedBusy = True

        Dim varCharIndex As Integer
        Dim varCompleteTextPrevious As String

        varCompleteTextPrevious = usrTxtFileNaam.Text
        varCharIndex = usrTxtFileNaam.SelectionStart

        ' Deletes characters not allowed in file names. Example: typing "?" into "ab" after "a"
        ' gives "a?b", which becomes "ab".
        usrTxtFileNaam.Text = LTrim(clsMtdString.mtdStringCharsDelete(usrTxtFileNaam.Text, "/\:[]`!" & Chr(34) & "|<>*?"))

        ' Setting Text moves the caret, so it is put back one place before where it was. In the
        ' example above, caret 2 becomes 1, right after "a".
        If varCompleteTextPrevious <> usrTxtFileNaam.Text Then
            If varCharIndex >= 1 Then
                usrTxtFileNaam.SelectionStart = varCharIndex - 1
            End If
        End If

        varTxtFileNameChangedBusy = False

        ' Example: ".mdb" has no name part, so OK stays disabled.
        usrBtnOk.Enabled = Not (usrTxtFileNaam.Text = "") And Not (System.IO.Path.GetFileNameWithoutExtension(usrTxtFileNaam.Text) = "")


    End Sub

    Private Sub usrBtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usrBtnOk.Click
        Dim varPathFileName As String

        'Case insensitive
        Dim varDatabaseName As usrLvwFile.enmDatabaseName


        ' "klant" and "Klant" count as the same, so a change of letter case alone just closes the
        ' dialog.
        If LCase(usrLblNaamOud.Text) = LCase(usrTxtFileNaam.Text) Then
            Me.Close()
            Exit Sub
        End If

        ' The SQL branch uses varUsrLvwFile, which only the list entry supplies.
        Select Case varDatabaseType
            Case enmDbType.encDbTypeSQL
                ' Every result except encDatabaseNameExistsNot shows a message and exits with the
                ' dialog still open for another try.
                varDatabaseName = varUsrLvwFile.mtdLvwSQLDatabaseNameCheck(usrTxtFileNaam.Text)
                Select Case varDatabaseName
                    Case usrLvwFile.enmDatabaseName.encDatabaseNameMissing
                        MsgBox("U heeft nog geen bestandsnaam opgegeven.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Case usrLvwFile.enmDatabaseName.encDatabaseNameReserved
                        MsgBox("De door u opgegeven bestandsnaam is gereserveerd. Geef een andere naam op.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Case usrLvwFile.enmDatabaseName.encDatabaseNameError
                        MsgBox("Er is een fout opgetreden bij het uitlezen van de bestandsnamen in de server.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Case usrLvwFile.enmDatabaseName.encDatabaseNameExists
                        MsgBox("De door u opgegeven bestandsnaam bestaat al. Dit bestand mag niet overschreven worden.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Case usrLvwFile.enmDatabaseName.encDatabaseNameExistsNot
                        ' Reloads the list and selects the typed name, then falls through to
                        ' Me.Close. prpCompleteFileName keeps its old value.
                        varUsrLvwFile.mtdLvwFileDataSet()
                        varUsrLvwFile.mtdLvwFileSelect(usrTxtFileNaam.Text)
                    Case usrLvwFile.enmDatabaseName.encDatabaseNameNoPermission
                        MsgBox("U heeft onvoldoende rechten om de server te benaderen.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                End Select
            Case Else
                ' Example: "C:\Data" & "\" & "Nieuw" & ".mdb" gives "C:\Data\Nieuw.mdb".
                varPathFileName = varFilePath & "\" & usrTxtFileNaam.Text & varFileExtension
                Select Case clsMtdFile.mtdFileExtNameCheck(varPathFileName)
                    Case clsMtdFile.enmFileExtName.encFileExtNameMissing
                        MsgBox("U heeft nog geen bestandsnaam opgegeven.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Case clsMtdFile.enmFileExtName.encFileExtNameError
                        MsgBox("Er is een fout opgetreden bij het uitlezen van de bestandsnamen in de map.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Case clsMtdFile.enmFileExtName.encFileExtNameExists
                        MsgBox("De door u opgegeven bestandsnaam bestaat al. Dit bestand mag niet overschreven worden.", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    Case clsMtdFile.enmFileExtName.encFileExtNameExistsNot

                        'API dbtoegang
                        Dim varDatabaseServer As New libDbtDatabaseServer

                        'Toegevoegd
                        Try
                            varDatabaseServer.mtdCheckGeldigheidDatabasenaam(usrTxtFileNaam.Text)
                        Catch exc As Exception
                            MsgBox(exc.Message, MsgBoxStyle.Information, Me.Text)
                            ' Exit Select leaves only the inner Select, so execution still reaches
                            ' Me.Close and the dialog closes without a rename.
                            Exit Select
                        End Try

                        'Toegevoegd
                        Try

                            File.Move(varCompleteFileName, varPathFileName)

                            'Database aangepast
                            Dim varClsGlbStrings As New clsGlbStringsClass
                            Dim varRegistryRoot As String = varClsGlbStrings.conRegistryFolderFendaVelV10

                            varClsGlbStrings = Nothing
                            Dim varClsApiEncapsulation As New clsApiEncapsulationClass

                            ' varFileName still holds the old name here, because
                            ' prpCompleteFileName is updated only afterwards.
                            varClsApiEncapsulation.mtdRegistryFolderDelete(apiEnmEROOTKEY.HKEY_CURRENT_USER, varRegistryRoot, varFileName)

                            varClsApiEncapsulation = Nothing
                            If Not varUsrLvwFile Is Nothing Then
                                varUsrLvwFile.mtdLvwFileDataSet()
                                varUsrLvwFile.mtdLvwFileSelect(usrTxtFileNaam.Text)
                            End If
                            ' Done last, so the caller receives the new path only when every
                            ' earlier step in this Try succeeded.
                            prpCompleteFileName = varPathFileName
                        Catch exc1 As Exception
                            ' Shown for any failure in the block. The dialog then closes with
                            ' prpCompleteFileName unchanged.
                            MsgBox("U kunt een geopend bestand niet hernoemen", MsgBoxStyle.Information, Me.Text)
                        End Try

                End Select

        End Select
        Me.Close()

    End Sub

    Public Shared Function RenameDatabaseFile(ByVal parHuidigeCompleteNaam As String) As String
        ' In Visual Basic, Nothing compares equal to "", so a Nothing path is rejected here too.
        If parHuidigeCompleteNaam = "" Then
            Throw New ArgumentOutOfRangeException("parHuidigeNaam", "De huidige naam mag niet leeg zijn.")
        Else
            Return RenameDatabaseFile(parHuidigeCompleteNaam, enmDbType.encDbTypeJET, Nothing)
        End If

    End Function
    Public Shared Function RenameDatabaseFile(ByVal parListViewFileToSync As usrLvwFile) As String
        If parListViewFileToSync Is Nothing Then
            Throw New ArgumentOutOfRangeException("parListViewFileToSync")
        Else
            ' The empty name gives the generic title. The JET type passed here is not used,
            ' because the list's folder kind sets the type.
            Return RenameDatabaseFile("", enmDbType.encDbTypeJET, parListViewFileToSync)

        End If

    End Function
    ''' <summary>
    ''' With no list, the path is assigned first so that it fills the form, and the type is set
    ''' explicitly. The result is read after the modal ShowDialog returns and before Dispose.
    ''' </summary>
    Private Shared Function RenameDatabaseFile(ByVal parHuidigeCompleteNaam As String, ByVal parDatabaseType As enmDbType, ByVal ListViewFileToSync As usrLvwFile) As String
        Dim varFrmLvwFileName As New frmLvwFileName
        If ListViewFileToSync Is Nothing Then
            varFrmLvwFileName.prpUsrLvwFile = Nothing
            varFrmLvwFileName.prpCompleteFileName = parHuidigeCompleteNaam
            varFrmLvwFileName.prpDatabaseType = parDatabaseType
        Else
            varFrmLvwFileName.prpUsrLvwFile = ListViewFileToSync
        End If

        If parHuidigeCompleteNaam = "" Then
            varFrmLvwFileName.Text = "  Wijzigen bestandsnaam"
        Else
            varFrmLvwFileName.Text = "  Wijzigen " & parHuidigeCompleteNaam
        End If

        varFrmLvwFileName.ShowDialog()

        Dim varResult As String = varFrmLvwFileName.prpCompleteFileName
        varFrmLvwFileName.Dispose()
        Return varResult

    End Function

#End Region

End Class
