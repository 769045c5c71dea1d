''' <summary>
''' Runs a wizard dialog that exports an accounting period to a compressed file with a binary
''' header, imports such a period into a temporary database, or carries out the ControleOpheffen,
''' ExportOpheffen and BlokkeringAanbrengen actions after a summary page. Load derives file names
''' from varPrdData and builds a clsPhsDiagram. In that diagram each phase has a Begin that builds a
''' step control and wires the buttons, and an Einde that reads the choices back and unwires them.
''' Buttons move the wizard only by naming registered transitions. A form opened with any action
''' other than Geen starts straight at compression. Results gather in varPrdData and varPrdDataExtra
''' and return to the host through evtFormClosed.
''' </summary>
Public Class frmPrdForm

    ''' <summary>
    ''' Raised at the very start of Load, before any name is derived from varPrdData. Events are
    ''' raised synchronously, so a handler can still supply the data through prpPrdDataSet and
    ''' prpPrdObjectSet.
    ''' </summary>
    Public Event evtFormLoad()
    ''' <summary>
    ''' Hands both structures back to the host after the form has closed. mtdFormClosed raises it on
    ''' its normal path and again from its Catch, so the host hears about a close even when cleanup
    ''' throws.
    ''' </summary>
    Public Event evtFormClosed(ByVal parPrdDataGet As clsPrdObject.vtpPrdData, ByVal parPrdDataExtra As clsPrdObject.vtpPrdDataExtra)
#Region "Class, Property and Variable Declarations"

    ''' <summary>
    ''' Used only by the import source phase, to read the last used period folder from the registry
    ''' and to write the newly chosen folder back.
    ''' </summary>
    Private varPrdObject As clsPrdObject
    ''' <summary>
    ''' Each step control field holds its control only between its phase's Begin and Einde and is
    ''' Nothing otherwise. WithEvents lets the Handles clauses below receive the button events of
    ''' these controls.
    ''' </summary>
    Private WithEvents varUsrPrdExportOfImport As usrPrdExportOfImport
    Private WithEvents varUsrPrdBtwAangifteDoor As usrPrdBtwAangifteDoor
    Private WithEvents varUsrPrdExportDatum As usrPrdExportDatum
    Private WithEvents varUsrPrdExportSelectieMap As usrPrdExportSelectieMap
    ''' <summary>
    ''' Also reused by the export result phase, which creates a fresh usrPrdOverzicht into this same
    ''' field.
    ''' </summary>
    Private WithEvents varUsrPrdExportOverzicht As usrPrdOverzicht
    ''' <summary>
    ''' The progress controls are declared without WithEvents, so no button-enable or focus events
    ''' from them reach this form.
    ''' </summary>
    Private varUsrPrdExportVoortgangComprimeren As usrPrdExportVoortgangComprimeren
    Private varUsrPrdExportVoortgangSchrijven As usrPrdExportVoortgangSchrijven
    Private WithEvents varUsrPrdExportVerwijderOude As usrPrdExportVerwijderOude
    Private varUsrPrdResultaat As usrPrdResultaat
    Private WithEvents varUsrPrdExportHandmatigeBlokkering As usrPrdExportHandmatigeBlokkering

    Private WithEvents varUsrPrdImportSelectieBron As usrPrdImportSelectieBron
    ''' <summary>
    ''' Holds the import summary control, and briefly the control that the import result phase
    ''' creates before the form closes.
    ''' </summary>
    Private varUsrPrdImportOverzicht As usrPrdOverzicht
    Private varUsrPrdImportVoortgangSchrijven As usrPrdImportVoortgangSchrijven
    Private varUsrPrdImportVoortgangDecomprimeren As usrPrdImportVoortgangDecomprimeren

    ''' <summary>
    ''' Working copy of the exchange data. Begin methods read it to prefill their controls, and
    ''' Einde methods write the user's choices back into it before it is handed to the host.
    ''' </summary>
    Private varPrdData As clsPrdObject.vtpPrdData
    ''' <summary>
    ''' Carries the outcome (Ok, Cancelled or Error) and an error message back to the host. Several
    ''' phases overwrite it, so whatever is stored at close time is what the host sees.
    ''' </summary>
    Private varPrdDataExtra As clsPrdObject.vtpPrdDataExtra
    ''' <summary>
    ''' Binary header built by mtdPrdHeaderCreate and passed to clsFrkWrite together with the
    ''' compressed files. It is Nothing after a failed build.
    ''' </summary>
    Private varPrdHeaderByteArray() As Byte
    ''' <summary>
    ''' Phase engine built in Load. Every Volgende, Vorige or finishing handler moves the wizard by
    ''' passing the name of one of its registered transitions.
    ''' </summary>
    Private varPhsDiagram As clsPhsDiagram
    ''' <summary>
    ''' Set True before every forward transition and False before every backward one, and set True
    ''' when the diagram is created.
    ''' </summary>
    Private varPhsVerder As Boolean
    ''' <summary>
    ''' Makes the error check in Activated run on the first activation only, not each time the form
    ''' regains focus.
    ''' </summary>
    Private varFormActivated As Boolean
    ''' <summary>
    ''' Starts True, so any close that does not go through mtdFormClose, such as the title-bar X, is
    ''' recorded as Cancelled in mtdFormClosed.
    ''' </summary>
    Private varFormClosedByX As Boolean = True
    Private varExportBronFolderName As String
    Private varExportBronFileNameNoPrefix As String
    ''' <summary>
    ''' Drive of the chosen target folder. It is filled when the folder phase ends and is shown only
    ''' in the out-of-space message of the compression phase.
    ''' </summary>
    Private varExportDoelDriveName As String
    ''' <summary>
    ''' Target file name including its .ssc or .ssa extension. Load sets it for an ExportDeelB pass
    ''' and the folder phase sets it otherwise, with the same formula in both places.
    ''' </summary>
    Private varExportDoelFileExtNameNoPostfix As String
    ''' <summary>
    ''' Text written as the first header field: it ends with the ExportId for a client export and
    ''' stops after Uitwisseling otherwise.
    ''' </summary>
    Private varExportDoelPcFileName As String
    ''' <summary>
    ''' Compressed files produced during export. They are deleted after writing, after a failed
    ''' compression and again when the form closes.
    ''' </summary>
    Private varExportZipFolderFileExtArray() As String
    ''' <summary>
    ''' Writer prepared in the compression phase and reused by the delete-old phase, which shows its
    ''' required size, and by the writing phase.
    ''' </summary>
    Private varExportFrkWrite As clsFrkWrite
    ''' <summary>
    ''' One-element array, because only the source temp database is compressed.
    ''' </summary>
    Private varExportPrdFilesToZip(0) As String

    ''' <summary>
    ''' Full path of the first checked file in the import source list, handed to clsFrkRead together
    ''' with the typed password.
    ''' </summary>
    Private varImportBronFolderFileExtName As String
    Private varImportBronFolderName As String
    Private varImportBronFileNameExt As String
    ''' <summary>
    ''' Single entry naming the database inside the import file. It is the reader's BronZipDb file
    ''' name with its extension replaced by .mdb.
    ''' </summary>
    Private varImportBronFileExtNameNoPrefixArray() As String
    ''' <summary>
    ''' System temp folder with a trailing backslash. The import is decompressed here, and
    ''' mtdFormClosed combines it with varImportTempFileExtNameNoPostfix into the path handed back.
    ''' </summary>
    Private varImportTempFolderName As String
    Private varImportTempFileExtNameNoPostfix As String
    Private varImportBronFileName As String
    ''' <summary>
    ''' Remembers the source list selection, so a return to the import source phase shows the same
    ''' files selected.
    ''' </summary>
    Private varImportFileExtSelectionMemoryArray() As String
    ''' <summary>
    ''' Reader created anew each time Volgende is pressed on the import source page. The writing
    ''' phase reads the period through it.
    ''' </summary>
    Private WithEvents varImportFrkRead As clsFrkRead
    ''' <summary>
    ''' Import password kept so that a return to the source page refills the password box.
    ''' </summary>
    Private varImportZipWachtwoord As String
    Private varImportZipFolderFileExtArray() As String
    ''' <summary>
    ''' Blocking date as it was when the form loaded. The block page and both summaries compare it
    ''' with the newly chosen date.
    ''' </summary>
    Private varHandmatigeBlokkeerdatumOorspr As Date
    ''' <summary>
    ''' Program version number passed to clsFrkWrite together with the header.
    ''' </summary>
    Private Const conPrdPrgVersionNumber As Byte = 2
    ''' <summary>
    ''' Files picked on the delete-old page, saved by its Einde and put back into the list by its
    ''' Begin.
    ''' </summary>
    Private varPrdFilesToDelete() As String
    ''' <summary>
    ''' Sort column and sort method of the delete-old list, saved by its Einde and applied again
    ''' when the folder is reloaded in Begin.
    ''' </summary>
    Private varVerwijderOudeSorteerKolom As clsLvwFileSort.enmLvwFileKolom
    Private varVerwijderOudeSorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode

