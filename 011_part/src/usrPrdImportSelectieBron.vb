Option Explicit On
Option Strict On

''' <summary>
''' This is the wizard step for picking the exchange file. It keeps one checked file, asks for a
''' password when the file needs one, and raises evtButtonEnable for the Next button.
''' </summary>
Public Class usrPrdImportSelectieBron

	''' <summary>
	''' This control raises the event only for the Next button.
	''' </summary>
	Public Event evtButtonEnable(ByVal parEnable As Boolean, ByVal parButton As frmCtrWizard.enmCtrWizardButton)

	Private varPrdData As clsPrdObject.vtpPrdData
	''' <summary>
	''' The period data with the header of the last file that passed every check.
	''' </summary>
	Private varPrdDataGet As clsPrdObject.vtpPrdData
	Private varBronFolder As String
	Private varImportBronFileNameExt As String
	Private varImportBronFileName As String
	''' <summary>
	''' This is the index of the item checked last. ItemCheck treats -1 as no previous item.
	''' </summary>
	Private varLastChecked As Integer = -1
	''' <summary>
	''' This holds the password as typed at the last file check.
	''' </summary>
	Private varWachtWoord As String

	'function Name		: usrPrdSelecteerBronBestand	
	'
	'description		: usrPrdSelecteerBronBestand initializes the class
	'
	'created			: 20-02-2006
	'changed			: 1-10-2006; remove linking to exportFileName
	'===================================================================================================================================
	Public Sub New(ByRef parPrdData As clsPrdObject.vtpPrdData, _
													 ByVal parBronFolder As String, _
													 ByVal parBronFileNameExt As String)

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		'initialize variables
		Call mtdNew(parPrdData, parBronFolder, parBronFileNameExt)

	End Sub

  'function Name		: mtdNew	'
	'
	'description		: mtdNew initializes the object
	'
	'created			: 8-9-2007
	'changed			: 8-9-2007; create from New
	'===================================================================================================================================
	Private Sub mtdNew(ByRef parPrdData As clsPrdObject.vtpPrdData, _
													 ByVal parBronFolder As String, _
													 ByVal parBronFileNameExt As String)

		varPrdData = parPrdData
		varPrdDataGet = parPrdData
		varBronFolder = parBronFolder
		varImportBronFileNameExt = parBronFileNameExt

		'hide password field etc
		edtWachtwoord.Visible = False
		' The password controls are shown only once a file asks for a password.
		lblWachtwoord.Visible = False

		'initialize the listview
		With LvwDataSelect
			' Single selection is what lets mtdListViewSelectedIndexSet keep at most one checked
			' item.
			LvwDataSelect.MultiSelect = False
			' The list shows only *.ssa files.
			.mtdLvwFileDataSet(.prpLvwFileFolderNameGet, "*.ssa", usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideHidden Or usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideSystem)
		End With

		'initialiseer de tree op "Mijn documenten" en horizontale folders
		With (tvwFolderSelect)
			.mtdTvwFolderDataSet(usrTvwFolder.enmTvwSqlSupport.encTvwSqlSupportNot, _
														usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideHidden Or usrTvwFolder.enmTvwFolderAttHide.encTvwFolderAttHideSystem, _
														usrTvwFolder.enmTvwSqlSupportAttach.encTvwSqlSupportAttachNot, _
														Nothing)
		End With


	End Sub

	'function Name			: usrPrdSelecteerBronBestand_Load	
	'
	'description		: deze sub expandeert de actieve folder en selecteert de bron extensie
	'
	'created			: 8-11-2006
	'changed			: 8-11-2006; create from sub New
	'===================================================================================================================================
	Private Sub usrPrdSelecteerBronBestand_Load(ByVal sender As Object, _
																							ByVal e As System.EventArgs) Handles MyBase.Load

		'expand the active folder
		Call tvwFolderSelect.mtdTvwExpand(varBronFolder)

		'initialiseer lvwFileSelect
		Dim varExtensiesSelect(1) As String
		' Dim (1) creates two slots. Only slot 0 is filled; slot 1 stays Nothing.
		varExtensiesSelect(0) = varPrdData.vtvPrdDataImportFolderFileExtName
		' This preselects the file named in the period data.
		Me.LvwDataSelect.prpLvwFileSelectedArraySet = varExtensiesSelect
		Me.LvwDataSelect.Focus()
	End Sub

	'function Name		: mtdListViewSelectedIndexSet	
	'
	'description		: mtdListViewSelectedIndexSet selects the checked item in the subscribed listview
	'
	'created			: 3.0 20-7-2007
	'changed			: 3.0 20-7-2007; create from EvtImportPeriodeSelectieBronItemCheck
	'===================================================================================================================================
	Friend Sub mtdListViewSelectedIndexSet()
		'-----------------------------------------------------------------------------------------------
		'select the selected item of the lvwFile
		'-----------------------------------------------------------------------------------------------

		' clear all checks except the check that was just made
		For varTeller As Integer = 0 To LvwDataSelect.Items.Count - 1
			' Each item's check follows its selection. With MultiSelect off, at most one item
			' stays checked. Every changed item raises ItemCheck.
			LvwDataSelect.Items(varTeller).Checked = LvwDataSelect.Items(varTeller).Selected
		Next

	End Sub

	'function Name		: tvwFolderSelect_EvtTvwAfterSelect	
	'
	'description		: Tvw_EvtTvwAfterSelect retrieves files for selected folder and assigns
	'									variables to hold folder name
	'
	'created			: 9-9-04
	'changed			: 1-10-2006; disable select data on folders
	'										1-10-2006; BUGID: 20061006 get horizontal folders too
	'===================================================================================================================================
	Private Sub tvwFolderSelect_AfterSelect(ByVal sender As Object, _
																					ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwFolderSelect.AfterSelect

		' FullPath joins node texts with the tree's path separator. For a drive, this gives a path
		' such as "Bureaublad\Deze Computer\C:\\Temp". The ":" is found at position 27, so taking
		' Mid from position 26 leaves "C:\\Temp". When there is no ":", InStr returns 0, so the
		' value is -1 and the path is left as it is.
		Dim varFolder As String = e.Node.FullPath

		'if horizontal folder / most of the time C is the active version
		Dim varHorizontalFolder As Integer = InStr(varFolder, ":") - 1
		If varHorizontalFolder > 0 Then
			varFolder = Mid(varFolder, varHorizontalFolder)
		End If
		' A rooted path of this machine has no ":", and its node texts do not join into it: the folder node's
		' DirectoryInfo gives it.
		If varHorizontalFolder < 0 AndAlso TypeOf e.Node.Tag Is IO.DirectoryInfo Then varFolder = CType(e.Node.Tag, IO.DirectoryInfo).FullName

		'for desktop select the actual directory
		If varFolder.ToUpper = "BUREAUBLAD" Then
			' Only the bare root node's path equals this text. It is replaced by the real desktop
			' directory, and the comparison ignores case.
			varFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
		End If

		'set files of selected folder and extensions
		LvwDataSelect.mtdLvwFileDataSet(varFolder, LvwDataSelect.prpLvwFileExtShowGet)
		' The new list has no checked item yet.
		varLastChecked = -1

		' A drive node's text already ends in "\", so FullPath doubles the separator after it.
		' Collapsing "\\" turns "C:\\Temp" into "C:\Temp" before the folder is stored for
		' prpBronFolder.
		varBronFolder = Replace(varFolder, "\\", "\")

	End Sub

	'subroutine Name : LvwDataSelect_EvtLvwItemCheck
	'
	'Changed         : 29-i-2004; create procedure
	'									7-7-2005; disable the add button if the last item is unchecked
	'									23-8-2006;  multicheck removed; button should be enabled if at least one volume is checked
	'sybroutine body
	Private Sub LvwDataSelect_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles LvwDataSelect.ItemCheck

		'-----------------------------------------------------------------------------
		'multi check is used; onderstaand moet de selected waarde buiten het
		'-----------------------------------------------------------------------------
		If e.NewValue = CheckState.Checked Then
			' Selection follows the new check state, so the checked file is also the selected one.
			LvwDataSelect.Items(e.Index).Selected = True
		Else
			LvwDataSelect.Items(e.Index).Selected = False
		End If

		'-----------------------------------------------------------------------------------------------
		'If a checkbox is clicked condition is raised twice. once before and once after the index is set
		'to true, the actual index id given by e.index. Remove previous index when newly checked index
		'is checked
		'-----------------------------------------------------------------------------------------------
		If e.NewValue = CheckState.Checked Then
			' ItemCheck fires before the new state is applied, so CheckedItems still holds the old
			' state here. Unchecking the previous item raises ItemCheck again for that item, and
			' the whole handler runs for it before this line returns.
			If varLastChecked <> -1 Then
				LvwDataSelect.Items(varLastChecked).Checked = False
			End If
			varLastChecked = e.Index
			' This item text is what prpBronFileNameExt returns to the wizard.
			varImportBronFileNameExt = LvwDataSelect.Items(varLastChecked).Text
		End If

		'if a file is checked, enable the button, if no file is checked, disable the button
		If LvwDataSelect.CheckedItems.Count = 0 And e.NewValue = CheckState.Checked Then
			RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
		ElseIf LvwDataSelect.CheckedItems.Count = 1 And e.NewValue = CheckState.Unchecked Then
			RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
    End If

    'initialize lblSelectieMelding
    lblSelectieMelding.Text = ""
    ' The old message is cleared first so that a warning about the previous file does not stay
    ' visible. mtdCheckSelectedItem sets a new one when needed.
    lblSelectieMelding.Visible = False
    lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)

    '-------------------------------------------------------------------------------------------------
    'indien een item gechecked wordt, moet dit ook geselecteerd worden / bij unchecked niet
    'deze routine staat buiten EvtLvwSelected, want lblSelectieMelding moet ook geanalyseerd worden
    'bij unchecked.
    '-------------------------------------------------------------------------------------------------
    If e.NewValue = CheckState.Checked Then
      'select the checked item
      Call mtdCheckSelectedItem()
    Else
      'item is deleted, password can be reset
      edtWachtwoord.Visible = False
      ' Only the controls are hidden. The typed text stays in the box and is passed to the next
      ' file read.
      lblWachtwoord.Visible = False
    End If

  End Sub

  '===================================================================================================================================
  ' Private routine	:	mtdCheckSelectedItem()
  '
  ' Description			:	deze routine wordt gebruikt om het geselecteerde bestand te controleren
  '
  '
  ' Created					: 17-9-2005
  ' Changed          : 3.0 4-ap-2007;  - Linking is vervangen door decrypt 
  '																							 - Versienummer is onzeker; vergelijken Export Code
  '																						  - 4.0 per periode beveiliging
  '=========================================================================================================================
  Private Sub mtdCheckSelectedItem()

    'define variables
    Dim varHeader As clsPrdObject.vtpPrdData
    Dim varFileReeksGuid As Guid
    Dim varMailBox As Byte
    Dim varEncryptedString As Byte()
    Dim varFileType As clsFrkSupport.enmFrkFileType
    Dim varPasswordVersion As Integer

    'open file 
    Dim varclsFrkRead As New clsFrkRead

    'inialize variables
    varHeader = varPrdData

    'save the password
    varWachtWoord = edtWachtwoord.Text

    'open the file
    Dim varFileResult As clsFrkRead.enmFrkFileResult = varclsFrkRead.mtdFrkSrcFileInfoRead(Me.LvwDataSelect.prpLvwFileFolderNameGet & Me.LvwDataSelect.prpLvwFileSelectedFileExtNameGet, _
                                                     varWachtWoord, _
                                                     varFileType, _
                                                     varFileReeksGuid, _
                                                     varPasswordVersion, _
                                                     varEncryptedString, _
                                                     varMailBox _
                                                     )

    ' Checks run in a fixed order: password, read result, file type against the action, minimum
    ' version, then export code. The first one that fails shows a warning, disables Next and
    ' leaves. Only a file that passes every check reaches the end, where the message is cleared
    ' and Next is enabled.
    Select Case varFileResult

      Case clsFrkRead.enmFrkFileResult.encFrkFileResultErrorWrongPassword
        edtWachtwoord.Visible = True
        lblWachtwoord.Visible = True
        ' An empty box asks the user to fill in the password. A filled box means the typed
        ' password was rejected.
        lblSelectieMelding.Text = "Wachtwoord " & CStr(IIf(edtWachtwoord.Text = "", "invullen", "onjuist"))
        lblSelectieMelding.Visible = True
        lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)

        'disable the button
        RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

        'exit the sub
        Exit Sub

      Case Else
        'show the control, et valid file selected; no wachtwoordb nodig voor control
        If varWachtWoord <> "" Then
          ' A password already typed keeps the box visible for a file that opened.
          edtWachtwoord.Visible = True
        End If

    End Select

    'file results in errors: disable button, show txt file not sucessfully imported
    If Not varFileResult = clsFrkRead.enmFrkFileResult.encFrkFileResultOK Then
      'initialize lblSelectieMelding
      lblSelectieMelding.Text = "De geselecteerde file kan niet geïmporteerd worden"
      lblSelectieMelding.Visible = True
      lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
      'desActiveer knop
      RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

      'exit the sub
      Exit Sub

    End If

    '-------------------------------------------------
    'file types should fit with the extension
    '-------------------------------------------------
    If varPrdData.vtvPrdDataAction = clsPrdObject.enmPrdAction.encPrdActionExportDeelA Then
      ' A DeelA export action accepts only a DeelA export file. Every other action accepts only a
      ' DeelB upload approval file.
      If varFileType <> clsFrkSupport.enmFrkFileType.encFrkFileTypeKlantExportAccess Then
        lblSelectieMelding.Text = "De geselecteerde file is niet door uw cliënt geëxporteerd"
        lblSelectieMelding.Visible = True
        lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
        'desActiveer knop
        RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        'exit with an error
        Exit Sub
      End If
    Else
      If varFileType <> clsFrkSupport.enmFrkFileType.encFrkFileTypeAccntExportAccess Then
        lblSelectieMelding.Text = "De geselecteerde file is niet door uw accountant geëxporteerd"
        lblSelectieMelding.Visible = True
        lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
        'desActiveer knop
        RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        'exit with an error
        Exit Sub
      End If
    End If

    '=========================================================================================================
    ' prdHeaderSplit; varImportBronFileName
    '
    ' moet twee zaken doen;
    ' 1. lees exportenCode, dspExportCode > tonen
    ' 2. bepaal Importbron folder > tonen
    '=========================================================================================================
    If modPrdSupport.mtdPrdHeaderSplit(varEncryptedString, varMailBox, varImportBronFileName, varHeader) Then

      '-----------------------------------------------------------------------------------------------
      'als het versienummer te recent is; moet er geupgradet worden
      '-----------------------------------------------------------------------------------------------

      If varHeader.vtvPrdDataMinVersieUitwisseling > varPrdData.vtvPrdDataProgrammaVersie Then

        ' A file whose minimum exchange version is above this program's version cannot be read, so
        ' importing is blocked until an upgrade.
        lblSelectieMelding.Text = "Om de gecontroleerde periode in te kunnen lezen dient u minimaal " & clsMtdString.mtdStringVersieNummer(varHeader.vtvPrdDataMinVersieUitwisseling) & " te installeren."
        lblSelectieMelding.Visible = True
        lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
        'desActiveer knop
        RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        'exit with an error
        Exit Sub

      End If

      '-----------------------------------------------------------------------------------------------
      'nog een opmerking geven als de accountant het nieuwe programma nodig heeft
      '-----------------------------------------------------------------------------------------------
      If varHeader.vtvPrdDataMinVersieUitwisseling < varPrdData.vtvPrdDataMinVersieUitwisseling Then
        lblSelectieMelding.Text = "Tip: Uw accountant dient minimaal " & clsMtdString.mtdStringVersieNummer(varPrdData.vtvPrdDataMinVersieUitwisseling) & " te installeren om een volgende periode te kunnen controleren."
        lblSelectieMelding.Visible = True
        lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusTip)
      End If

      '-----------------------------------------------------------------------------------------------
      'try to get the number of periodes in comparison with the actual period list
      'first verify if the export stayed the same, based on the export code
      '-----------------------------------------------------------------------------------------------
      If Not LCase(varPrdData.vtvPrdDataExportCode) = LCase(varHeader.vtvPrdDataExportCode) Then

        ' Export codes are compared without regard to case. A file from another exchange is
        ' refused.
        lblSelectieMelding.Text = "Er kan niet geïmporteerd worden, omdat het gekozen bestand niet bij de actuele uitwisseling hoort."
        lblSelectieMelding.Visible = True
        lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
        'desActiveer knop
        RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
        'exit with an error
        Exit Sub

      End If

    Else
      lblSelectieMelding.Text = "De geselecteerde file kan niet geïmporteerd worden"
      lblSelectieMelding.Visible = True
      lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusError)
      'desActiveer knop
      RaiseEvent evtButtonEnable(False, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)
      'exit with an error
      Exit Sub
    End If

    'initialize lblSelectieMesage
    lblSelectieMelding.Text = ""
    ' The file passed every check.
    lblSelectieMelding.Visible = False
    lblSelectieMelding.mtdLblStatusShow(usrLbl.enmLblStatus.encLblStatusNone)

    varPrdDataGet = varHeader
    'activeer knop
    RaiseEvent evtButtonEnable(True, frmCtrWizard.enmCtrWizardButton.encCtrWizardButtonVolgende)

  End Sub

  Private Sub edtWachtwoord_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles edtWachtwoord.ValueChanged

    ' Every change to the password text re-reads the file, so Next always follows the password
    ' currently typed.
    Call mtdCheckSelectedItem()

	End Sub

