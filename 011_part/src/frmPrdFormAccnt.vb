' Runs a step-by-step wizard that either exports a period administration into one protected file
' or imports one back. Load reads the caller's Set structure, works out the source names and, by
' Action, builds a clsPhsDiagram of phases. Each phase has a Begin method that creates a user
' control in a fixed spot and wires its buttons, and an Einde method that saves that control's
' state into form fields, unwires it and drops it. Buttons move between phases only by calling
' mtdPhsOver with a transition name that was registered in the matching diagram-create method. On
' export the steps are target selection, zipping and writer setup, optional deletion of old files,
' and the write. On import they are source selection, admin folder selection, reading and
' decompression. Every close reaches mtdFormClosed, which fills the Get structure, deletes the
' temporary zip files and raises evtFormClosed with the result.
Imports System.IO

'***************************************
'*** PERIODE AANZET PROCESS - volgorde:  
'***************************************
'*** My.Application.MinimumSplashScreenDisplayTime (Splash screen = True)
'*** frmPrdFormAccnt.InitializeComponent
'*** frmMain.New
'*** frmPrdFormAccnt.New
'*** frmPrdFormAccnt.frmPrdFormAccnt_Load
'*** frmPrdFormAccnt.frmPrdFormAccnt_Activated
'*** frmMain.frmPeriodeForm_evtFormClosed

Public Class frmPrdFormAccnt

#Region " PRD Definitions (Private) "

    '***************************************
    '*** Declarations                   ***
    '***************************************

    'De variable voor de data die de form gebruikt en weer teruggeeft (Set/Get) is varPrdDataSet
    'Relevant daarvoor zijn ook de 2 variables, die tijdens de form status geladen worden

    Private varPrdDataAccntSet As clsPrdObjectAccnt.vtpPrdDataAccnt
    ''' <summary>
    ''' Returned to the caller through evtFormClosed. Read phase 1 replaces it as a whole with the
    ''' control's data, its admin folder is set when read phase 2 ends or for export in read phase
    ''' 1, and its file name is set only at close.
    ''' </summary>
    Private varPrdDataAccntGet As clsPrdObjectAccnt.vtpPrdDataAccnt
    ''' <summary>
    ''' Starts as Ok in Load. Error, Cancelled or a later Ok overwrite it, and closing without
    ''' mtdFormClose forces Cancelled.
    ''' </summary>
    Private vtpPrdDataExtraAccnt As clsPrdObjectAccnt.vtpPrdDataExtraAccnt

    ''' <summary>
    ''' Holds the bytes produced by mtdPrdHeaderCreate and passed to clsFrkWrite as source info. It
    ''' is Nothing after a failed build.
    ''' </summary>
    Private varPrdHeaderByteArray As Byte()

    ''' <summary>
    ''' Created in Load for either direction. All phase changes and the final mtdPhsDelete go
    ''' through it.
    ''' </summary>
    Private varPhsDiagram As clsPhsDiagram
    ''' <summary>
    ''' Direction flag. It is True when the step comes from a forward button and False from a back
    ''' button, and each Begin method uses it to choose which button gets focus.
    ''' </summary>
    Private varPhsVerder As Boolean
    ''' <summary>
    ''' Lets the Activated handler do its check only once, because Activated fires again each time
    ''' the form regains focus.
    ''' </summary>
    Private varFormActivated As Boolean
    ''' <summary>
    ''' Only mtdFormClose clears this, so any other way of closing counts as a cancel by the user.
    ''' </summary>
    Private varFormClosedByX As Boolean = True

    '*** Write PC Global variable 

    Private varBronFolderFileExtName As String
    ''' <summary>
    ''' Directory of the source path with the string helper applied so that it ends in a backslash.
    ''' Example: "C:\Adm\Bedrijf - Uitwisseling 7.mdb" gives "C:\Adm\".
    ''' </summary>
    Private varBronFolderName As String
    ''' <summary>
    ''' Source name without extension and with " - Uitwisseling &lt;ExportId&gt;" removed once. With
    ''' ExportId 7 the example above gives "Bedrijf".
    ''' </summary>
    Private varBronFileNameNoPrefix As String
    Private varDoelDriveName As String
    Private varDoelFolderName As String
    ''' <summary>
    ''' Target file name. For export it is "&lt;source base&gt; gecontroleerd.ssa"; for import it is
    ''' the control's target name plus ".mdb".
    ''' </summary>
    Private varDoelFileExtNameNoPostfix As String
    ''' <summary>
    ''' On export this is "&lt;source base&gt; - Uitwisseling ", the first string in the header. On
    ''' import it comes from read phase 1 and names the unzipped file.
    ''' </summary>
    Private varDoelPcFileName As String

    '*** Actueel Prd info 

    Const conPrdPrgVersionNumber As Byte = 2

    '*** Write PC - fase 1 

    Private usrPrdWrite1 As usrPrdWrite1
    ''' <summary>
    ''' Sort state of write phase 1. It is saved in Einde and restored in Begin, so going back to
    ''' phase 1 keeps the user's column order.
    ''' </summary>
    Private varWrite1SorteerKolom As clsLvwFileSort.enmLvwFileKolom
    Private varWrite1SorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode
    ''' <summary>
    ''' Set when write phase 1 ends. When the target does not have enough space, True sends the
    ''' wizard to the delete phase and False ends in an error about the drive.
    ''' </summary>
    Private varWrite1PrdsInPrdFolder As Boolean            '== Zijn er directories in de doel Prd folder 
    ''' <summary>
    ''' Kept across phase visits, so every recreated phase 1 control shows the password again, and
    ''' the zip, writer and unzip steps all use the same value.
    ''' </summary>
    Private varZipWachtwoord As String

    '*** Write PC - fase 2 

    Private usrPrdWrite2 As usrPrdWrite2
    ''' <summary>
    ''' Paths of the temporary zip files filled by the zip or backup-read step. They are deleted
    ''' after the write or read, on a zip failure and again when the form closes.
    ''' </summary>
    Private varZipFolderFileExtArray As String()
    ''' <summary>
    ''' Set up in write phase 2. Phase 3 uses it for the space figures and phase 4 uses it for the
    ''' write, so phase 2 must have run first.
    ''' </summary>
    Private varFrkWrite As clsFrkWrite

    '*** Write PC - fase 3 

    Private varPrdFilesToZip(0) As String
    Private usrPrdWrite3 As usrPrdWrite3
    ''' <summary>
    ''' Selection from the delete list, saved when phase 3 ends and restored on the next visit; it
    ''' is Nothing on the first visit.
    ''' </summary>
    Private varPrdFilesToDelete As String()
    Private varWrite3SorteerKolom As clsLvwFileSort.enmLvwFileKolom
    Private varWrite3SorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode

    '*** Write PC - fase 4 

    Private usrPrdWrite4 As usrPrdWrite4

    '*** Read PC - fase 1  

    Private usrPrdRead1 As usrPrdRead1
    ''' <summary>
    ''' Files the user picked in read phase 1. While it is Nothing, read phase 1 uses the default
    ''' sort and selects the first item.
    ''' </summary>
    Private varFileExtSelectionMemoryArray As String()
    Private varRead1SorteerKolom As clsLvwFileSort.enmLvwFileKolom
    Private varRead1SorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode
    ''' <summary>
    ''' Replaced by a new instance each time the user leaves read phase 1 forward.
    ''' </summary>
    Private WithEvents varFrkRead As clsFrkRead

    '*** Read PC - fase 2  

    Private varBronFileExtNameNoPreficArray As String()            '** Ook in gebruikt in read fase 5
    Private usrPrdRead2 As usrPrdRead2
    Private varRead2SorteerKolom As clsLvwFileSort.enmLvwFileKolom
    Private varRead2SorteerMethode As clsLvwFileSort.enmLvwFileSorteerMethode

    '*** Read PC - fase 3 

    Private usrPrdRead3 As usrPrdRead3

    '*** Read PC - fase 4 

    Private usrPrdRead4 As usrPrdRead4

#End Region

    ''' <summary>
    ''' The form only reads its input when Load runs, so the caller must assign prpPrdDataAccntSet
    ''' after construction and before the form is shown.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        InitializeComponent()

    End Sub