#End Region


    ''' <summary>
    ''' Calls mtdnew after InitializeComponent, so vtvPrdBtwAangifteDoor has a preset before any
    ''' data arrives. prpPrdDataSet may later replace the whole structure and apply the preset
    ''' again.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mtdnew()

    End Sub

    ''' <summary>
    ''' Presets vtvPrdBtwAangifteDoor to Geen when vtvPrdKlantHeeftBoek holds, and to Accountant
    ''' otherwise. With Geen, Volgende on the BtwAangifteDoor page starts disabled until the user
    ''' makes a choice.
    ''' </summary>
    Private Sub mtdnew()
        If varPrdData.vtvPrdKlantHeeftBoek Then
            varPrdData.vtvPrdBtwAangifteDoor = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntGeen
        Else
            varPrdData.vtvPrdBtwAangifteDoor = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntAccountant
        End If

    End Sub

    ''' <summary>
    ''' Lets the step controls switch the four wizard buttons on and off. A button value outside the
    ''' four cases is ignored. Pages that start with Volgende or Voltooien disabled rely on this
    ''' event to enable it, as on the import source page and the ExportOpheffen summary.
    ''' </summary>
    Private Sub mtdEvtButtonEnable(ByVal parEnable As Boolean, ByVal parPrdButton As enmCtrWizardButton) Handles varUsrPrdExportOfImport.evtButtonEnable, varUsrPrdBtwAangifteDoor.evtButtonEnable, varUsrPrdExportSelectieMap.evtButtonEnable, varUsrPrdExportOverzicht.evtButtonEnable, varUsrPrdExportVerwijderOude.evtButtonEnable, varUsrPrdExportHandmatigeBlokkering.evtButtonEnable, varUsrPrdImportSelectieBron.evtButtonEnable
        Select Case parPrdButton
            Case enmCtrWizardButton.encCtrWizardButtonAnnuleren
                prpbtnAnnulerenEnableSet = parEnable
            Case enmCtrWizardButton.encCtrWizardButtonVolgende
                prpbtnVolgendeEnableSet = parEnable
            Case enmCtrWizardButton.encCtrWizardButtonVoltooien
                prpBtnVoltooienEnableSet = parEnable
            Case enmCtrWizardButton.encCtrWizardButtonVorige
                prpbtnVorigeEnableSet = parEnable
        End Select
    End Sub

    ''' <summary>
    ''' Focus requests are taken only from the BtwAangifteDoor and folder controls; other pages set
    ''' focus themselves in their Begin.
    ''' </summary>
    Private Sub mtdEvtButtonFocusSet(ByVal parPrdButton As enmCtrWizardButton) Handles varUsrPrdBtwAangifteDoor.evtButtonFocusSet, varUsrPrdExportSelectieMap.evtButtonFocusSet
        prpBtnFocusSet = parPrdButton
    End Sub

    ''' <summary>
    ''' Must be set before Load derives names from varPrdData. The host can set it before showing
    ''' the form or from an evtFormLoad handler.
    ''' </summary>
    Friend WriteOnly Property prpPrdDataSet() As clsPrdObject.vtpPrdData
        Set(ByVal value As clsPrdObject.vtpPrdData)
            'de structure varPrdData moet hier geinitialiseerd worden om het volgende fout berichten te vermijden : VariableAlIuitgedeclareerd      
            varPrdData = value
            ' Pass 1 of a first export starts from the default; pass 2 and a re-export keep the choice made.
            If varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdActionGeen And Not varPrdData.vtvPrdIsHerExport Then mtdnew()
        End Set
    End Property

    ''' <summary>
    ''' Needed before an import, because the import source phase reads and writes the registry
    ''' folder through this object.
    ''' </summary>
    Friend WriteOnly Property prpPrdObjectSet() As clsPrdObject
        Set(ByVal value As clsPrdObject)
            'het object varPrdObject moet hier geinitialiseerd worden om het volgende fout berichten te vermijden : VariableAlIuitgedeclareerd      
            varPrdObject = value
        End Set
    End Property

