' Lists the *.ssa files of the list view's folder, lets the user select all or none, and reports
' the drive's free space plus the selected files' size. Every click, selection change or list
' refresh calls mtdPrdDataUpdate, which passes the selected file names to the clsFrkWrite object
' and enables the next button from the result.
Imports System.IO
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic

Public Class usrPrdWrite3

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

		mtdNew()
	End Sub

#End Region

	Private varFrkWrite As clsFrkWrite

	Private Sub mtdNew()
		'init file listviews
		With usrLvwPrdDel
			.mtdLvwFileDataSet(.prpLvwFileFolderNameGet, "*.ssa", usrLvwFile.enmLvwFileAttHide.encLvwFileAttHideHidden)
		End With
	End Sub

	''' <summary>
	''' Until this is set, mtdPrdDataUpdate still updates the space label but leaves the next
	''' button's state unchanged.
	''' </summary>
	Public WriteOnly Property prpFrkWriteSet() As clsFrkWrite
		Set(ByVal Value As clsFrkWrite)
			varFrkWrite = Value
		End Set
	End Property

	Public Sub mtdPrdDataUpdate()
		' Example: 1000000 bytes free plus 250000 selected shows "1,250,000", using the current
		' culture's group separator.
		lblPrdSpaceAvailable.Text = (usrLvwPrdDel.prpLvwFileDriveSpaceFreeGet + usrLvwPrdDel.prpLvwFileSelectedSizeGet).ToString("N0")

		Dim varFrkWriteInfo As clsFrkWrite.enmFrkWriteInfo
		If varFrkWrite IsNot Nothing Then
			varFrkWriteInfo = varFrkWrite.mtdFrkTrgFileInfoSet(usrLvwPrdDel.prpLvwFileSelectedArrayGet)
			' The result is compared as a number, so a value of 0 or below disables the button.
			usrBtnPrdWrite3ToWrite4.Enabled = (CInt(varFrkWriteInfo) >= 1)
		End If
		usrLvwPrdDel.Focus()
	End Sub

	Private Sub usrPrdAllePrdSelecteren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrPrdAllePrdSelecteren.Click
		usrLvwPrdDel.mtdLvwSelectedValueAll(True)
	End Sub

	Private Sub usrBtnPrdGeenPrdSelecteren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrBtnPrdGeenPrdSelecteren.Click
		usrLvwPrdDel.mtdLvwSelectedValueAll(False)
	End Sub

	Private Sub usrBtnPrdWrite3Verversen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrBtnPrdWrite3Verversen.Click
		mtdVerversen()
	End Sub

	Private Sub usrLvwPrdDel_evtLvwRefresh() Handles usrLvwPrdDel.evtLvwRefresh
		mtdPrdDataUpdate()
	End Sub

	Private Sub usrLvwPrdDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles usrLvwPrdDel.Click
		mtdPrdDataUpdate()
	End Sub

	Private Sub usrLvwPrdDel_evtLvwItemSelectionChanged() Handles usrLvwPrdDel.evtLvwItemSelectionChanged
		mtdPrdDataUpdate()
	End Sub

	''' <summary>
	''' The selection is read before the list is reloaded and assigned back afterwards, so the
	''' user's choice survives the refresh.
	''' </summary>
	Private Sub mtdVerversen()
		Dim arrValue As String() = usrLvwPrdDel.prpLvwFileSelectedArrayGet
		usrLvwPrdDel.mtdLvwFileDataSet()
		usrLvwPrdDel.prpLvwFileSelectedArraySet = arrValue
		mtdPrdDataUpdate()
	End Sub
End Class