#Region " PRD Events (Private) "

#End Region

#Region " PRD Methoden (Private) "

#Region " Fase Periode - Form Algemeen "

    ''' <summary>
    ''' Every failure here stores a message and the Error result and then returns. The Activated
    ''' handler sees Error and closes the form through the timer, so the caller gets the reason
    ''' through evtFormClosed.
    ''' </summary>
    Private Sub frmPrdFormAccnt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            '*** Laad Status af en geef alvast status OK door 

            RaiseEvent evtFormLoad()

            ' Setting Ok at the start means only the failure paths have to write the result.
            vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntOk       '== goed blijft goed 

            '*** Global variables 

            varBronFolderFileExtName = varPrdDataAccntSet.vtvPrdDataAccntFolderFileExtName
            varBronFolderName = clsMtdString.mtdStringCharEndWith(Path.GetDirectoryName(varBronFolderFileExtName), "\")
            varBronFileNameNoPrefix = Path.GetFileNameWithoutExtension(varBronFolderFileExtName)
            ' The text passed is " - Uitwisseling " followed by the export id of the Set
            ' structure, replaced by an empty string.
            varBronFileNameNoPrefix = clsMtdString.mtdStringWordsReplace(varBronFileNameNoPrefix, " - Uitwisseling " & varPrdDataAccntSet.vtvPrdDataAccntExportId, "", clsMtdString.enmDoNumberOfTimes.encDoOnce)

            '*** Ga verder, op basis van Action, voor import, export of else 

            Select Case varPrdDataAccntSet.vtvPrdDataAccntAction

                ' Import uses the read wizard, which starts at source selection.
                Case clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntImport

                    Me.Text = "  ClientPeriode importeren"

                    '*** Maak Progress Phase Diagram READ 

                    mtdPrdFaseDiagramReadCreate()

                ' Export first needs the header, because write phase 2 passes it to clsFrkWrite.
                Case clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntExport

                    Me.Text = "  AccountantPeriode exporteren"
                    ' With the example above this becomes "Bedrijf - Uitwisseling ", the first
                    ' string stored in the header.
                    varDoelPcFileName = varBronFileNameNoPrefix & " - Uitwisseling "

                    '*** Maak een header aan 

                    If Not mtdPrdHeaderCreate() Then
                        ' mtdPrdHeaderCreate has already shown the exception message in a message
                        ' box; this text is what the caller receives.
                        vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntErrMsg = "Het is niet gelukt om de benodigde header aan te maken."
                        vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntError
                        Exit Sub
                    End If

                    '*** Maak Progress Phase Diagram WRITE 

                    mtdPrdFaseDiagramWriteCreate()

                ' Reached when Action holds a value outside the two enum members. No diagram is
                ' created in that case.
                Case Else

                    vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntErrMsg = "Gewenste aktie is onbekend."
                    vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntError
                    Exit Sub

            End Select

        Catch err As Exception

            ' The full exception text, with its stack trace, goes to the caller, not just the
            ' message.
            vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntErrMsg = err.ToString
            vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntError

        End Try

    End Sub

    ''' <summary>
    ''' Builds the export header in memory. Each string is written as a 4-byte little-endian byte
    ''' count followed by its UTF-16 bytes, and the integers are written as 4 bytes with no prefix.
    ''' The order is target name, export date, export code, export id, end date, minimum version,
    ''' and a reader must read the fields in exactly that order. Example: "Bedrijf - Uitwisseling "
    ''' is 23 characters, so it takes 4 + 46 = 50 bytes. The function returns True only when every
    ''' write succeeds and the default False otherwise.
    ''' </summary>
    Private Function mtdPrdHeaderCreate() As Boolean

        Dim varBinaryWriter As BinaryWriter
        Dim varByteName() As Byte
        Dim varArrayByteLength As Integer
        Dim varMemoryStream As MemoryStream

        Try

            '*** Opmaak Prd - Header 

            varMemoryStream = New MemoryStream
            varBinaryWriter = New BinaryWriter(varMemoryStream)

            With varBinaryWriter

                ' A Nothing string here, for example an export code the caller never set, makes
                ' GetBytes throw. The Catch then handles it and the result stays False.
                varByteName = System.Text.Encoding.Unicode.GetBytes(varDoelPcFileName)
                varArrayByteLength = varByteName.Length
                ' An explicit Int32 count is written instead of BinaryWriter.Write(String), whose
                ' length prefix is 7-bit encoded. Both sides must agree on this layout.
                .Write(varArrayByteLength)
                .Write(varByteName)

                varByteName = System.Text.Encoding.Unicode.GetBytes(clsMtdString.mtdStringDateTime(varPrdDataAccntSet.vtvPrdDataAccntExportDatum, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD))
                varArrayByteLength = varByteName.Length
                .Write(varArrayByteLength)
                .Write(varByteName)

                varByteName = System.Text.Encoding.Unicode.GetBytes(varPrdDataAccntSet.vtvPrdDataAccntExportCode)
                varArrayByteLength = varByteName.Length
                .Write(varArrayByteLength)
                .Write(varByteName)

                ' ExportId is written as a plain 4-byte integer.
                .Write(varPrdDataAccntSet.vtvPrdDataAccntExportId)

                varByteName = System.Text.Encoding.Unicode.GetBytes(clsMtdString.mtdStringDateTime(varPrdDataAccntSet.vtvPrdDataAccntExportDatumTotEnMet, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD))
                varArrayByteLength = varByteName.Length
                .Write(varArrayByteLength)
                .Write(varByteName)

                ' The minimum exchange version ends the header as a 4-byte integer.
                .Write(varPrdDataAccntSet.vtvPrdDataAccntMinVersieUitwisseling)

                ' Closing the writer also closes the MemoryStream, but ToArray still works on a
                ' closed MemoryStream.
                .Flush()
                .Close()

            End With

            '*** Write header arraw gesloten  (Zo is for later bepaling exacte lengte bij read 

            varPrdHeaderByteArray = varMemoryStream.ToArray           '== Haalt Len alleen geldige bytes uit stream naar array

        Catch err As Exception

            ' Nothing marks the failure for anyone who reads the field, and the message box shows
            ' the cause.
            varPrdHeaderByteArray = Nothing

            MsgBox("brilariaPeriode, frmPrdFormAccnt, mtdPrdHeaderCreate, de volgende fout is opgetreden: " & vbNewLine & err.Message, MsgBoxStyle.Information, "Periode uitwisseling")

            Exit Function

        End Try

        ' Only reached when no exception occurred, because the Catch leaves the function first.
        mtdPrdHeaderCreate = True

    End Function

    ''' <summary>
    ''' Runs its check only on the first activation. If Load stored Error, the close is delayed
    ''' through a timer instead of being called here.
    ''' </summary>
    Private Sub frmPrdFormAccnt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
                        Handles MyBase.Activated

        If varFormActivated Then Exit Sub         '== Puur voorkomen van onnodige aanroep
        If vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntError Then
            ' The short delay lets the form finish showing before it closes. The close goes
            ' through mtdFormClose, so the Error result is not replaced by Cancelled.
            tmrFormClose.Interval = 500
            tmrFormClose.Enabled = True
        End If
        ' Set even when there is no error, so later activations, such as after a message box, do
        ' nothing.
        varFormActivated = True

    End Sub

    ''' <summary>
    ''' Delayed close used only after a load failure.
    ''' </summary>
    Private Sub tmrFormClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrFormClose.Tick

        mtdFormClose()

    End Sub

    ''' <summary>
    ''' Shared by the close buttons of every phase. It stores Cancelled, which replaces an Error
    ''' result a phase may already have stored, while the error message stays as it was.
    ''' </summary>
    Private Sub mtdBtnWriteReadCancel(ByVal sender As Object, ByVal e As System.EventArgs)
        vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntCancelled       '== kan een error zijn, die ook wordt gemeld.
        mtdFormClose()
    End Sub

    ''' <summary>
    ''' Leaves the result as the last phase set it, so after a failed write or unzip the Ok button
    ''' closes with Error.
    ''' </summary>
    Private Sub mtdBtnWriteReadOk(ByVal sender As Object, ByVal e As System.EventArgs)
        mtdFormClose()
    End Sub

    ''' <summary>
    ''' Clearing the flag before Close tells mtdFormClosed to keep the stored result.
    ''' </summary>
    Private Sub mtdFormClose()

        varFormClosedByX = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Final step for every close. It derives the returned file name, removes the temporary files
    ''' and the diagram, and notifies the caller.
    ''' </summary>
    Private Sub mtdFormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        Try
            '*** Als de form door gebruiker is afgebroken via X of event 

            If varFormClosedByX Then vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntCancelled

            '*** Bepaal de te communiceren filenaam        De naam wordt als file checked en Key onveranderlijk beschouwd. vooralsnog 

            If vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntOk Then
                ' Example: target folder "D:\Export" and "Bedrijf gecontroleerd.ssa" give
                ' "D:\Export\Bedrijf gecontroleerd.ssa".
                varPrdDataAccntGet.vtvPrdDataAccntFolderFileExtName = clsMtdString.mtdStringCharEndWith(varDoelFolderName, "\") & varDoelFileExtNameNoPostfix
            Else
                ' Any result other than Ok returns an empty path, so the caller cannot mistake a
                ' half-written file for a result.
                varPrdDataAccntGet.vtvPrdDataAccntFolderFileExtName = ""
            End If

            '*** Verwijder de zip bestanden 

            clsMtdFile.mtdFileDelete(varZipFolderFileExtArray)

            '*** Verwijder een eventuele Diagram 

            varPhsDiagram.mtdPhsDelete()                             '== Evt. PhsDiagram verwijderen 

            '*** Rapporteer Event 

            RaiseEvent evtFormClosed(varPrdDataAccntGet, vtpPrdDataExtraAccnt)

        Catch

            ' If a cleanup step throws, for example when Load never created the diagram, the
            ' caller is still notified with the structures as they are.
            RaiseEvent evtFormClosed(varPrdDataAccntGet, vtpPrdDataExtraAccnt)

        End Try

    End Sub

#End Region

#Region " Fase WRITE PC Doel select "

    ''' <summary>
    ''' Write phase 1. It runs as the initial phase and again whenever a later write phase goes
    ''' back. It builds a fresh control each time and restores the sort order, password and labels
    ''' from form fields.
    ''' </summary>
    Private Sub mtdPhsPrdWritDoelSelectBegin()

        '*** Pas labels aan, per fase 

        usrLblStap1.Text = "- Selecteer de export map en vul eventueel het wachtwoord in"
        usrLblStap2.Text = "- De gegevens worden gecomprimeerd"
        usrLblStap3.Text = "- Ruimte op de export schijf maken"
        usrLblStap4.Text = "- De gegevens worden in de periode export geschreven"
        usrLblStap5.Text = "- De  periode export is gereed"
        usrLblStap1.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)

        '*** Ga verder, Stap1 Write 1 krijgt altijd het stokje 

        With (Me)

            '*** Instantieer een verse usrPrdWrite1.vb usercontrol 

            usrPrdWrite1 = New usrPrdWrite1

            With (usrPrdWrite1)

                ' Enter moves on to compression and Esc closes through the control's close button.
                AcceptButton = .usrBtnPrdWrite1ToWrite2
                CancelButton = .usrBtnPrdWrite1Sluiten

                .Parent = Me
                .Name = "usrPrdWrite1"
                ' Every phase control gets this same position and size, so each one takes the
                ' place of the control removed by the previous Einde.
                .Location = New System.Drawing.Point(8, 160)
                .Size = New System.Drawing.Size(570, 350)
                .TabIndex = 5

                '*** Update usercontrol 

                .mtdPrdDataAdjust(varPrdDataAccntSet)

                '*** Herstel sorteerstatus 

                With .usrLvwPrdTo
                    ' The first column takes the space left over. Example: a list 550 wide with
                    ' four other columns of 80 gives 550 - 320 - 10 = 220.
                    .Columns(0).Width = .Width - (.Columns(1).Width + .Columns(2).Width + .Columns(3).Width + .Columns(4).Width) - 10
                End With
                ' On the first visit both sort fields still hold their enum defaults.
                .usrLvwPrdTo.mtdLvwFileDataSet(varWrite1SorteerMethode, varWrite1SorteerKolom)

                '*** Optimaliseer de velden 

                varDoelFileExtNameNoPostfix = varBronFileNameNoPrefix & " gecontroleerd.ssa"
                ' Example: source base "Bedrijf" shows "Bedrijf gecontroleerd.ssa".
                .lblPrdFileExtName.Text = varDoelFileExtNameNoPostfix
                .lblDatumExport.Text = clsMtdString.mtdStringDateTime(varPrdDataAccntSet.vtvPrdDataAccntExportDatum, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD)
                .usrTxtWachtwoord.Text = varZipWachtwoord
                .lblPeriodeTotEnMet.Text = clsMtdString.mtdStringDateTime(varPrdDataAccntSet.vtvPrdDataAccntExportDatumTotEnMet, clsMtdString.enmDateTimeFormat.encDateTimeFormatYMD)
                .lblPeriodeNummer.Text = varPrdDataAccntSet.vtvPrdDataAccntExportId.ToString

                '*** Event handlers 

                AddHandler .usrBtnPrdWrite1Sluiten.Click, AddressOf mtdBtnWriteReadCancel
                ' Paired with the RemoveHandler calls in mtdPhsPrdWritDoelSelectEinde, so each
                ' control has handlers only while it is shown.
                AddHandler .usrBtnPrdWrite1ToWrite2.Click, AddressOf mtdBtnWrite1ToWrite2

            End With

            '*** Toon Write1 

            If varPhsVerder Then usrPrdWrite1.usrBtnPrdWrite1ToWrite2.Focus()

        End With

    End Sub

    ''' <summary>
    ''' Stores the target folder and drive before the transition. Phase 2 uses the folder for the
    ''' target path and the drive letter for the no-space message.
    ''' </summary>
    Private Sub mtdBtnWrite1ToWrite2(ByVal sender As Object, ByVal e As System.EventArgs)

        varDoelFolderName = usrPrdWrite1.usrDlgFolderPrdWrite.usrTxtDlgFolder.Text
        varDoelDriveName = usrPrdWrite1.usrLvwPrdTo.prpLvwFileDriveLetterGet
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdWritDoelSelectToWritBronCompri")

    End Sub

    ''' <summary>
    ''' Saves the phase 1 state into form fields before the control is dropped, so a later return
    ''' can rebuild it.
    ''' </summary>
    Private Sub mtdPhsPrdWritDoelSelectEinde()

        With usrPrdWrite1

            '*** Leeg label 

            usrLblStap1.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)

            '*** File bewaren, voorlopig 

            varWrite1PrdsInPrdFolder = (usrPrdWrite1.usrLvwPrdTo.Items.Count > 0)
            ' Read back from the list so that the user's re-sorting survives a return to this
            ' phase.
            varWrite1SorteerMethode = .usrLvwPrdTo.prpLvwFileSorteerMethodeGet
            varWrite1SorteerKolom = .usrLvwPrdTo.prpLvwFileSorteerKolomGet
            varZipWachtwoord = .usrTxtWachtwoord.Text

            '*** Event handlers

            RemoveHandler .usrBtnPrdWrite1Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            RemoveHandler .usrBtnPrdWrite1ToWrite2.Click, AddressOf mtdBtnWrite1ToWrite2

            '*** Verwijder usercontrol 

            .Parent = Nothing
        End With

        ' Releases the control; the next Begin creates a new one.
        usrPrdWrite1 = Nothing

    End Sub