#Region "Form The One and Only."
    ''' <summary>
    ''' The ExportDeelB branch fixes the target name here, because on that pass the wizard starts at
    ''' compression and never visits the folder page that would otherwise set it. The diagram is
    ''' built last, so every name is ready when the initial phase begins.
    ''' </summary>
    Private Sub frmPrdForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RaiseEvent evtFormLoad()

        ' Derives names from the source temp file. For "C:\Temp\Bedrijf.mdb" the folder becomes
        ' "C:\Temp\" and the name "Bedrijf". The first call below removes " - Uitwisseling "
        ' with the ExportId, the second one more bare " - Uitwisseling " from that name.
        varExportBronFolderName = clsMtdString.mtdStringCharEndWith(IO.Path.GetDirectoryName(varPrdData.vtvPrdDataExportBronTempFolderFileExtName), "\")
        varExportBronFileNameNoPrefix = IO.Path.GetFileNameWithoutExtension(varPrdData.vtvPrdDataExportBronTempFolderFileExtName)
        varExportBronFileNameNoPrefix = clsMtdString.mtdStringWordsReplace(varExportBronFileNameNoPrefix, " - Uitwisseling " & CStr(varPrdData.vtvPrdDataExportId), "", clsMtdString.enmDoNumberOfTimes.encDoOnce)
        varExportBronFileNameNoPrefix = clsMtdString.mtdStringWordsReplace(varExportBronFileNameNoPrefix, " - Uitwisseling ", "", clsMtdString.enmDoNumberOfTimes.encDoOnce)
        ' Snapshot taken before any page can change the blocking date, so the block page and both
        ' summaries can show the old value next to the new one.
        varHandmatigeBlokkeerdatumOorspr = varPrdData.vtvPrdDataExportHandmatigeBlokkeerDatum

        If varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdActionExportDeelB Then

            ' Example: a source name Bedrijf with ExportId 7 gives Bedrijf - Uitwisseling 7.ssc
            ' for a client and Bedrijf - Uitwisseling 7 gecontroleerd.ssa for an accountant.
            If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                varExportDoelFileExtNameNoPostfix = varExportBronFileNameNoPrefix & " - Uitwisseling " & CStr(varPrdData.vtvPrdDataExportId) & ".ssc"
            Else
                varExportDoelFileExtNameNoPostfix = varExportBronFileNameNoPrefix & " - Uitwisseling " & CStr(varPrdData.vtvPrdDataExportId) & " gecontroleerd.ssa"
            End If

        End If

        mtdPrdFaseDiagramCreate(varPrdData.vtvPrdDataAction)

    End Sub

#End Region

#Region "Create Header"
    ''' <summary>
    ''' Serialises the header fields in a fixed order that the reading side must mirror. Each string
    ''' is written as a four-byte Int32 byte count followed by its UTF-16 bytes. ExportId and
    ''' MinVersieUitwisseling are written in their own binary form with no length. Example: an
    ''' ExportDoel of Ab becomes the count 4 followed by four bytes. On any exception it shows a
    ''' message box, leaves the array as Nothing and returns False.
    ''' </summary>
    Private Function mtdPrdHeaderCreate() As Boolean
        'maak een geheugen bestand aan, en vul dit met de informatie die in de bron database bekend is.

        Try

            Dim varMemStream As New IO.MemoryStream
            Dim varBinWriter As New IO.BinaryWriter(varMemStream)
            Dim varByteArray() As Byte
            Dim varByteArrayLenght As Integer

            With varBinWriter

                'ExportDoel
                varByteArray = System.Text.Encoding.Unicode.GetBytes(varExportDoelPcFileName)
                varByteArrayLenght = varByteArray.Length
                .Write(varByteArrayLenght)
                .Write(varByteArray)
                'Datum tbl_History
                varByteArray = System.Text.Encoding.Unicode.GetBytes(clsMtdString.mtdStringDateTime(varPrdData.vtvPrdDataExportDatum, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD))
                varByteArrayLenght = varByteArray.Length
                .Write(varByteArrayLenght)
                .Write(varByteArray)
                'Code
                varByteArray = System.Text.Encoding.Unicode.GetBytes(varPrdData.vtvPrdDataExportCode)
                varByteArrayLenght = varByteArray.Length
                .Write(varByteArrayLenght)
                .Write(varByteArray)
                'ExportId
                .Write(varPrdData.vtvPrdDataExportId)
                'Datum laatste export of import
                varByteArray = System.Text.Encoding.Unicode.GetBytes(clsMtdString.mtdStringDateTime(varPrdData.vtvPrdDataExportDatumTotEnMet, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD))
                varByteArrayLenght = varByteArray.Length
                .Write(varByteArrayLenght)
                .Write(varByteArray)
                'min versie uitwisseling
                .Write(varPrdData.vtvPrdDataMinVersieUitwisseling)
                .Flush()
                ' Closing the writer also closes the memory stream. MemoryStream.ToArray still
                ' returns the written bytes after that, which the next step relies on.
                .Close()

            End With

            varPrdHeaderByteArray = varMemStream.ToArray

        Catch varExce As Exception
            varPrdHeaderByteArray = Nothing
            MsgBox("brilariaPeriode, frmPrdForm, mtdPrdHeaderCreate, de volgende fout is opgetreden: " & vbCrLf & varExce.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Periode uitwisseling")
            Return False
        End Try

        Return True

    End Function
#End Region

#Region "Form.Activated and .Closed"
    ''' <summary>
    ''' A header failure in the initial compression phase records Error while the form is still
    ''' loading. That state is picked up here on the first activation, and the close is deferred by
    ''' half a second through tmrFormClose instead of happening inside the event.
    ''' </summary>
    Private Sub frmPrdForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If Not varFormActivated Then
            If varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError Then
                tmrFormClose.Interval = 500
                tmrFormClose.Enabled = True
            End If
            varFormActivated = True
        End If
    End Sub
    ''' <summary>
    ''' Closes through mtdFormClose, so this automatic close is not counted as a click on the X.
    ''' </summary>
    Private Sub tmrFormClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrFormClose.Tick
        mtdFormClose()
    End Sub
    ''' <summary>
    ''' Attached to Annuleren by the interactive pages; it records Cancelled before closing.
    ''' </summary>
    Private Sub mtdBtnCancel(ByVal sender As Object, ByVal e As System.EventArgs)
        varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultCancelled
        mtdFormClose()
    End Sub
    ''' <summary>
    ''' Attached to Voltooien on the export summary and the export result page. It keeps whatever
    ''' result the phases recorded.
    ''' </summary>
    Private Sub mtdBtnOk(ByVal sender As Object, ByVal e As System.EventArgs)
        mtdFormClose()
    End Sub

    ''' <summary>
    ''' Clearing varFormClosedByX before Close is what lets mtdFormClosed tell a button close from
    ''' the X.
    ''' </summary>
    Private Sub mtdFormClose()
        varFormClosedByX = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the import path that is handed back, deletes leftover compressed export files, tears
    ''' down the phases and notifies the host. For an import the path is the temp folder plus the
    ''' temp database name, for example the system temp folder followed by Bedrijf.mdb. Every other
    ''' action gets an empty string.
    ''' </summary>
    Private Sub mtdFormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Try

            'is het form gesloten door op een van de knoppen te drukken, of op de X
            If varFormClosedByX Then
                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultCancelled
            End If

            If varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdActionImport Then
                varPrdData.vtvPrdDataImportFolderFileExtName = varImportTempFolderName & varImportTempFileExtNameNoPostfix
            Else
                varPrdData.vtvPrdDataImportFolderFileExtName = ""
            End If
            ' Repeats the cleanup of the compression and writing phases. This covers a close that
            ' happens between those steps, such as Annuleren on the delete-old page.
            clsMtdFile.mtdFileDelete(varExportZipFolderFileExtArray)
            varPhsDiagram.mtdPhsDelete()
            RaiseEvent evtFormClosed(varPrdData, varPrdDataExtra)

        Catch varExce As Exception
            'form is gesloten en alle fasen zijn weg.
            RaiseEvent evtFormClosed(varPrdData, varPrdDataExtra)
        End Try

    End Sub
#End Region

#Region "PrdFase"

#Region "PrdFaseDiagram"
    ''' <summary>
    ''' Registers every phase with its Begin and Einde callbacks and every named transition.
    ''' Handlers can only use transitions registered here. Export and import phases share one
    ''' diagram and meet at PrdExportOfImport.
    ''' </summary>
    Private Sub mtdPrdFaseDiagramCreate(ByVal parPrdAction As clsPrdObject.enmPrdAction)
        'setup nieuw phase diagram
        varPhsDiagram = New clsPhsDiagram

        'define all phases
        With varPhsDiagram
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportOfImportBegin, "PrdExportOfImport", AddressOf mtdPhsPrdExportOfImportEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdBtwAangifteDoorBegin, "PrdBtwAangifteDoor", AddressOf mtdPhsPrdBtwAangifteDoorEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportDatumBegin, "PrdExportDatum", AddressOf mtdPhsPrdExportDatumEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportSelectieMapBegin, "PrdExportSelectieMap", AddressOf mtdPhsPrdExportSelectieMapEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportOverzichtBegin, "PrdExportOverzicht", AddressOf mtdPhsPrdExportOverzichtEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportVoortgangComprimerenBegin, "PrdExportVoortgangComprimeren", AddressOf mtdPhsPrdExportVoortgangComprimerenEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportVerwijderOudeBegin, "PrdExportVerwijderOude", AddressOf mtdPhsPrdExportVerwijderOudeEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportVoortgangSchrijvenBegin, "PrdExportVoortgangSchrijven", AddressOf mtdPhsPrdExportVoortgangSchrijvenEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportResultaatBegin, "PrdExportResultaat", AddressOf mtdPhsPrdExportResultaatEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdExportHandmatigeBlokkeringBegin, "PrdExportHandmatigeBlokkering", AddressOf mtdPhsPrdExportHandmatigeBlokkeringEinde)

            'define all phase overs
            .mtdPhsOverAdd("PrdExportOfImport", "PrdExportOfImportToBtwAangifteDoor", "PrdBtwAangifteDoor")
            .mtdPhsOverAdd("PrdExportOfImport", "PrdExportOfImportToSelectieMap", "PrdExportSelectieMap")
            .mtdPhsOverAdd("PrdExportOfImport", "PrdExportOfImportToOverzicht", "PrdExportOverzicht")
            .mtdPhsOverAdd("PrdExportOfImport", "PrdExportOfImportToHandmatigeBlokkering", "PrdExportHandmatigeBlokkering")

            ' Client export chain: BtwAangifteDoor, ExportDatum, folder, summary. The summary has
            ' no onward transition, because Voltooien there closes the form; compression is
            ' reached only as the initial phase.
            .mtdPhsOverAdd("PrdBtwAangifteDoor", "PrdBtwAangifteDoorToExportDatum", "PrdExportDatum")
            .mtdPhsOverAdd("PrdExportDatum", "PrdExportDatumToSelectieMap", "PrdExportSelectieMap")
            .mtdPhsOverAdd("PrdExportSelectieMap", "PrdExportSelectieMapToOverzicht", "PrdExportOverzicht")

            ' Compression leads to the delete-old page when the target lacks room, or straight to
            ' writing otherwise. Both paths end at the result page.
            .mtdPhsOverAdd("PrdExportVoortgangComprimeren", "PrdExportVoortgangComprimerenToVerwijderOude", "PrdExportVerwijderOude")
            .mtdPhsOverAdd("PrdExportVerwijderOude", "PrdExportVerwijderOudeToVoortgangSchrijven", "PrdExportVoortgangSchrijven")
            .mtdPhsOverAdd("PrdExportVoortgangComprimeren", "PrdExportVoortgangComprimerenToVoortgangSchrijven", "PrdExportVoortgangSchrijven")
            .mtdPhsOverAdd("PrdExportVoortgangSchrijven", "PrdExportVoortgangSchrijvenToResultaat", "PrdExportResultaat")
            .mtdPhsOverAdd("PrdExportHandmatigeBlokkering", "PrdExportHandmatigeBlokkeringToOverzicht", "PrdExportOverzicht")

            ' Backward transitions, each taken by a Vorige handler after it sets varPhsVerder to
            ' False.
            .mtdPhsOverAdd("PrdBtwAangifteDoor", "PrdBtwAangifteDoorToExportOfImport", "PrdExportOfImport")
            .mtdPhsOverAdd("PrdExportSelectieMap", "PrdExportSelectieMapToExportOfImport", "PrdExportOfImport")
            .mtdPhsOverAdd("PrdExportOverzicht", "PrdExportOverzichtToExportOfImport", "PrdExportOfImport")
            .mtdPhsOverAdd("PrdExportHandmatigeBlokkering", "PrdExportHandmatigeBlokkeringToExportOfImport", "PrdExportOfImport")
            .mtdPhsOverAdd("PrdExportDatum", "PrdExportDatumToBtwAangifteDoor", "PrdBtwAangifteDoor")
            .mtdPhsOverAdd("PrdExportSelectieMap", "PrdExportSelectieMapToExportDatum", "PrdExportDatum")
            .mtdPhsOverAdd("PrdExportOverzicht", "PrdExportOverzichtToSelectieMap", "PrdExportSelectieMap")
            .mtdPhsOverAdd("PrdExportVerwijderOude", "PrdExportVerwijderOudeToOverzicht", "PrdExportOverzicht")
            .mtdPhsOverAdd("PrdExportOverzicht", "PrdExportOverzichtToHandmatigeBlokkering", "PrdExportHandmatigeBlokkering")

            ' Import phases run source, summary, writing, decompression and result. There are
            ' backward transitions from the source page, from the summary, and from writing when
            ' it fails.
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdImportSelectieBronBegin, "PrdImportSelectieBron", AddressOf mtdPhsPrdImportSelectieBronEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdImportOverzichtBegin, "PrdImportOverzicht", AddressOf mtdPhsPrdImportOverzichtEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdImportVoortgangSchrijvenBegin, "PrdImportVoortgangSchrijven", AddressOf mtdPhsPrdImportVoortgangSchrijvenEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdImportVoortgangDecomprimerenBegin, "PrdImportVoortgangDecomprimeren", AddressOf mtdPhsPrdImportVoortgangDecomprimerenEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdImportResultaatBegin, "PrdImportResultaat", AddressOf mtdPhsPrdImportResultaatEinde)

            .mtdPhsOverAdd("PrdExportOfImport", "PrdExportOfImportToSelectieBron", "PrdImportSelectieBron")
            .mtdPhsOverAdd("PrdImportSelectieBron", "PrdImportSelectieBronToOverzicht", "PrdImportOverzicht")
            .mtdPhsOverAdd("PrdImportOverzicht", "PrdImportOverzichtToVoortgangSchrijven", "PrdImportVoortgangSchrijven")
            .mtdPhsOverAdd("PrdImportVoortgangSchrijven", "PrdImportVoortgangSchrijvenToVoortgangDecomprimeren", "PrdImportVoortgangDecomprimeren")
            .mtdPhsOverAdd("PrdImportVoortgangDecomprimeren", "PrdImportVoortgangDecomprimerenToResultaat", "PrdImportResultaat")
            .mtdPhsOverAdd("PrdImportSelectieBron", "PrdImportSelectieBronToExportOfImport", "PrdExportOfImport")
            .mtdPhsOverAdd("PrdImportOverzicht", "PrdImportOverzichtToSelectieBron", "PrdImportSelectieBron")
            .mtdPhsOverAdd("PrdImportVoortgangSchrijven", "PrdImportVoortgangSchrijvenToOverzicht", "PrdImportOverzicht")

            ' Geen means a fresh wizard starting at the action choice. Any other action, such as
            ' ExportDeelB on the second export pass, starts at compression.
            If parPrdAction = clsPrdObject.enmPrdAction.encPrdActionGeen Then
                varPhsVerder = True
                .mtdPhsFaseInitial("PrdExportOfImport")
            Else
                varPhsVerder = True
                .mtdPhsFaseInitial("PrdExportVoortgangComprimeren")
            End If

        End With

    End Sub
#End Region