#Region "properties"

  '############################################################################################################
  ' prpBronFolder: informatie over bron folder is global eigenschap (Friend)
  '############################################################################################################
  Friend ReadOnly Property prpBronFolder() As String
    '-----------------------------------------------------------------------------
    ' return value	:
    ' parameters		:
    '
    ' created				: 18-4-2006
    '									23-7-2005
    '-----------------------------------------------------------------------------

    Get
      ' This is the folder selected last in the tree, with "\\" collapsed, or the constructor
      ' value if no folder was chosen.
      prpBronFolder = varBronFolder
    End Get

  End Property

  '############################################################################################################
  ' prpBronFileNameExt: information about the sout file is available to other classes
  '############################################################################################################
  Friend ReadOnly Property prpBronFileNameExt() As String
    '-----------------------------------------------------------------------------
    ' return value	:
    ' parameters		:
    '
    ' created				: 20-9-2005
    '									23-7-2005
    '-----------------------------------------------------------------------------

    Get
      ' This is the text of the last checked item, or the constructor value if nothing has been
      ' checked.
      prpBronFileNameExt = varImportBronFileNameExt
    End Get

  End Property

  '############################################################################################################
  ' prpPrdBronFileNAmeBestandsNaam: information about the sout file is available to other classes
  '############################################################################################################
  Public ReadOnly Property prpPrdBronFileNameGet() As String
    '-----------------------------------------------------------------------------
    ' return value	:
    ' parameters		:
    '
    ' created				: 23-8-2007
    '									
    '-----------------------------------------------------------------------------

    Get
      ' This class never assigns this value directly. It is only passed to mtdPrdHeaderSplit.
      prpPrdBronFileNameGet = varImportBronFileName
    End Get

  End Property

    Public ReadOnly Property prpPrdDataGet() As clsPrdObject.vtpPrdData

        Get
            ' This returns the period data with the header of the checked file.
            prpPrdDataGet = varPrdDataGet
        End Get

    End Property

#End Region

End Class