#End Region

#Region " WRITE PC BRON - zip-compressie "

    ''' <summary>
    ''' Write phase 2 has no button to go forward. It zips the source, gives the zips and the header
    ''' to a new clsFrkWrite, and then moves on by the writer's space check: to the delete phase,
    ''' straight to the write, or to the error display. Each success branch leaves with Exit Sub, so
    ''' the code after Error_Exit runs only on failure.
    ''' </summary>
    Private Sub mtdPhsPrdWritBronCompriBegin()

        '*** Stap 2 = open tabblad 2 

        usrLblStap2.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)
        usrPrdWrite2 = New usrPrdWrite2

        With usrPrdWrite2

            '*** Initialiseer      

            AcceptButton = Nothing                         '== Disable button 
            CancelButton = .usrBtnPrdWrite2Sluiten
            .Parent = Me
            .Name = "usrPrdWrite2"
            .Location = New System.Drawing.Point(8, 160)
            .Size = New System.Drawing.Size(570, 350)
            .TabIndex = 5

            '*** Start Zip, Build file, delete Prd file in folder 

            varPrdFilesToZip(0) = varBronFolderFileExtName           '** Laatste folder nog niet meegezipped, nog niet geïdentificeerd als prd file!

            ' On success the zip paths in varZipFolderFileExtArray become the source files for the
            ' writer below.
            If Not .mtdPrdZip(varPrdFilesToZip, varZipWachtwoord, varZipFolderFileExtArray) Then

                usrLblStap2.Text = "- Het comprimeren van de gegevens is niet gelukt"
                ' GoTo skips the writer setup and goes straight to the error display.
                GoTo Error_Exit

            End If

            '*** Ga verder, met doel financiële bestanden 

            varFrkWrite = New clsFrkWrite

            With varFrkWrite

                '*** Zet start gegevens, file(s) en type 

                If Not .mtdFrkSrcFileInfoSet(varZipWachtwoord, varPrdHeaderByteArray, Nothing, varZipFolderFileExtArray, clsFrkSupport.enmFrkFileType.encFrkFileTypeAccntExportAccess, conPrdPrgVersionNumber) Then

                    ' The writer gets the password, the header, the zip files, the access-export
                    ' file type and program version 2.
                    usrLblStap2.Text = "- Het instellen van de export-gegevens (1) is niet gelukt"
                    GoTo Error_Exit

                End If

                '*** Ga verder 

                Select Case .mtdFrkTrgFileInfoSet(clsMtdString.mtdStringCharEndWith(varDoelFolderName, "\") & varDoelFileExtNameNoPostfix, Nothing, "Periode uitwisseling")

                    ' The target file does not fit in the free space on the target drive.
                    Case clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot

                        ' Files already in the target folder could be deleted to make room, so the
                        ' user is offered the delete phase.
                        If varWrite1PrdsInPrdFolder Then

                            '*** Weinig plaats 

                            varPhsVerder = True
                            varPhsDiagram.mtdPhsOver("PrdWritBronCompriToWritDoelDelete")
                            Exit Sub

                        Else

                            '*** Onvoldoende plaats 

                            usrLblStap2.Text = "- De disk in drive " & varDoelDriveName & " bevat momenteel te weinig vrije ruimte."
                            ' Nothing in the folder could be freed, so this is a hard error.
                            GoTo Error_Exit

                        End If

                    ' Every enmFrkWriteInfo value above ErrorFileFitNot (a number of target files) counts as success.
                    Case Is >= clsFrkWrite.enmFrkWriteInfo.encFrkWriteInfoErrorFileFitNot

                        '*** Voldoende plaats 

                        varPhsVerder = True
                        ' There is enough space, so the delete phase is skipped.
                        varPhsDiagram.mtdPhsOver("PrdWritBronCompriToWritDoelAction")
                        Exit Sub

                    ' Values below the not-fit code mean the target settings themselves failed.
                    Case Else

                        '*** File settings probleem 

                        usrLblStap2.Text = "- Het instellen van de export-gegevens (2) is niet gelukt"
                        GoTo Error_Exit

                End Select

            End With

' Reached only through GoTo, because every successful branch above exits first.
Error_Exit:

            '*** Toon status 

            CancelButton = .usrBtnPrdWrite2Sluiten
            usrLblStap2.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)

            ' These handlers and the enabled buttons exist only on the error path, so the user can
            ' close or go back.
            AddHandler .usrBtnPrdWrite2Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            AddHandler .usrBtnPrdWrite2ToWrite1.Click, AddressOf mtdBtnWrite2ToWrite1
            ' The temporary zips are deleted at once, and going back to phase 1 rebuilds them on
            ' the next try.
            clsMtdFile.mtdFileDelete(varZipFolderFileExtArray)
            .usrBtnPrdWrite2Sluiten.Enabled = True
            .usrBtnPrdWrite2ToWrite1.Enabled = True

        End With
        ' The forward branch has no code, so focus moves to the back button only when varPhsVerder
        ' is False.
        If varPhsVerder Then
            '*** Focus ===> Verder naar Write 3 doel deleten 
        Else
            '*** Focus ===> Terug naar Write 1 doel selectie 
            usrPrdWrite2.usrBtnPrdWrite2ToWrite1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns to target selection, for example to pick another drive after an error.
    ''' </summary>
    Private Sub mtdBtnWrite2ToWrite1(ByVal sender As Object, ByVal e As System.EventArgs)

        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdWritBronCompriToWritDoelSelect")

    End Sub
    ''' <summary>
    ''' Puts back the standard step 2 text, which the error path may have changed, before the
    ''' control is removed.
    ''' </summary>
    Private Sub mtdPhsPrdWritBronCompriEinde()

        With usrPrdWrite2

            '*** Update Fase 2 Begin en Einde np 

            usrLblStap2.Text = "- De gegevens worden gecomprimeerd"
            usrLblStap2.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)

            '*** Event handlers

            RemoveHandler .usrBtnPrdWrite2Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            RemoveHandler .usrBtnPrdWrite2ToWrite1.Click, AddressOf mtdBtnWrite2ToWrite1

            '*** Verwijder usercontrol 

            .Parent = Nothing

        End With

        usrPrdWrite2 = Nothing

    End Sub

#End Region

#Region " WRITE PC DOEL deleteren van bestanden "

    ''' <summary>
    ''' Write phase 3. It shows the space needed against the space free in the target folder and
    ''' lets the user pick old files, restoring the earlier selection and sort.
    ''' </summary>
    Private Sub mtdPhsPrdWritDoelDeleteBegin()

        usrLblStap3.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)
        usrPrdWrite3 = New usrPrdWrite3

        With usrPrdWrite3

            '*** Initialiseer      

            AcceptButton = .usrBtnPrdWrite3ToWrite4
            CancelButton = .usrBtnPrdWrite3Sluiten
            .Parent = Me
            .Name = "usrPrdWrite3"
            .Location = New System.Drawing.Point(8, 160)
            .Size = New System.Drawing.Size(570, 350)
            .TabIndex = 5

            '*** Update Tekstvelden      

            .prpFrkWriteSet = varFrkWrite
            ' "N0" adds culture-specific group separators, for example 1234567 shows as 1.234.567
            ' with Dutch settings.
            .lblPrdSpaceRequired.Text = varFrkWrite.prpFrkTrgFileSizeGet.ToString("N0")
            .usrLvwPrdDel.mtdLvwFileDataSet(varDoelFolderName, varWrite3SorteerMethode, varWrite3SorteerKolom)
            .lblPrdSpaceAvailable.Text = .usrLvwPrdDel.prpLvwFileDriveSpaceFreeGet.ToString("N0")
            ' Restores the earlier selection; on the first visit this is Nothing.
            .usrLvwPrdDel.prpLvwFileSelectedArraySet = varPrdFilesToDelete
            .mtdPrdDataUpdate()

            '*** Evt handler       

            AddHandler .usrBtnPrdWrite3Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            AddHandler .usrBtnPrdWrite3ToWrite4.Click, AddressOf mtdBtnWrite3ToWrite4
            AddHandler .usrBtnPrdWrite3ToWrite1.Click, AddressOf mtdBtnWrite3ToWrite1

        End With

        ' Forward arrival focuses the continue button, and a return focuses the back button.
        If varPhsVerder Then

            '*** Focus ===> Verder naar Write 4 export fase

            usrPrdWrite3.usrBtnPrdWrite3ToWrite4.Focus()

        Else

            '*** Focus ===> Terug naar Write 1 doel selectie

            usrPrdWrite3.usrBtnPrdWrite3ToWrite1.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Confirmation is asked only when something is selected. Answering No keeps the user in phase
    ''' 3, and with no selection the wizard continues without a question.
    ''' </summary>
    Private Sub mtdBtnWrite3ToWrite4(ByVal sender As Object, ByVal e As System.EventArgs)

        '*** Indien nog geen keuze is gemaakt, sla de verwijdering over 

        If usrPrdWrite3.usrLvwPrdDel.SelectedItems.Count > 0 Then

            '*** Vraag toestemming 

            If MsgBox("Wilt u de geselecteerde periode(s) wissen?", MsgBoxStyle.YesNo, "Periode uitwisseling") = MsgBoxResult.No Then Exit Sub

        End If

        ' The transition to the write phase comes after the confirmation, never before it.
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdWritDoelDeleteToWritDoelAction")

    End Sub

    ''' <summary>
    ''' Goes back to target selection, where another folder can be chosen.
    ''' </summary>
    Private Sub mtdBtnWrite3ToWrite1(ByVal sender As Object, ByVal e As System.EventArgs)

        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdWritDoelDeleteToWritDoelSelect")

    End Sub

    ''' <summary>
    ''' Saves the selection and sort so that a return to phase 3 shows them again.
    ''' </summary>
    Private Sub mtdPhsPrdWritDoelDeleteEinde()

        With usrPrdWrite3

            '*** Handle state - software 1     

            usrLblStap3.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
            ' Kept in the form so the next phase 3 control can restore it.
            varPrdFilesToDelete = .usrLvwPrdDel.prpLvwFileSelectedArrayGet
            varWrite3SorteerMethode = .usrLvwPrdDel.prpLvwFileSorteerMethodeGet
            varWrite3SorteerKolom = .usrLvwPrdDel.prpLvwFileSorteerKolomGet

            '*** Verwijder evt handler    

            RemoveHandler .usrBtnPrdWrite3Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            RemoveHandler .usrBtnPrdWrite3ToWrite4.Click, AddressOf mtdBtnWrite3ToWrite4
            RemoveHandler .usrBtnPrdWrite3ToWrite1.Click, AddressOf mtdBtnWrite3ToWrite1

            '*** Verwijder user control    

            .Parent = Nothing
        End With

        usrPrdWrite3 = Nothing             '== Destructor 

    End Sub

#End Region

#Region " WRITE PC DOEL uitvoering export naar schijf "

    ''' <summary>
    ''' Write phase 4. The write runs within this method through the control. The result and message
    ''' are recorded, the temporary zips are deleted in both cases, and only then are the Ok and
    ''' back buttons enabled.
    ''' </summary>
    Private Sub mtdPhsPrdWritDoelActionBegin()

        '*** Phase update, per fase  

        usrLblStap4.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)
        usrPrdWrite4 = New usrPrdWrite4

        With usrPrdWrite4

            '*** Initialiseer     

            AcceptButton = .usrBtnWrite4Ok
            .Parent = Me
            .Name = "usrPrdWrite4"
            .Location = New System.Drawing.Point(8, 160)
            .Size = New System.Drawing.Size(570, 350)
            .TabIndex = 5

            '*** Informeer gebruiker     

            .lblAdmFolderName.Text = varBronFolderName
            .lblAdmFileExtName.Text = varBronFileNameNoPrefix
            .lblPrdFolderName.Text = varDoelFolderName

            '*** Genereer Bckp het bestand 

            If .mtdPrdWrite(varFrkWrite) Then

                '*** Meld succes 

                usrLblStap4.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
                ' This exact text is compared below to choose focus, so the two strings must stay
                ' the same.
                usrLblStap5.Text = "- De export is gereed"
                usrLblStap5.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)
                ' The result stays Ok only if the user then closes with the Ok button; closing
                ' with the window's X turns it into Cancelled.
                vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntErrMsg = ""
                vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntOk

            Else

                '*** Meld falen - annuleren          

                usrLblStap4.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
                usrLblStap5.Text = "- Het maken van de export is afgebroken of is niet gelukt."
                usrLblStap5.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntErrMsg = "Het maken van de export is afgebroken of is niet gelukt."
                ' The Ok button stays available after a failure and closes with this Error kept.
                vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntError

            End If


            '*** Verwijder de zip files en directories  

            clsMtdFile.mtdFileDelete(varZipFolderFileExtArray)

            '*** Geef toetsenbord nieuwe toestemming en maak knoppen beschikbaar     

            AddHandler .usrBtnWrite4Ok.Click, AddressOf mtdBtnWriteReadOk
            ' Going back to phase 1 allows a new attempt, which rebuilds the zips and the writer.
            AddHandler .usrBtnPrdWrite4ToWrite1.Click, AddressOf mtdBtnWrite4ToWrite1

            .usrBtnPrdWrite4ToWrite1.Enabled = True
            .usrBtnWrite4Ok.Enabled = True

            ' Success puts focus on Ok, and failure on the back button.
            If usrLblStap5.Text = "- De export is gereed" Then
                .usrBtnWrite4Ok.Focus()
            Else
                .usrBtnPrdWrite4ToWrite1.Focus()
            End If

        End With

    End Sub

    ''' <summary>
    ''' The only way out of phase 4 other than Ok or closing the window.
    ''' </summary>
    Private Sub mtdBtnWrite4ToWrite1(ByVal sender As Object, ByVal e As System.EventArgs)

        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdWritDoelActionToWritDoelSelect")

    End Sub

    ''' <summary>
    ''' Clears both step markers and unwires the buttons before the control is removed.
    ''' </summary>
    Private Sub mtdPhsPrdWritDoelActionEinde()

        '*** Update Fase 2 Begin en Einde

        With usrPrdWrite4

            '*** Update status         

            usrLblStap4.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
            usrLblStap5.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)

            '*** Handle state        

            RemoveHandler .usrBtnWrite4Ok.Click, AddressOf mtdBtnWriteReadOk
            RemoveHandler .usrBtnPrdWrite4ToWrite1.Click, AddressOf mtdBtnWrite4ToWrite1

            '*** Verwijder usercontrol    
            .Parent = Nothing                  '== Destructor kent geen Close 
        End With

        usrPrdWrite4 = Nothing

    End Sub