#Region "PrdExportOfImport"

    ''' <summary>
    ''' Shows the action choice. Volgende starts enabled only when varPrdData already carries an
    ''' action, for example after a return from a later page. Otherwise it stays disabled until the
    ''' control raises evtButtonEnable.
    ''' </summary>
    Private Sub mtdPhsPrdExportOfImportBegin()
        'create user control and init it
        prpKopTitelSet = "Keuze actie"

        If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
            prpKopTekstSet = "Geef aan welke actie u wilt uitvoeren."
        Else
            prpKopTekstSet = ""
        End If

        varUsrPrdExportOfImport = New usrPrdExportOfImport(varPrdData)

        Dim varVolgendeEnable As Boolean = Not (varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdActionGeen)
        prpbtnVolgendeEnableSet = varVolgendeEnable


        With varUsrPrdExportOfImport
            prpBtnVorigeVisibleSet = False
            prpBtnVolgendeVisibleSet = True
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = True

            ' Enter presses Volgende and Escape presses Annuleren on this page.
            Me.AcceptButton = btnVolgende
            If varVolgendeEnable = True Then prpBtnFocusSet = enmCtrWizardButton.encCtrWizardButtonVolgende
            Me.CancelButton = btnAnnuleren

            .Parent = Me
            .Name = "usrPrdReadExportOfImport"
            .Location = New Point(0, prpUserControlsTop)
            ' Step controls fill the width left of txtHistoryInfo minus a 3-pixel gap. Every page
            ' uses the same placement, top and height.
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 1
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        End With

        ' Handlers added in each Begin are removed in the matching Einde. Without the
        ' RemoveHandler, the old page's handler would still fire when the next page uses the same
        ' button.
        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVolgende.Click, AddressOf mtdPhsPrdExportOfImportToVolgende

    End Sub

    ''' <summary>
    ''' Stores the chosen action, then picks the transition. Import by an accountant, and any action
    ''' not listed, takes no transition, so the wizard stays on this page.
    ''' </summary>
    Private Sub mtdPhsPrdExportOfImportToVolgende(ByVal sender As Object, ByVal e As System.EventArgs)
        varPrdData.vtvPrdDataAction = varUsrPrdExportOfImport.prpActionGet

        Select Case varPrdData.vtvPrdDataAction

            Case clsPrdObject.enmPrdAction.encPrdActionExportDeelA
                If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                    varPhsDiagram.mtdPhsOver("PrdExportOfImportToBtwAangifteDoor")
                Else
                    varPhsDiagram.mtdPhsOver("PrdExportOfImportToSelectieMap")
                End If

            Case clsPrdObject.enmPrdAction.encPrdActionImport
                If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                    varPhsDiagram.mtdPhsOver("PrdExportOfImportToSelectieBron")
                Else
                    'do not go on.
                End If

            Case clsPrdObject.enmPrdAction.encPrdControleOpheffen, clsPrdObject.enmPrdAction.encPrdExportOpheffen
                varPhsDiagram.mtdPhsOver("PrdExportOfImportToOverzicht")

            Case clsPrdObject.enmPrdAction.encPrdBlokkeringAanbrengen
                varPhsDiagram.mtdPhsOver("PrdExportOfImportToHandmatigeBlokkering")

        End Select
    End Sub

    ''' <summary>
    ''' The chosen action was already written into varPrdData by the Volgende handler, so nothing is
    ''' read back here.
    ''' </summary>
    Private Sub mtdPhsPrdExportOfImportEinde()
        'destroy user control
        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        RemoveHandler btnVolgende.Click, AddressOf mtdPhsPrdExportOfImportToVolgende
        With varUsrPrdExportOfImport
            .Parent = Nothing
        End With
        varUsrPrdExportOfImport = Nothing

    End Sub
#End Region

#Region "PrdBtwAangifteDoor"

    ''' <summary>
    ''' The control receives the re-export flag, the current choice and vtvPrdKlantHeeftBoek, and
    ''' the header says input is blocked on a re-export. Volgende is disabled while the stored
    ''' choice is Geen.
    ''' </summary>
    Private Sub mtdPhsPrdBtwAangifteDoorBegin()
        'create user control and init it
        prpKopTitelSet = "Btw-aangifte"
        If varPrdData.vtvPrdIsHerExport = True Then
            prpKopTekstSet = "Bij opnieuw exporteren is invoer geblokkeerd."
        Else
            prpKopTekstSet = "Geef aan wie de Btw-aangifte verzorgt."
        End If

        varUsrPrdBtwAangifteDoor = New usrPrdBtwAangifteDoor(varPrdData.vtvPrdIsHerExport, varPrdData.vtvPrdBtwAangifteDoor, varPrdData.vtvPrdKlantHeeftBoek)

        prpbtnVolgendeEnableSet = Not varPrdData.vtvPrdBtwAangifteDoor = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntGeen

        With varUsrPrdBtwAangifteDoor

            prpBtnVorigeVisibleSet = True
            prpBtnVolgendeVisibleSet = True
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = True

            Me.AcceptButton = btnVolgende
            Me.CancelButton = btnAnnuleren

            .Parent = Me
            .Name = "usrPrdBtwAangifteDoor"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        End With

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVolgende.Click, AddressOf mtdPhsPrdBtwAangifteDoorToExportDatum
        AddHandler btnVorige.Click, AddressOf mtdPhsPrdBtwAangifteDoorToExportOfImport

    End Sub
    Private Sub mtdPhsPrdBtwAangifteDoorToExportDatum(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdBtwAangifteDoorToExportDatum")
    End Sub
    Private Sub mtdPhsPrdBtwAangifteDoorToExportOfImport(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdBtwAangifteDoorToExportOfImport")
    End Sub
    ''' <summary>
    ''' Reads the choice back before unparenting the control, so the choice survives both Volgende
    ''' and Vorige.
    ''' </summary>
    Private Sub mtdPhsPrdBtwAangifteDoorEinde()
        'get data and destroy userControl
        With varUsrPrdBtwAangifteDoor
            RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
            RemoveHandler btnVolgende.Click, AddressOf mtdPhsPrdBtwAangifteDoorToExportDatum
            RemoveHandler btnVorige.Click, AddressOf mtdPhsPrdBtwAangifteDoorToExportOfImport

            varPrdData.vtvPrdBtwAangifteDoor = .prpBtwAangifteDoor
            .Parent = Nothing
        End With
        varUsrPrdBtwAangifteDoor = Nothing

    End Sub
#End Region

#Region "PrdExportDatum"

    ''' <summary>
    ''' The date starts at the stored end date on a re-export and at today's date otherwise.
    ''' DateValue on the text of Now drops the time of day.
    ''' </summary>
    Private Sub mtdPhsPrdExportDatumBegin()
        'create user control and init it
        prpKopTitelSet = "Einddatum"

        If varPrdData.vtvPrdIsHerExport = True Then
            prpKopTekstSet = "Bij opnieuw exporteren is invoer geblokkeerd."
        Else
            prpKopTekstSet = "Geef aan tot en met welke datum u de boekingen door uw accountant wilt laten bijwerken."
        End If

        varUsrPrdExportDatum = New usrPrdExportDatum(varPrdData.vtvPrdIsHerExport, IIf(varPrdData.vtvPrdIsHerExport = True, varPrdData.vtvPrdDataExportDatumTotEnMet, DateValue(Now.ToString)))

        With varUsrPrdExportDatum

            prpBtnVorigeVisibleSet = True
            prpBtnVolgendeVisibleSet = True
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = True

            Me.AcceptButton = btnVolgende
            Me.CancelButton = btnAnnuleren

            prpBtnFocusSet = enmCtrWizardButton.encCtrWizardButtonVolgende

            .Parent = Me
            .Name = "usrPrdExportDatum"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        End With

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVolgende.Click, AddressOf mtdPhsPrdExportDatumToExportSelectieMap
        AddHandler btnVorige.Click, AddressOf mtdPhsPrdExportDatumToBtwAangifteDoor

    End Sub
    Private Sub mtdPhsPrdExportDatumToExportSelectieMap(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdExportDatumToSelectieMap")
    End Sub
    Private Sub mtdPhsPrdExportDatumToBtwAangifteDoor(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdExportDatumToBtwAangifteDoor")
    End Sub
    ''' <summary>
    ''' Writes the chosen end date into varPrdData. The summary shows it from there, and the header
    ''' writes it as its date field.
    ''' </summary>
    Private Sub mtdPhsPrdExportDatumEinde()
        'get data and destroy userControl
        With varUsrPrdExportDatum
            RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
            RemoveHandler btnVolgende.Click, AddressOf mtdPhsPrdExportDatumToExportSelectieMap
            RemoveHandler btnVorige.Click, AddressOf mtdPhsPrdExportDatumToBtwAangifteDoor

            varPrdData.vtvPrdDataExportDatumTotEnMet = .prpExportDatumTotEnMet
            .Parent = Nothing
        End With
        varUsrPrdExportDatum = Nothing

    End Sub
#End Region

#Region "PrdExportSelectieMap"

    ''' <summary>
    ''' Shows the target folder and the password. The target name computed below uses the same
    ''' formula as Load, so a first pass and a second pass agree on the file name.
    ''' </summary>
    Private Sub mtdPhsPrdExportSelectieMapBegin()
        'create user control and init it
        prpKopTitelSet = "Doelmap"
        prpKopTekstSet = "Geef aan waar u wilt dat het geëxporteerde bestand wordt opgeslagen. " & _
                         "Als u dit wilt kunt u het bestand beveiligen met een wachtwoord."
        varUsrPrdExportSelectieMap = New usrPrdExportSelectieMap

        With varUsrPrdExportSelectieMap

            prpBtnVorigeVisibleSet = True
            prpBtnVolgendeVisibleSet = True
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = True

            Me.AcceptButton = btnVolgende
            Me.CancelButton = btnAnnuleren

            prpBtnFocusSet = enmCtrWizardButton.encCtrWizardButtonVolgende

            .Parent = Me
            .Name = "usrPrdExportSelectieMap"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            ' The control is filled from varPrdData and from the stored password, so a return
            ' visit shows the earlier input.
            .mtdPrdDataInstellen(varPrdData)
            .prpWachtWoord = varPrdData.vtvPrdDataExportZipWachtwoord

            If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                varExportDoelFileExtNameNoPostfix = varExportBronFileNameNoPrefix & " - Uitwisseling " & CStr(varPrdData.vtvPrdDataExportId) & ".ssc"
            Else
                varExportDoelFileExtNameNoPostfix = varExportBronFileNameNoPrefix & " - Uitwisseling " & CStr(varPrdData.vtvPrdDataExportId) & " gecontroleerd.ssa"
            End If

        End With

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVolgende.Click, AddressOf mtdPhsPrdExportSelectieMapToOverzicht
        AddHandler btnVorige.Click, AddressOf mtdPhsPrdExportSelectieMapToVorige

    End Sub
    Private Sub mtdPhsPrdExportSelectieMapToOverzicht(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdExportSelectieMapToOverzicht")
    End Sub
    ''' <summary>
    ''' Goes back along the path that led here: client exports came through ExportDatum, while
    ''' accountant exports came straight from the choice page.
    ''' </summary>
    Private Sub mtdPhsPrdExportSelectieMapToVorige(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = False

        If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
            varPhsDiagram.mtdPhsOver("PrdExportSelectieMapToExportDatum")
        Else
            varPhsDiagram.mtdPhsOver("PrdExportSelectieMapToExportOfImport")
        End If
    End Sub
    ''' <summary>
    ''' Reads the folder from the control's nested text box and reads the password. It then obtains
    ''' the drive name of that folder for a possible out-of-space message during compression.
    ''' </summary>
    Private Sub mtdPhsPrdExportSelectieMapEinde()
        'get data and destroy userControl
        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        RemoveHandler btnVolgende.Click, AddressOf mtdPhsPrdExportSelectieMapToOverzicht
        RemoveHandler btnVorige.Click, AddressOf mtdPhsPrdExportSelectieMapToVorige

        varPrdData.vtvPrdDataExportDoelFolderName = varUsrPrdExportSelectieMap.usrDlgExportSelectieMap.usrTxtDlgFolder.Text
        varPrdData.vtvPrdDataExportZipWachtwoord = varUsrPrdExportSelectieMap.prpWachtWoord
        clsMtdDrive.mtdDriveInfoGet(varPrdData.vtvPrdDataExportDoelFolderName, varExportDoelDriveName)

        With varUsrPrdExportSelectieMap
            .Parent = Nothing
        End With
        varUsrPrdExportSelectieMap = Nothing
    End Sub
#End Region

#Region "PrdExportOverzicht"

    ''' <summary>
    ''' Summary shown before the action runs. For ExportOpheffen the control gets True in its
    ''' constructor, Enter and focus go to Vorige, and Voltooien starts disabled. Only the control's
    ''' evtButtonEnable can then allow finishing.
    ''' </summary>
    Private Sub mtdPhsPrdExportOverzichtBegin()
        'create user control and init it
        prpKopTitelSet = "Controle"
        prpKopTekstSet = "Druk op Voltooien om de onderstaande actie uit te voeren."
        varUsrPrdExportOverzicht = New usrPrdOverzicht(varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdExportOpheffen)

        With varUsrPrdExportOverzicht
            prpBtnVorigeVisibleSet = True
            prpBtnVolgendeVisibleSet = False
            prpBtnVoltooienVisibleSet = True
            prpBtnAnnulerenVisibleSet = True

            If varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdExportOpheffen Then
                Me.AcceptButton = btnVorige
                prpBtnFocusSet = enmCtrWizardButton.encCtrWizardButtonVorige
                prpBtnVoltooienEnableSet = False
            Else
                Me.AcceptButton = btnVoltooien
                prpBtnFocusSet = enmCtrWizardButton.encCtrWizardButtonVoltooien
                prpBtnVoltooienEnableSet = True
            End If

            Me.CancelButton = btnAnnuleren

            .Parent = Me
            .Name = "usrPrdExportOverzicht"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            Dim varPrdBlkDatumNieuw As String
            Dim varPrdBlkDatumOud As String

            ' Only a client ExportDeelA fills the rows; an accountant ExportDeelA leaves them as
            ' the control built them.
            If varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdActionExportDeelA Then
                If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                    .mtdOmschrijving("Gekozen actie:", "Datum tot en met:", "Btw aangifte door:", "Opslaglocatie:")
                    .mtdWaarde("Periode naar accountant exporteren", varPrdData.vtvPrdDataExportDatumTotEnMet.ToString("dd-MM-yyyy"), CStr(IIf(varPrdData.vtvPrdBtwAangifteDoor = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntAccountant, "Accountant", "Mijzelf")), varPrdData.vtvPrdDataExportDoelFolderName)
                End If
            ElseIf varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdControleOpheffen Then
                .mtdOmschrijving("Gekozen actie:", "LET OP", "", "")
                .mtdWaarde("Boekingen laatst gecontroleerde periode vrijgeven", "U kunt de controle zelf NIET meer aanbrengen.", "", "")
            ElseIf varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdExportOpheffen Then
                .mtdOmschrijving("Gekozen actie:", "LET OP", "", "")
                .mtdWaarde("Laatste export naar accountant opheffen", "Het gevolg is, dat uw geëxporteerde administratie NIET meer te importeren is.", "Hierdoor moet uw accountant mogelijk veel werkzaamheden opnieuw uitvoeren!", "")
            ElseIf varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdBlokkeringAanbrengen Then
                .mtdOmschrijving("Gekozen actie:", "Oude datum", "Nieuwe datum", "")
                ' A blocking date not later than the threshold date in the code counts as none and
                ' is shown as Geen.
                If varHandmatigeBlokkeerdatumOorspr > CType("1-1-1900", Date) Then
                    varPrdBlkDatumOud = clsMtdString.mtdStringDateTime(varHandmatigeBlokkeerdatumOorspr, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD)
                Else
                    varPrdBlkDatumOud = "Geen"
                End If
                If varPrdData.vtvPrdDataExportHandmatigeBlokkeerDatum > CType("1-1-1900", Date) Then
                    varPrdBlkDatumNieuw = clsMtdString.mtdStringDateTime(varPrdData.vtvPrdDataExportHandmatigeBlokkeerDatum, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD)
                Else
                    varPrdBlkDatumNieuw = "Geen"
                End If
                .mtdWaarde("Periode blokkeren zonder exporteren", varPrdBlkDatumOud, varPrdBlkDatumNieuw, "")
            End If

        End With

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVoltooien.Click, AddressOf mtdBtnOk
        AddHandler btnVorige.Click, AddressOf mtdPhsPrdExportOverzichtToVorige
    End Sub

    ''' <summary>
    ''' Vorige returns to the page that led here. ExportDeelA, for client or accountant, falls into
    ''' the Else branch and came from the folder page.
    ''' </summary>
    Private Sub mtdPhsPrdExportOverzichtToVorige(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = False

        Select Case varPrdData.vtvPrdDataAction
            Case clsPrdObject.enmPrdAction.encPrdControleOpheffen, clsPrdObject.enmPrdAction.encPrdExportOpheffen, clsPrdObject.enmPrdAction.encPrdOpheffenOngedaanMaken
                varPhsDiagram.mtdPhsOver("PrdExportOverzichtToExportOfImport")

            Case clsPrdObject.enmPrdAction.encPrdBlokkeringAanbrengen
                varPhsDiagram.mtdPhsOver("PrdExportOverzichtToHandmatigeBlokkering")

            Case Else
                varPhsDiagram.mtdPhsOver("PrdExportOverzichtToSelectieMap")

        End Select

    End Sub
    ''' <summary>
    ''' Nothing is read back, because the summary only displays. Voltooien here closes the form
    ''' through mtdBtnOk.
    ''' </summary>
    Private Sub mtdPhsPrdExportOverzichtEinde()

        'get data and destroy userControl
        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        RemoveHandler btnVoltooien.Click, AddressOf mtdBtnOk
        RemoveHandler btnVorige.Click, AddressOf mtdPhsPrdExportOverzichtToVorige

        With varUsrPrdExportOverzicht
            .Parent = Nothing
        End With
        varUsrPrdExportOverzicht = Nothing
    End Sub
#End Region

#Region "Voortgang prd Export"

#Region "PrdExportVoortgangComprimeren ()"
    ''' <summary>
    ''' Compression step, run straight after load for ExportDeelB. The result is set to Ok first and
    ''' only lowered on failure. A failing header leaves through Exit Sub with Error recorded, which
    ''' skips compression and the cleanup below. The form then closes through the Activated timer.
    ''' Any other failure shows its message on this step, records Error and leaves through Voltooien.
    ''' </summary>
    Private Sub mtdPhsPrdExportVoortgangComprimerenBegin()
        'create user control
        prpKopTitelSet = "De periode wordt geëxporteerd."
        prpKopTekstSet = ""
        varUsrPrdExportVoortgangComprimeren = New usrPrdExportVoortgangComprimeren

        ' All four buttons are hidden while compressing. The user cannot leave this page until
        ' Voltooien is shown after a failure.
        With varUsrPrdExportVoortgangComprimeren
            prpBtnVorigeVisibleSet = False
            prpBtnVolgendeVisibleSet = False
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = False

            .Parent = Me
            .Name = "usrPrdExportVoortgangComprimeren"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            Try
                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultOk

                Select Case varPrdData.vtvPrdDataAction
                    Case clsPrdObject.enmPrdAction.encPrdActionExportDeelB

                        If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                            ' Example: the client header name is Bedrijf - Uitwisseling 7; the
                            ' accountant name stops after Uitwisseling, keeping its trailing
                            ' space.
                            varExportDoelPcFileName = varExportBronFileNameNoPrefix & " - Uitwisseling " & CStr(varPrdData.vtvPrdDataExportId)
                            If Not mtdPrdHeaderCreate() Then
                                varPrdDataExtra.vtvPrdDataExtraErrMsg = "Het is niet gelukt om de benodigde header aan te maken."
                                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError
                                Exit Sub
                            End If
                        Else
                            varExportDoelPcFileName = varExportBronFileNameNoPrefix & " - Uitwisseling "
                            If Not mtdPrdHeaderCreate() Then
                                varPrdDataExtra.vtvPrdDataExtraErrMsg = "Het is niet gelukt om de benodigde header aan te maken."
                                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError
                                Exit Sub
                            End If
                        End If
                End Select


            Catch varErr As Exception
                varPrdDataExtra.vtvPrdDataExtraErrMsg = varErr.ToString
                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError
            End Try

            ' Only the source temp database is zipped, with vtvPrdDataExportZipWachtwoord as
            ' password. The resulting file list is held in varExportZipFolderFileExtArray for
            ' every later cleanup.
            varExportPrdFilesToZip(0) = varPrdData.vtvPrdDataExportBronTempFolderFileExtName
            ' On failure a message is set on the control. No transition is taken, so the wizard
            ' stays on this step until Voltooien.
            If Not .mtdPrdZip(varExportPrdFilesToZip, varPrdData.vtvPrdDataExportZipWachtwoord, varExportZipFolderFileExtArray) Then
                varUsrPrdExportVoortgangComprimeren.prpFoutmelding = "Het comprimeren van de gegevens is niet gelukt"
            Else

                ' The writer gets the password, the header bytes, the zip files, the client or
                ' accountant file type and the program version. It then gets the target path,
                ' built from the folder with a trailing backslash plus the target name.
                varExportFrkWrite = New clsFrkWrite
                With varExportFrkWrite

                    Dim varPcFileType As clsFrkSupport.enmFrkFileType
                    Dim varPcFileExt As String
                    ' The extension is a search pattern for existing period files of the same kind
                    ' in the target folder.
                    If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                        varPcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeKlantExportAccess
                        varPcFileExt = "*.ssc"
                    Else
                        varPcFileType = clsFrkSupport.enmFrkFileType.encFrkFileTypeAccntExportAccess
                        varPcFileExt = "*.ssa"
                    End If


                    If Not .mtdFrkSrcFileInfoSet(varPrdData.vtvPrdDataExportZipWachtwoord, varPrdHeaderByteArray, Nothing, varExportZipFolderFileExtArray, varPcFileType, conPrdPrgVersionNumber) Then
                        varUsrPrdExportVoortgangComprimeren.prpFoutmelding = "Het instellen van de export-gegevens (1) is niet gelukt"
                    Else
                        Select Case .mtdFrkTrgFileInfoSet(clsMtdString.mtdStringCharEndWith(varPrdData.vtvPrdDataExportDoelFolderName, "\") & varExportDoelFileExtNameNoPostfix, Nothing, "Periode uitwisseling")
                            Case clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot
                                ' UBound of an empty result is -1. So at least one existing file
                                ' matching the pattern sends the user to the delete-old page to
                                ' free space, and with none the shortage is reported instead.
                                If UBound(System.IO.Directory.GetFiles(varPrdData.vtvPrdDataExportDoelFolderName, varPcFileExt)) >= 0 Then
                                    varPhsVerder = True
                                    varPhsDiagram.mtdPhsOver("PrdExportVoortgangComprimerenToVerwijderOude")
                                    ' Leaving here skips the deletion below, so the compressed
                                    ' files stay for the writing step.
                                    Exit Sub
                                Else
                                    varUsrPrdExportVoortgangComprimeren.prpFoutmelding = "De disk in drive " & varExportDoelDriveName & " bevat momenteel te weinig vrije ruimte."
                                End If
                            ' Every result above encFrkWriteInfoErrorFileFitNot (a number of target files) counts as success. This
                            ' depends on the order of the enmFrkWriteInfo values, so reordering
                            ' that enum changes which outcomes move on to writing.
                            Case Is >= clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot
                                'ga vergeten da er ruimte problemen waren.
                                varPhsVerder = True
                                varPhsDiagram.mtdPhsOver("PrdExportVoortgangComprimerenToVoortgangSchrijven")
                                Exit Sub
                            Case Else
                                varUsrPrdExportVoortgangComprimeren.prpFoutmelding = "Het instellen van de export-gegevens (2) is niet gelukt"
                        End Select

                    End If

                End With
            End If

            ' IMPORTANT: Verwijder de comprimeerde bestanden na de verwerking!
            clsMtdFile.mtdFileDelete(varExportZipFolderFileExtArray)

            ' Only a failure gets here. Error is recorded on Voltooien: recorded now, the Activated
            ' timer would close the form before the message is read.
            prpBtnVoltooienVisibleSet = True
            Me.AcceptButton = btnVoltooien
            AddHandler btnVoltooien.Click, AddressOf mtdPhsPrdExportVoortgangComprimerenToSluiten

        End With
    End Sub
    ''' <summary>
    ''' Copies the message shown on the control into ErrMsg, replacing any exception text stored
    ''' earlier, and closes with Error.
    ''' </summary>
    Private Sub mtdPhsPrdExportVoortgangComprimerenToSluiten(ByVal sender As Object, ByVal e As System.EventArgs)
        varPrdDataExtra.vtvPrdDataExtraErrMsg = varUsrPrdExportVoortgangComprimeren.lblFoutmelding.Text
        varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError
        mtdFormClose()
    End Sub

    ''' <summary>
    ''' Only the Voltooien handler needs removing, because this phase adds no other button handler.
    ''' </summary>
    Private Sub mtdPhsPrdExportVoortgangComprimerenEinde()
        RemoveHandler btnVoltooien.Click, AddressOf mtdPhsPrdExportVoortgangComprimerenToSluiten
        varUsrPrdExportVoortgangComprimeren.Parent = Nothing
        varUsrPrdExportVoortgangComprimeren = Nothing
    End Sub
#End Region

#Region "PrdExportVerwijderOude ()"

    ''' <summary>
    ''' Lets the user pick old period files in the target folder to make room. It shows the size the
    ''' writer needs next to the free drive space, both formatted with N0 (group separators, no
    ''' decimals).
    ''' </summary>
    Private Sub mtdPhsPrdExportVerwijderOudeBegin()
        'toon gebruikerscontol en vul waarden
        prpKopTitelSet = "Verwijderen oude periodes."
        prpKopTekstSet = "Zorgen voor voldoende ruimte om de periode te kunnen schrijven."
        varUsrPrdExportVerwijderOude = New usrPrdExportVerwijderOude()

        With varUsrPrdExportVerwijderOude
            prpBtnVorigeVisibleSet = True
            prpBtnVolgendeVisibleSet = True
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = True

            Me.AcceptButton = btnVolgende
            Me.CancelButton = btnAnnuleren

            .Parent = Me
            .Name = "usrPrdExportVerwijderOude"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .prpFrkWriteSet = varExportFrkWrite

            .lblPrdSpaceRequired.Text = varExportFrkWrite.prpFrkTrgFileSizeGet.ToString("N0")
            ' GetExtension of Bedrijf - Uitwisseling 7.ssc gives .ssc, so the filter becomes
            ' *.ssc. For an accountant target ending in gecontroleerd.ssa the filter becomes
            ' *.ssa.
            .usrLvwPrdDel.mtdLvwFileDataSet("*" & IO.Path.GetExtension(varExportDoelFileExtNameNoPostfix))
            .usrLvwPrdDel.mtdLvwFileDataSet(varPrdData.vtvPrdDataExportDoelFolderName, varVerwijderOudeSorteerMethode, varVerwijderOudeSorteerKolom)

            .lblPrdSpaceAvailable.Text = .usrLvwPrdDel.prpLvwFileDriveSpaceFreeGet.ToString("N0")
            ' The earlier selection is applied after the folder has been loaded, since it refers
            ' to entries of that list.
            .usrLvwPrdDel.prpLvwFileSelectedArraySet = varPrdFilesToDelete
            .mtdPrdDataUpdate()
        End With

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVolgende.Click, AddressOf mtdPhsPrdExportVerwijderOudeToVoortgangSchrijven
        AddHandler btnVorige.Click, AddressOf mtdPhsPrdExportVerwijderOudeToOverzicht
    End Sub
    ''' <summary>
    ''' Asks for confirmation only when files are selected. Answering No keeps the wizard on this
    ''' page.
    ''' </summary>
    Private Sub mtdPhsPrdExportVerwijderOudeToVoortgangSchrijven(ByVal sender As Object, ByVal e As System.EventArgs)

        If varUsrPrdExportVerwijderOude.usrLvwPrdDel.SelectedItems.Count > 0 Then
            If MsgBox("Wilt u de geselecteerde periode(s) wissen?", MsgBoxStyle.YesNo, "Periode uitwisseling") = MsgBoxResult.No Then Exit Sub
        End If

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdExportVerwijderOudeToVoortgangSchrijven")
    End Sub
    Private Sub mtdPhsPrdExportVerwijderOudeToOverzicht(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdExportVerwijderOudeToOverzicht")
    End Sub
    ''' <summary>
    ''' Saves the selection and sort settings before the control is released, so the next Begin can
    ''' restore them.
    ''' </summary>
    Private Sub mtdPhsPrdExportVerwijderOudeEinde()

        With varUsrPrdExportVerwijderOude
            varPrdFilesToDelete = .usrLvwPrdDel.prpLvwFileSelectedArrayGet
            varVerwijderOudeSorteerMethode = .usrLvwPrdDel.prpLvwFileSorteerMethodeGet
            varVerwijderOudeSorteerKolom = .usrLvwPrdDel.prpLvwFileSorteerKolomGet

            RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
            RemoveHandler btnVolgende.Click, AddressOf mtdPhsPrdExportVerwijderOudeToVoortgangSchrijven
            RemoveHandler btnVorige.Click, AddressOf mtdPhsPrdExportVerwijderOudeToOverzicht
            .Parent = Nothing
        End With
        varUsrPrdExportVerwijderOude = Nothing
    End Sub

#End Region

#Region "PrdExportVoortgangSchrijven ()"
    ''' <summary>
    ''' Writes the target file with the prepared writer and records the outcome. It then moves to
    ''' the result page whether writing succeeded or not, and the compressed files are deleted in
    ''' both cases.
    ''' </summary>
    Private Sub mtdPhsPrdExportVoortgangSchrijvenBegin()
        'Voortgang exporteren ...
        'maak usercontrol
        prpKopTitelSet = "Voortgang verwerking export"
        prpKopTekstSet = "Voor de juiste voortgang dient u de volgende vraag te beantwoorden."
        varUsrPrdExportVoortgangSchrijven = New usrPrdExportVoortgangSchrijven

        With varUsrPrdExportVoortgangSchrijven
            prpBtnVorigeVisibleSet = False
            prpBtnVolgendeVisibleSet = False
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = False

            If .mtdPrdWrite(varExportFrkWrite) = True Then
                ' ErrMsg is cleared on success, so a message stored by an earlier step does not
                ' reach the host together with Ok.
                varPrdDataExtra.vtvPrdDataExtraErrMsg = ""
                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultOk
            Else
                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError
                varPrdDataExtra.vtvPrdDataExtraErrMsg = "Het maken van de export is afgebroken of is niet gelukt."
            End If

        End With

        ' IMPORTANT: Verwijder de comprimeerde bestanden na de verwerking!
        clsMtdFile.mtdFileDelete(varExportZipFolderFileExtArray)

        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdExportVoortgangSchrijvenToResultaat")

    End Sub
    Private Sub mtdPhsPrdExportVoortgangSchrijvenEinde()
        varUsrPrdExportVoortgangSchrijven.Parent = Nothing
        varUsrPrdExportVoortgangSchrijven = Nothing
    End Sub
#End Region


#Region "PrdExportResultaat"

    ''' <summary>
    ''' Final export page. Voltooien is relabelled Sluiten with Alt+S and closes through mtdBtnOk,
    ''' keeping the result recorded by the writing step. Only a client ExportDeelB fills the summary
    ''' rows and shows btnExplorer.
    ''' </summary>
    Private Sub mtdPhsPrdExportResultaatBegin()
        'create user control and init it
        prpKopTitelSet = "Exporteren is voltooid"
        prpKopTekstSet = "Klik op Bladeren om de locatie te selecteren waar de periode is opgeslagen."
        varUsrPrdExportOverzicht = New usrPrdOverzicht(False)

        With varUsrPrdExportOverzicht

            prpBtnVorigeVisibleSet = False
            prpBtnVolgendeVisibleSet = False
            prpBtnVoltooienVisibleSet = True
            prpBtnAnnulerenVisibleSet = False

            Me.AcceptButton = btnVoltooien
            prpBtnVoltooienTextSet = "&Sluiten"
            prpBtnFocusSet = enmCtrWizardButton.encCtrWizardButtonVoltooien

            .Parent = Me
            .Name = "usrPrdExportOverzicht"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .lblInstellingenKeuze.Text = "U heeft de volgende taak uitgevoerd:"


            Dim varPrdBlkDatumNieuw As String
            Dim varPrdBlkDatumOud As String

            If varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdActionExportDeelB Then
                If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                    .mtdOmschrijving("Uitgevoerde actie:", "Datum tot en met:", "Btw aangifte door:", "Opslaglocatie:")
                    .mtdWaarde("Periode exporteren", varPrdData.vtvPrdDataExportDatumTotEnMet.ToString("dd-MM-yyyy"), CStr(IIf(varPrdData.vtvPrdBtwAangifteDoor = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntAccountant, "Accountant", "Mijzelf")), varPrdData.vtvPrdDataExportDoelFolderName)
                    .btnExplorer.Visible = True
                End If
            ElseIf varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdControleOpheffen Then
                .mtdOmschrijving("Uitgevoerde actie:", "LET OP", "", "")
                .mtdWaarde("Controle opgeheven", "U kunt de controle zelf NIET meer aanbrengen.", "", "")
            ElseIf varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdExportOpheffen Then
                .mtdOmschrijving("Uitgevoerde actie:", "LET OP", "", "")
                .mtdWaarde("Export opgeheven", "Het gevolg is, dat uw geëxporteerde administratie NIET meer te importeren is.", "Hierdoor moet uw accountant mogelijk veel werkzaamheden opnieuw uitvoeren!", "")
            ElseIf varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdBlokkeringAanbrengen Then
                .mtdOmschrijving("Uitgevoerde actie:", "Oude datum", "Nieuwe datum", "")
                If varHandmatigeBlokkeerdatumOorspr > CType("1-1-1900", Date) Then
                    varPrdBlkDatumOud = clsMtdString.mtdStringDateTime(varHandmatigeBlokkeerdatumOorspr, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD)
                Else
                    varPrdBlkDatumOud = "Geen"
                End If
                If varPrdData.vtvPrdDataExportHandmatigeBlokkeerDatum > CType("1-1-1900", Date) Then
                    varPrdBlkDatumNieuw = clsMtdString.mtdStringDateTime(varPrdData.vtvPrdDataExportHandmatigeBlokkeerDatum, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD)
                Else
                    varPrdBlkDatumNieuw = "Geen"
                End If
                .mtdWaarde("Periode handmatig geblokkeerd", varPrdBlkDatumOud, varPrdBlkDatumNieuw, "")
            End If

        End With

        AddHandler btnVoltooien.Click, AddressOf mtdBtnOk
        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel

    End Sub

    ''' <summary>
    ''' Restores the Voltooien caption, with its Alt+L shortcut, that the result page replaced.
    ''' </summary>
    Private Sub mtdPhsPrdExportResultaatEinde()
        varUsrPrdResultaat.Parent = Nothing
        varUsrPrdResultaat = Nothing

        RemoveHandler btnVoltooien.Click, AddressOf mtdBtnOk
        prpBtnVoltooienTextSet = "Vo&ltooien"

    End Sub

#End Region

#Region "PrdHandmatigeBlokkering"

    ''' <summary>
    ''' Lets the user set or clear a blocking date without exporting. The control receives the date
    ''' from load time and the currently chosen date.
    ''' </summary>
    Private Sub mtdPhsPrdExportHandmatigeBlokkeringBegin()
        'create user control and init it
        prpKopTitelSet = "Periode (de)blokkeren zonder exporteren"
        prpKopTekstSet = "Geef aan of u boekingen tot een bepaalde periode wilt blokkeren."

        varUsrPrdExportHandmatigeBlokkering = New usrPrdExportHandmatigeBlokkering(varHandmatigeBlokkeerdatumOorspr, varPrdData.vtvPrdDataExportHandmatigeBlokkeerDatum)

        With varUsrPrdExportHandmatigeBlokkering

            prpBtnVorigeVisibleSet = True
            prpBtnVolgendeVisibleSet = True
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = True

            Me.AcceptButton = btnVolgende
            Me.CancelButton = btnAnnuleren

            .Parent = Me
            .Name = "usrPrdExportHandmatigeBlokkering"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        End With

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVolgende.Click, AddressOf mtdPhsPrdExportHandmatigeBlokkeringToOverzicht
        AddHandler btnVorige.Click, AddressOf mtdPhsPrdExportHandmatigeBlokkeringToExportOfImport

    End Sub

    Private Sub mtdPhsPrdExportHandmatigeBlokkeringToOverzicht(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdExportHandmatigeBlokkeringToOverzicht")
    End Sub

    Private Sub mtdPhsPrdExportHandmatigeBlokkeringToExportOfImport(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdExportHandmatigeBlokkeringToExportOfImport")
    End Sub

    ''' <summary>
    ''' The new date goes into varPrdData, while varHandmatigeBlokkeerdatumOorspr keeps the old one.
    ''' That pair is what the summary shows as old against new.
    ''' </summary>
    Private Sub mtdPhsPrdExportHandmatigeBlokkeringEinde()

        'get data and destroy userControl
        With varUsrPrdExportHandmatigeBlokkering
            RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
            RemoveHandler btnVolgende.Click, AddressOf mtdPhsPrdExportHandmatigeBlokkeringToOverzicht
            RemoveHandler btnVorige.Click, AddressOf mtdPhsPrdExportHandmatigeBlokkeringToExportOfImport

            varPrdData.vtvPrdDataExportHandmatigeBlokkeerDatum = .prpExportHandmatigeBlokkeerDatum
            .Parent = Nothing
        End With
        varUsrPrdExportHandmatigeBlokkering = Nothing

    End Sub

#End Region

#End Region

#Region "PrdImport"
#Region "PrdImportSelectieBron"

    ''' <summary>
    ''' Lists import candidates, starting from the folder last stored in the registry, and restores
    ''' the earlier selection and password. Volgende starts disabled and is enabled only through the
    ''' control's evtButtonEnable.
    ''' </summary>
    Private Sub mtdPhsPrdImportSelectieBronBegin()
        'create user control and init it
        prpKopTitelSet = "Accountantperiode selecteren."
        prpKopTekstSet = "Kies de locatie en het periode bestand dat moet worden geïmporteerd."
        varUsrPrdImportSelectieBron = New usrPrdImportSelectieBron(varPrdData, varPrdObject.mtdPrdDataReadPeriodeMapFromRegistry(clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant), varImportBronFileNameExt)

        With varUsrPrdImportSelectieBron

            prpBtnVorigeVisibleSet = True
            prpBtnVolgendeVisibleSet = True
            prpBtnVoltooienVisibleSet = False
            prpBtnAnnulerenVisibleSet = True

            Me.AcceptButton = btnVolgende
            Me.CancelButton = btnAnnuleren

            prpbtnVolgendeEnableSet = False

            .Parent = Me
            .Name = "usrPrdImportSelectieBron"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .LvwDataSelect.prpLvwFileSelectedArraySet = varImportFileExtSelectionMemoryArray

            ' Called after the stored selection is assigned, so the list shows that selection.
            varUsrPrdImportSelectieBron.mtdListViewSelectedIndexSet()

            If Not IsNothing(varImportZipWachtwoord) Then .edtWachtwoord.Text = varImportZipWachtwoord

        End With

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVolgende.Click, AddressOf mtdPhsPrdImportSelectieBronToOverzicht
        AddHandler btnVorige.Click, AddressOf mtdPhsPrdImportSelectieBronToExportOfImport

    End Sub

    ''' <summary>
    ''' Opens the first checked file with the typed password; index 0 requires at least one checked
    ''' file. Example: a BronZipDb entry named Bedrijf, whatever its extension, yields Bedrijf.mdb
    ''' as the only target name. The temp folder is fixed here too, before the summary is shown.
    ''' </summary>
    Private Sub mtdPhsPrdImportSelectieBronToOverzicht(ByVal sender As Object, ByVal e As System.EventArgs)

        varImportFrkRead = New clsFrkRead
        varPhsVerder = True

        ' ReDim with upper bound 0 gives exactly one slot.
        ReDim varImportBronFileExtNameNoPrefixArray(0)
        With varImportFrkRead

            varImportBronFolderFileExtName = varUsrPrdImportSelectieBron.LvwDataSelect.prpLvwFileCheckedArrayGet()(0)
            varImportBronFolderName = varUsrPrdImportSelectieBron.LvwDataSelect.prpLvwFileFolderNameGet
            .mtdFrkTrgFileInfoSet(varImportBronFolderFileExtName, varUsrPrdImportSelectieBron.edtWachtwoord.Text)
            varImportBronFileExtNameNoPrefixArray(0) = System.IO.Path.GetFileNameWithoutExtension(.prpFrkFileGet(clsFrkRead.enmFrkFile.encFrkFileBronZipDb).prpFrkFileExtNameGet) & ".mdb"

        End With

        varImportTempFolderName = clsMtdString.mtdStringCharEndWith(System.IO.Path.GetTempPath(), "\")

        varPhsDiagram.mtdPhsOver("PrdImportSelectieBronToOverzicht")

    End Sub

    Private Sub mtdPhsPrdImportSelectieBronToExportOfImport(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdImportSelectieBronToExportOfImport")
    End Sub

    ''' <summary>
    ''' Runs when the source page is left in either direction. It replaces varPrdData with the
    ''' control's copy and stores the chosen folder in the registry. It also derives the temp
    ''' database name: a source name Bedrijf gives Bedrijf.mdb, which mtdFormClosed appends to the
    ''' temp folder.
    ''' </summary>
    Private Sub mtdPhsPrdImportSelectieBronEinde()
        'get data and destroy userControl
        With varUsrPrdImportSelectieBron

            varImportFileExtSelectionMemoryArray = .LvwDataSelect.prpLvwFileSelectedArrayGet()
            varPrdData = .prpPrdDataGet()
            varImportBronFileName = .prpPrdBronFileNameGet()
            varImportBronFolderName = .prpBronFolder
            varImportBronFileNameExt = .prpBronFileNameExt()
            varPrdObject.mtdPrdDataWritePeriodeMapToRegistry(varImportBronFolderName)

            varImportTempFileExtNameNoPostfix = varImportBronFileName & ".mdb"

            varImportZipWachtwoord = .edtWachtwoord.Text

        End With

        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        RemoveHandler btnVolgende.Click, AddressOf mtdPhsPrdImportSelectieBronToOverzicht
        RemoveHandler btnVorige.Click, AddressOf mtdPhsPrdImportSelectieBronToExportOfImport

        varUsrPrdImportSelectieBron.Parent = Nothing
        varUsrPrdImportSelectieBron = Nothing

    End Sub

#End Region

#Region "PrdImportOverzicht"

    ''' <summary>
    ''' Import summary showing the folder and the file. Unlike the export summary, Voltooien here
    ''' starts the import writing instead of closing the form. No header text is set, so the header
    ''' of the previous page stays.
    ''' </summary>
    Private Sub mtdPhsPrdImportOverzichtBegin()

        varUsrPrdImportOverzicht = New usrPrdOverzicht(False)

        With varUsrPrdImportOverzicht

            prpBtnVorigeVisibleSet = True
            prpBtnVolgendeVisibleSet = False
            prpBtnVoltooienVisibleSet = True
            prpBtnAnnulerenVisibleSet = True

            Me.AcceptButton = btnVoltooien
            Me.CancelButton = btnAnnuleren

            prpBtnFocusSet = enmCtrWizardButton.encCtrWizardButtonVoltooien

            .Parent = Me
            .Name = "usrPrdImportOverzicht"
            .Location = New Point(0, prpUserControlsTop)
            .Size = New Size(Me.Width - txtHistoryInfo.Width - 3, prpUserControlsHeigt)
            .TabIndex = 5
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right


            ' Rows are filled only for a client, the only party the choice page lets into the
            ' import path.
            If varPrdData.vtvPrdKlantOfAccnt = clsPrdObject.enmPrdKlantOfAccnt.encPrdKlantOfAccntKlant Then
                .mtdOmschrijving("Gekozen actie:", "Import map:", "Gekozen periode:", "")
                .mtdWaarde("Periode importeren", varImportBronFolderName, varImportBronFileNameExt, "")
            End If

        End With

        AddHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        AddHandler btnVoltooien.Click, AddressOf mtdPhsPrdImportOverzichtToVoortgangSchrijven
        AddHandler btnVorige.Click, AddressOf mtdPhsPrdImportOverzichtToSelectieBron

    End Sub

    Private Sub mtdPhsPrdImportOverzichtToVoortgangSchrijven(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdImportOverzichtToVoortgangSchrijven")
    End Sub

    Private Sub mtdPhsPrdImportOverzichtToSelectieBron(ByVal sender As Object, ByVal e As System.EventArgs)
        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdImportOverzichtToSelectieBron")
    End Sub

    Private Sub mtdPhsPrdImportOverzichtEinde()

        RemoveHandler btnAnnuleren.Click, AddressOf mtdBtnCancel
        RemoveHandler btnVoltooien.Click, AddressOf mtdPhsPrdImportOverzichtToVoortgangSchrijven
        RemoveHandler btnVorige.Click, AddressOf mtdPhsPrdImportOverzichtToSelectieBron

        varUsrPrdImportOverzicht.Parent = Nothing
        varUsrPrdImportOverzicht = Nothing

    End Sub

#End Region

#Region "Voortgang prd Import"

#Region "PrdImportVoortgangSchrijven"

    ''' <summary>
    ''' mtdPrdSchrijven works with the reader, the single target name and
    ''' varImportZipFolderFileExtArray, which decompression later unpacks and deletes. On failure,
    ''' Error is recorded, those files are deleted and the wizard returns to the summary, where
    ''' Voltooien can try again.
    ''' </summary>
    Private Sub mtdPhsPrdImportVoortgangSchrijvenBegin()
        'create user control and init it
        prpKopTitelSet = "De periode wordt geïmporteerd."
        prpKopTekstSet = ""
        varUsrPrdImportVoortgangSchrijven = New usrPrdImportVoortgangSchrijven

        With varUsrPrdImportVoortgangSchrijven

            If .mtdPrdSchrijven(varImportFrkRead, varImportBronFileExtNameNoPrefixArray, "Periode uitwisseling", varImportZipFolderFileExtArray) Then
                varPhsVerder = True
                varPhsDiagram.mtdPhsOver("PrdImportVoortgangSchrijvenToVoortgangDecomprimeren")
            Else
                varPrdDataExtra.vtvPrdDataExtraErrMsg = "Het maken van de import is afgebroken of is niet gelukt."
                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError
                clsMtdFile.mtdFileDelete(varImportZipFolderFileExtArray)
                varPhsVerder = False
                varPhsDiagram.mtdPhsOver("PrdImportVoortgangSchrijvenToOverzicht")
            End If

        End With

    End Sub

    Private Sub mtdPhsPrdImportVoortgangSchrijvenEinde()
        varUsrPrdImportVoortgangSchrijven.Parent = Nothing
        varUsrPrdImportVoortgangSchrijven = Nothing
    End Sub

#End Region

#Region "PrdImportVoortgangDecomprimeren"

    Private Sub mtdPhsPrdImportVoortgangDecomprimerenBegin()
        ' VB array bounds are upper bounds, so n zip files give n + 1 slots, for example indexes 0
        ' to 2 for two files. Only slot 0, the source file name, is filled.
        Dim varInPrdJoggInfoFileExtNameNoPrefixArray(varImportZipFolderFileExtArray.GetLength(0)) As String

        varInPrdJoggInfoFileExtNameNoPrefixArray(0) = varImportBronFileName
        ' Decompresses into the temp folder under the temp database name, the same pair that
        ' mtdFormClosed hands back as the import path.
        varUsrPrdImportVoortgangDecomprimeren = New usrPrdImportVoortgangDecomprimeren(varImportTempFolderName, varImportTempFileExtNameNoPostfix)
        With varUsrPrdImportVoortgangDecomprimeren
            .Name = "usrPrdImportVoortgangDecomprimeren"

            If .mtdPrdZup(varImportZipFolderFileExtArray, varInPrdJoggInfoFileExtNameNoPrefixArray, varImportZipWachtwoord) Then
                ' Setting Ok with an empty ErrMsg replaces the Error and message left by a failed
                ' earlier writing attempt.
                varPrdDataExtra.vtvPrdDataExtraErrMsg = ""
                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultOk
            Else
                varPrdDataExtra.vtvPrdDataExtraErrMsg = "Het terugzetten van de periode administratie is afgebroken of is niet gelukt."
                varPrdDataExtra.vtvPrdDataExtraResult = clsPrdObject.enmPrdResult.encPrdResultError
            End If

            ' IMPORTANT: Verwijder de comprimeerde bestanden na de verwerking!
            clsMtdFile.mtdFileDelete(varImportZipFolderFileExtArray)
        End With

        ' Moves to the result page whether or not decompression worked; the host reads the outcome
        ' from varPrdDataExtra.
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdImportVoortgangDecomprimerenToResultaat")

    End Sub
    Private Sub mtdPhsPrdImportVoortgangDecomprimerenEinde()
        varUsrPrdImportVoortgangDecomprimeren.Parent = Nothing
        varUsrPrdImportVoortgangDecomprimeren = Nothing
    End Sub
#End Region

#End Region

#Region "PrdImportResultaat"

    ''' <summary>
    ''' Import ends without a visible result page. The control is never placed on the form, and
    ''' Einde is called at once, which closes the form so the host gets the outcome and the temp
    ''' path through evtFormClosed.
    ''' </summary>
    Private Sub mtdPhsPrdImportResultaatBegin()

        'create user control and init it
        varUsrPrdImportOverzicht = New usrPrdOverzicht(False)

        With varUsrPrdImportOverzicht
            .Name = "usrPrdImportOverzicht"

        End With

        mtdPhsPrdImportResultaatEinde()

    End Sub

    ''' <summary>
    ''' Closes through mtdFormClose, so the close is not recorded as Cancelled and the result of
    ''' decompression stands.
    ''' </summary>
    Private Sub mtdPhsPrdImportResultaatEinde()
        varUsrPrdImportOverzicht.Parent = Nothing
        varUsrPrdImportOverzicht = Nothing
        mtdFormClose()
    End Sub

#End Region

#End Region

#End Region

    Private Sub UltraTextEditor1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHistoryInfo.ValueChanged

    End Sub

    Private Sub txtHistoryInfo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHistoryInfo.GotFocus

    End Sub

    Private Sub txtHistoryInfo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHistoryInfo.LostFocus

    End Sub
End Class