#End Region

#Region " WRITE PC Prd Build file methode "

    ''' <summary>
    ''' Registers the four write phases with their Begin and Einde methods and the named transitions
    ''' between them, then starts at target selection. Every name passed to mtdPhsOver in the write
    ''' methods must match one of these transitions exactly.
    ''' </summary>
    Private Sub mtdPrdFaseDiagramWriteCreate()

        '*** Definieer en activeer de Progress Diagram 

        varPhsDiagram = New clsPhsDiagram()

        With varPhsDiagram

            '*** Definieer Fase Write 

            .mtdPhsFaseAdd(AddressOf mtdPhsPrdWritDoelSelectBegin, _
                            "PrdWritDoelSelect", AddressOf mtdPhsPrdWritDoelSelectEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdWritBronCompriBegin, _
                            "PrdWritBronCompri", AddressOf mtdPhsPrdWritBronCompriEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdWritDoelDeleteBegin, _
                            "PrdWritDoelDelete", AddressOf mtdPhsPrdWritDoelDeleteEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdWritDoelActionBegin, _
                            "PrdWritDoelAction", AddressOf mtdPhsPrdWritDoelActionEinde)

            '*** Definieer Fase omschakelingen om verder te gaan 

            .mtdPhsOverAdd("PrdWritDoelSelect", "PrdWritDoelSelectToWritBronCompri", "PrdWritBronCompri")
            ' Compression has two forward exits, chosen by the writer's space check.
            .mtdPhsOverAdd("PrdWritBronCompri", "PrdWritBronCompriToWritDoelDelete", "PrdWritDoelDelete")
            .mtdPhsOverAdd("PrdWritBronCompri", "PrdWritBronCompriToWritDoelAction", "PrdWritDoelAction")
            .mtdPhsOverAdd("PrdWritDoelDelete", "PrdWritDoelDeleteToWritDoelAction", "PrdWritDoelAction")
            ' Leads from the finished write back to target selection for another attempt.
            .mtdPhsOverAdd("PrdWritDoelAction", "PrdWritDoelActionToWritDoelSelect", "PrdWritDoelSelect")

            '*** Definieer Fase omschakelingen om terug te gaan 

            .mtdPhsOverAdd("PrdWritDoelDelete", "PrdWritDoelDeleteToWritDoelSelect", "PrdWritDoelSelect")
            ' The error path of compression goes back to target selection.
            .mtdPhsOverAdd("PrdWritBronCompri", "PrdWritBronCompriToWritDoelSelect", "PrdWritDoelSelect")

            '*** Begin met verder (default) 

            varPhsVerder = True
            ' varPhsVerder is set to True first, so the initial phase treats its entry as a
            ' forward arrival.
            .mtdPhsFaseInitial("PrdWritDoelSelect")

        End With

    End Sub

#End Region

#Region " READ PC Bron selectie "

    ''' <summary>
    ''' Read phase 1. It sets the step labels by action, builds the source list control, restores
    ''' the earlier selection or selects the first file, and puts the password back.
    ''' </summary>
    Private Sub mtdPhsPrdReadBronSelectBegin()

        '***  Phase update, per fase, Read begin 

        If varPrdDataAccntSet.vtvPrdDataAccntAction = clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntImport Then

            '*** Fase voor import 

            usrLblStap1.Text = "- Selecteer de periode import map en vul eventueel het wachtwoord in"
            usrLblStap2.Text = "- Selecteer de administratie map"
            usrLblStap3.Text = "- De gegevens worden geïmporteerd"
            usrLblStap4.Text = "- De gegevens worden gedecomprimeerd"
            usrLblStap5.Text = "- De periode import is gereed"
        Else

            '*** Fase voor export 

            usrLblStap1.Text = "- Selecteer de periode import map en vul eventueel het wachtwoord in"
            usrLblStap2.Text = "- De gegevens worden ingesteld"
            usrLblStap3.Text = "- De gegevens worden geïmporteerd"
            usrLblStap4.Text = "- De gegevens worden gedecomprimeerd"
            usrLblStap5.Text = "- De periode import is gereed"
        End If

        usrLblStap1.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)          '== Toon arrow naast het label nog aangezet is en alle andere uitzetten

        '*** Ga verder 

        usrPrdRead1 = New usrPrdRead1
        With usrPrdRead1

            '*** Initialiseer      

            AcceptButton = .usrBtnPrdRead1ToRead2Of3
            CancelButton = .usrBtnPrdRead1Sluiten
            .Parent = Me
            .Name = "usrPrdRead1"
            .Location = New System.Drawing.Point(8, 160)
            .Size = New System.Drawing.Size(570, 350)
            .TabIndex = 5

            '*** Update Tekstvelden      

            .mtdPrdDataAdjust(varPrdDataAccntSet)

            With .usrLvwPrdFrom
                .Columns(0).Width = .Width - (.Columns(1).Width + .Columns(2).Width + .Columns(3).Width + .Columns(4).Width) - 10
            End With
            ' Nothing means this is the first visit, so the default sort by creation-date column
            ' applies and the first file is selected.
            If varFileExtSelectionMemoryArray Is Nothing Then

                '*** Initiële keuze, als array leeg is = Geen vrre files voor toevoeging 

                '*** Selecteer eerste item - met lege doel dirs       

                .usrLvwPrdFrom.mtdLvwFileDataSet(clsLvwFileSort.enmLvwFileSorteerMethode.encLvwFileSorteermethodeAlphaNumeric, clsLvwFileSort.enmLvwFileKolom.encLvwFileKolomFileDateCreated)
                .usrLvwPrdFrom.mtdLvwSelectFirst()
            Else

                '*** Andere keuze = Wel verse files voor toevoeging 

                '*** Selecteer meerdere items - met lege doel dirs 

                .usrLvwPrdFrom.mtdLvwFileDataSet(varRead1SorteerMethode, varRead1SorteerKolom)
                ' Restores the files picked on the earlier visit together with the saved sort.
                .usrLvwPrdFrom.prpLvwFileSelectedArraySet = varFileExtSelectionMemoryArray
            End If

            .mtdPrdDataUpdate()

            '*** Update wachtwoord 

            .usrTxtWachtwoord.Text = varZipWachtwoord

            '*** Event Handlers  

            AddHandler .usrBtnPrdRead1Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            ' Removed again in mtdPhsPrdReadBronSelectEinde.
            AddHandler .usrBtnPrdRead1ToRead2Of3.Click, AddressOf mtdBtnRead1ToRead2Of3
        End With

        ' The continue button gets focus on a forward arrival and the file list on a return.
        If varPhsVerder Then

            '*** Focus ===> Verder naar Read 2 administratie 

            usrPrdRead1.usrBtnPrdRead1ToRead2Of3.Focus()
        Else

            '*** Focus ===> Default, dus verder 

            usrPrdRead1.usrLvwPrdFrom.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Prepares a new reader from the chosen file and password. It takes the database name from the
    ''' reader's zip entry and then picks the next phase: import asks for the admin folder,
    ''' otherwise the temp folder is used and selection is skipped.
    ''' </summary>
    Private Sub mtdBtnRead1ToRead2Of3(ByVal sender As Object, ByVal e As System.EventArgs)

        varFrkRead = New clsFrkRead()
        varPhsVerder = True

        '** Sla info op 

        ReDim varBronFileExtNameNoPreficArray(0)

        With varFrkRead

            ' Only the first selected file is used as the source.
            varBronFolderFileExtName = usrPrdRead1.usrLvwPrdFrom.prpLvwFileSelectedArrayGet(0)
            varBronFolderName = usrPrdRead1.usrLvwPrdFrom.prpLvwFileFolderNameGet
            .mtdFrkTrgFileInfoSet(varBronFolderFileExtName, usrPrdRead1.usrTxtWachtwoord.Text)             '== Optellen - bij intialisatie is filepointercurrent = 0
            ' Example: an entry named "Bedrijf.mdb" gives "Bedrijf", and the list then holds
            ' "Bedrijf.mdb".
            varBronFileNameNoPrefix = Path.GetFileNameWithoutExtension(.prpFrkFileGet(clsFrkRead.enmFrkFile.encFrkFileBronZipDb).prpFrkFileExtNameGet)
            varBronFileExtNameNoPreficArray(0) = varBronFileNameNoPrefix & ".mdb"

        End With

        '*** Ga naar read 2

        If varPrdDataAccntSet.vtvPrdDataAccntAction = clsPrdObjectAccnt.enmPrdActionAccnt.encPrdActionAccntImport Then

            '*** Voor import goldt Bron selectie --> Doel selectie (dbuilder is allen nodig in de bron map)

            varPhsDiagram.mtdPhsOver("PrdReadBronSelectToReadDoelSelect")

        Else

            '*** Voor export geldt Bron selectie --> Doel action (selectie doel is onnodig, het is temp document)

            varDoelFolderName = clsMtdString.mtdStringCharEndWith(Path.GetTempPath, "\")
            ' Both structures get the temp folder, so the caller sees where the file went.
            varPrdDataAccntSet.vtvPrdDataAccntFolderAdmi = varDoelFolderName
            varPrdDataAccntGet.vtvPrdDataAccntFolderAdmi = varDoelFolderName
            ' Goes straight to reading, because no admin folder needs to be chosen.
            varPhsDiagram.mtdPhsOver("PrdReadBronSelectToReadDoelAction")

        End If

    End Sub

    ''' <summary>
    ''' Saves the selection, sort and password for a return. It also takes the control's data
    ''' structure and target name, which the later read phases use.
    ''' </summary>
    Private Sub mtdPhsPrdReadBronSelectEinde()

        With usrPrdRead1

            '*** Update     

            usrLblStap1.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)

            '*** Handle state      

            RemoveHandler .usrBtnPrdRead1Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            RemoveHandler .usrBtnPrdRead1ToRead2Of3.Click, AddressOf mtdBtnRead1ToRead2Of3

            '*** File bewaren 

            varFileExtSelectionMemoryArray = .usrLvwPrdFrom.prpLvwFileSelectedArrayGet

            '*** Overige properties      

            varPrdDataAccntGet = .prpPrdDataAccntGet
            ' The unzipped database gets the name "<this>.mdb", as derived on the next line.
            varDoelPcFileName = .prpPrdDoelPcFileNameGet
            varDoelFileExtNameNoPostfix = varDoelPcFileName & ".mdb"
            varRead1SorteerMethode = .usrLvwPrdFrom.prpLvwFileSorteerMethodeGet
            varRead1SorteerKolom = .usrLvwPrdFrom.prpLvwFileSorteerKolomGet
            varZipWachtwoord = .usrTxtWachtwoord.Text

            '*** Verwijder user control     

            .Parent = Nothing
        End With

        usrPrdRead1 = Nothing

    End Sub

#End Region

#Region " READ PC Doel selectie "

    ''' <summary>
    ''' Read phase 2. The control starts from the admin folder the caller passed in, or the one
    ''' chosen on an earlier visit.
    ''' </summary>
    Private Sub mtdPhsPrdReadDoelSelectBegin()

        usrLblStap2.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)

        '***  Ga verder  
        usrPrdRead2 = New usrPrdRead2(varPrdDataAccntSet.vtvPrdDataAccntFolderAdmi)

        With usrPrdRead2

            '*** Initialiseer       

            AcceptButton = .usrBtnPrdRead2ToRead3
            CancelButton = .usrBtnPrdRead2Sluiten
            .Parent = Me
            .Name = "usrPrdRead2"
            .Location = New System.Drawing.Point(8, 160)
            .Size = New System.Drawing.Size(570, 350)
            .TabIndex = 5

            '*** Optimaliseer       

            With .usrLvwPrdReadAdmi
                .Columns(0).Width = .Width - (.Columns(1).Width + .Columns(2).Width + .Columns(3).Width + .Columns(4).Width) - 10
            End With

            '*** Set sorteerstatus 

            .usrLvwPrdReadAdmi.mtdLvwFileDataSet(varRead2SorteerMethode, varRead2SorteerKolom)

            '*** Add Callback     

            AddHandler .usrBtnPrdRead2Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            ' Forward goes to reading and the back button to source selection; both run this
            ' phase's Einde.
            AddHandler .usrBtnPrdRead2ToRead3.Click, AddressOf mtdBtnRead2ToRead3
            AddHandler .usrBtnPrdRead2ToRead1.Click, AddressOf mtdBtnRead2ToRead1

        End With

        ' Forward arrival focuses the continue button, a return focuses the back button.
        If varPhsVerder Then

            '*** Focus ===> Verder naar Read 3 import 

            usrPrdRead2.usrBtnPrdRead2ToRead3.Focus()

        Else

            '*** Focus ===> Terug Naar ReadSelect1 

            usrPrdRead2.usrBtnPrdRead2ToRead1.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Moves on to reading; the chosen folder is stored when this phase's Einde runs.
    ''' </summary>
    Private Sub mtdBtnRead2ToRead3(ByVal sender As Object, ByVal e As System.EventArgs)

        '***  Ga naar read 3 
        varPhsVerder = True
        varPhsDiagram.mtdPhsOver("PrdReadDoelSelectToReadDoelAction")

    End Sub

    ''' <summary>
    ''' Goes back to source selection; the folder chosen so far is still stored by Einde.
    ''' </summary>
    Private Sub mtdBtnRead2ToRead1(ByVal sender As Object, ByVal e As System.EventArgs)

        '***  Toon Read 1 

        varPhsVerder = False
        varPhsDiagram.mtdPhsOver("PrdReadDoelSelectToReadBronSelect")

    End Sub

    ''' <summary>
    ''' Saves the sort and the chosen admin folder. This also happens when the user goes back, so
    ''' the next visit starts from that folder.
    ''' </summary>
    Private Sub mtdPhsPrdReadDoelSelectEinde()

        With usrPrdRead2

            '*** Update Fase 2 Begin en Einde 

            usrLblStap2.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)

            '*** Handle state 

            RemoveHandler .usrBtnPrdRead2Sluiten.Click, AddressOf mtdBtnWriteReadCancel
            RemoveHandler .usrBtnPrdRead2ToRead3.Click, AddressOf mtdBtnRead2ToRead3
            RemoveHandler .usrBtnPrdRead2ToRead1.Click, AddressOf mtdBtnRead2ToRead1

            varRead2SorteerKolom = .usrLvwPrdReadAdmi.prpLvwFileSorteerKolomGet
            varRead2SorteerMethode = .usrLvwPrdReadAdmi.prpLvwFileSorteerMethodeGet
            ' This folder becomes the read target and is copied into both structures for the
            ' caller.
            varDoelFolderName = .usrDlgFolderAdmiRead.usrTxtDlgFolder.Text
            varPrdDataAccntSet.vtvPrdDataAccntFolderAdmi = varDoelFolderName
            varPrdDataAccntGet.vtvPrdDataAccntFolderAdmi = varDoelFolderName

            '*** Verwijder userControl     

            .Parent = Nothing
        End With

        '*** Verwijder usercontrol   

        usrPrdRead2 = Nothing

    End Sub

#End Region

#Region " READ PC Doel Actie READ "

    ''' <summary>
    ''' Read phase 3. It reads the backup within this method. On success it moves on to
    ''' decompression at once, before this method returns; on failure it shows an error with only
    ''' the close button active and offers no way back.
    ''' </summary>
    Private Sub mtdPhsPrdReadDoelActionBegin()

        '** Update Fase 3 Begin en Einde  

        usrLblStap3.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)
        usrPrdRead3 = New usrPrdRead3

        With usrPrdRead3

            '*** Initialiseer       

            AcceptButton = Nothing     '== Enter geeft hier fouten
            CancelButton = .usrBtnRead3Sluiten
            .Parent = Me
            .Name = "usrPrdRead3"
            .Location = New System.Drawing.Point(8, 160)
            .Size = New System.Drawing.Size(570, 350)
            .TabIndex = 5

            '*** Update tekstvelden       

            .lblPrdReadFolderName.Text = varBronFolderName
            ' Shows the admin folder chosen in phase 2, or the temp folder used for export.
            .lblAdmReadFolderName.Text = varDoelFolderName
            .lblAdmReadFileExtName.Text = varDoelFileExtNameNoPostfix

            '*** Start Read en Unzip      

            If Not .mtdBupRead(varFrkRead, varBronFileExtNameNoPreficArray, "Periode uitwisseling", varZipFolderFileExtArray) Then

                '*** Meld falen      

                CancelButton = .usrBtnRead3Sluiten
                ' The zips are deleted right away, because the wizard cannot continue from here.
                usrLblStap3.Text = "- Het lezen van de gegevens uit de back-up is niet gelukt"
                usrLblStap3.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                clsMtdFile.mtdFileDelete(varZipFolderFileExtArray)

                ' Only the close button is wired, so closing stores Cancelled over any earlier
                ' result.
                AddHandler .usrBtnRead3Sluiten.Click, AddressOf mtdBtnWriteReadCancel
                .usrBtnRead3Sluiten.Enabled = True

            Else

                ' Changes phase inside Begin, so this phase's Einde runs before the user ever sees
                ' this control.
                varPhsDiagram.mtdPhsOver("PrdReadDoelActionToReadDoelDecomp")

            End If

        End With

    End Sub

    ''' <summary>
    ''' Puts back the standard step 3 text that the failure path may have replaced.
    ''' </summary>
    Private Sub mtdPrdrdReadDoelActionEinde()

        '*** Update Fase 2 Begin en Einde       

        usrLblStap3.Text = "- De gegevens worden geïmporteerd"
        usrLblStap3.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
        With usrPrdRead3

            '*** Handle status canceling 

            RemoveHandler .usrBtnRead3Sluiten.Click, AddressOf mtdBtnWriteReadCancel

            '*** Verwijder user control    

            .Parent = Nothing
        End With

        usrPrdRead3 = Nothing

    End Sub

#End Region

#Region " READ PC Doel Decompressie "

    ''' <summary>
    ''' Read phase 4. It unzips into the admin folder under the target name, records the result,
    ''' deletes the zips and offers only an Ok button.
    ''' </summary>
    Private Sub mtdPhsPrdReadDoelDecompBegin()

        ' VB sizes the array by upper bound, so two zip files give three slots, and only slot 0
        ' gets the target name.
        Dim varDoelPcFileNameArray(varZipFolderFileExtArray.GetLength(0)) As String
        varDoelPcFileNameArray(0) = varDoelPcFileName

        usrLblStap4.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)
        usrPrdRead4 = New usrPrdRead4

        With usrPrdRead4

            '*** Initialiseer       

            AcceptButton = .usrBtnRead4Ok
            .Parent = Me
            .Name = "usrPrdRead4"
            .Location = New System.Drawing.Point(8, 160)
            .Size = New System.Drawing.Size(570, 350)
            .TabIndex = 5

            '*** Update tekstvelden       

            .lblAdmReadFolderName.Text = varDoelFolderName
            .lblAdmReadFileExtName.Text = varDoelFileExtNameNoPostfix
            ' Unzips the read zip files with the stored password into the target names from the
            ' array.
            If .mtdPrdZup(varZipFolderFileExtArray, varDoelPcFileNameArray, varZipWachtwoord) Then

                '*** Meld succes         

                usrLblStap4.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
                usrLblStap5.Text = "- Het terugzetten van de periode administratie is gereed."
                usrLblStap5.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusActive)
                vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntErrMsg = ""
                ' The result stays Ok only if the form is closed with the Ok button.
                vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntOk

            Else

                '*** Meld falen 

                usrLblStap4.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
                usrLblStap5.Text = "- Het terugzetten van de periode administratie is afgebroken of is niet gelukt."
                usrLblStap5.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
                vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntErrMsg = "Het terugzetten van de periode administratie is afgebroken of is niet gelukt."
                ' Ok still closes with this Error, because mtdBtnWriteReadOk keeps the stored
                ' result.
                vtpPrdDataExtraAccnt.vtvPrdDataExtraAccntResult = clsPrdObjectAccnt.enmPrdResultAccnt.encPrdResultAccntError

            End If

            '*** Verwijder de zip files en directories          

            clsMtdFile.mtdFileDelete(varZipFolderFileExtArray)

            '*** Geef toetsenbord nieuwe toestemming             

            AddHandler .usrBtnRead4Ok.Click, AddressOf mtdBtnWriteReadOk
            ' No back button is wired in this phase, so Ok or the window's X are the only ways
            ' out.
            .usrBtnRead4Ok.Enabled = True
            ' Focus moves to Ok only after success.
            If usrLblStap5.Text = "- Het terugzetten van de periode administratie is gereed." Then
                .usrBtnRead4Ok.Focus()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Clears the step markers and unwires Ok before the control is removed.
    ''' </summary>
    Private Sub mtdPhsPrdReadDoelDecompEinde()

        '*** Update Fase 2 Begin en Einde        

        With usrPrdRead4

            '*** Update fase 4 en 5        

            usrLblStap4.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)
            usrLblStap5.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)

            '*** Handle state     

            RemoveHandler .usrBtnRead4Ok.Click, AddressOf mtdBtnWriteReadOk

            '*** Verwijder usercontrol        

            .Parent = Nothing               '== Verwijder user control
        End With

        usrPrdRead4 = Nothing             '== Verwijder user control 

    End Sub

#End Region

#Region " READ PC Periode selectie "

    ''' <summary>
    ''' Registers the four read phases and their named transitions, then starts at source selection.
    ''' Source selection has two forward exits, chosen in mtdBtnRead1ToRead2Of3 by the action, and
    ''' the only way back is from admin selection to source selection.
    ''' </summary>
    Private Sub mtdPrdFaseDiagramReadCreate()

        '*** Definieer en activeer de Progress Diagram 

        varPhsDiagram = New clsPhsDiagram()

        With varPhsDiagram

            '*** Definieer Fase Read 

            .mtdPhsFaseAdd(AddressOf mtdPhsPrdReadBronSelectBegin, _
                            "PrdReadBronSelect", AddressOf mtdPhsPrdReadBronSelectEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdReadDoelSelectBegin, _
                            "PrdReadDoelSelect", AddressOf mtdPhsPrdReadDoelSelectEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdReadDoelActionBegin, _
                            "PrdReadDoelAction", AddressOf mtdPrdrdReadDoelActionEinde)
            .mtdPhsFaseAdd(AddressOf mtdPhsPrdReadDoelDecompBegin, _
                            "PrdReadDoelDecomp", AddressOf mtdPhsPrdReadDoelDecompEinde)

            '*** Definieer Fase omschakelingen om verder te gaan 

            .mtdPhsOverAdd("PrdReadBronSelect", "PrdReadBronSelectToReadDoelSelect", "PrdReadDoelSelect")
            ' This exit skips admin selection and reads straight into the temp folder.
            .mtdPhsOverAdd("PrdReadBronSelect", "PrdReadBronSelectToReadDoelAction", "PrdReadDoelAction")
            .mtdPhsOverAdd("PrdReadDoelSelect", "PrdReadDoelSelectToReadDoelAction", "PrdReadDoelAction")
            ' Reading moves on to decompression from within its own Begin method.
            .mtdPhsOverAdd("PrdReadDoelAction", "PrdReadDoelActionToReadDoelDecomp", "PrdReadDoelDecomp")

            '*** Definieer Fase omschakelingen om terug te gaan 

            .mtdPhsOverAdd("PrdReadDoelSelect", "PrdReadDoelSelectToReadBronSelect", "PrdReadBronSelect")

            '*** Ga los dan maar 

            varPhsVerder = True
            ' varPhsVerder is set to True first, so read phase 1 treats its start as a forward
            ' arrival.
            .mtdPhsFaseInitial("PrdReadBronSelect")

        End With

    End Sub

#End Region

#End Region

#Region " PRD Events (Public) "

    ''' <summary>
    ''' Raised once from mtdFormClosed with the returned data and result, including when cleanup
    ''' fails.
    ''' </summary>
    Public Event evtFormClosed(ByVal parPrdDataGet As clsPrdObjectAccnt.vtpPrdDataAccnt, ByVal parPrdDataExtra As clsPrdObjectAccnt.vtpPrdDataExtraAccnt)

    ''' <summary>
    ''' Raised at the very start of Load, before the result is set or any names are derived.
    ''' </summary>
    Public Event evtFormLoad()

#End Region

#Region " PRD Properties (Public) "

    ''' <summary>
    ''' Stores the caller's structure and copies VorgAction into Action, so Load and the read labels
    ''' branch on a value the caller sets only once.
    ''' </summary>
    Public WriteOnly Property prpPrdDataAccntSet() As clsPrdObjectAccnt.vtpPrdDataAccnt

        Set(ByVal Value As clsPrdObjectAccnt.vtpPrdDataAccnt)

            ' Any Action the caller put in the structure is overwritten on the next line.
            varPrdDataAccntSet = Value
            varPrdDataAccntSet.vtvPrdDataAccntAction = Value.vtvPrdDataAccntVorgAction

        End Set

    End Property

#End Region

End Class
