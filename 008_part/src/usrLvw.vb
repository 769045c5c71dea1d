' ListView that highlights its background while focused, opens help by context number, and adds
' helpers that keep the selection and the check marks in step. Ctrl+A selects every item and F5
' raises evtLvwRefresh, and both keys are still passed on to the base key handling. Each selection
' change and each entry into the control raises evtLvwItemSelectionChanged. In single-select mode
' with a selection, evtLvwItemSingleLineUpdate is raised just before it.
Imports Microsoft.VisualBasic

Public Class usrLvw : Inherits System.Windows.Forms.ListView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


	''' <summary>
	''' Color saved on focus and put back on losing it; OnGotFocus must run first or the restore
	''' uses an unset color.
	''' </summary>
	Private varColorBack As Color
	Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
		varColorBack = MyBase.BackColor
		MyBase.BackColor = prpUsrColorBackGet
		MyBase.OnGotFocus(e)
	End Sub

	Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
		MyBase.BackColor = varColorBack
		MyBase.OnLostFocus(e)
	End Sub

#Region " Refresh event "
	Public Event evtLvwRefresh()
#End Region

    Private varLvwUpdate As Boolean = False
	Private varHelpContextID As Integer

	Public Property prpHelpContextID() As Integer
		Get
			Return varHelpContextID
		End Get
		Set(ByVal Value As Integer)
			varHelpContextID = Value
		End Set
	End Property

	Private Sub usrLvw_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
		prpHelpHelper.mtdHelpOnNumber(0, prpHelpContextID)
	End Sub


	Public Sub mtdLvwSelectedValueAll(ByVal parValue As Boolean)
		If MyBase.Enabled = False Then
			Exit Sub
		End If

		' Selecting all needs MultiSelect, but clearing all is allowed in either mode.
		If parValue = True And Me.MultiSelect = False Then
			Exit Sub
		End If

		Dim varLvwItem As System.Windows.Forms.ListViewItem
		For Each varLvwItem In MyBase.Items
			If varLvwItem.Selected <> parValue Then
				varLvwItem.Selected = parValue
				' Check marks follow the new selection only for items whose selection actually
				' changed.
				varLvwItem.Checked = parValue
			End If
		Next

		' Raises Click so listeners react as if the user had clicked.
		Me.OnClick(New EventArgs)
	End Sub

	Public Sub mtdLvwSelectFirst()
		Try
			If MyBase.Enabled = False Then
				Exit Sub
			End If

			' On an empty list this throws, the catch swallows it, and no Click is raised.
			MyBase.Items(0).Selected = True
			Me.OnClick(New EventArgs)
		Catch
		End Try

	End Sub

	Public Function mtdLvwSelectedItemStringFind(ByVal parString As String) As Boolean
		Try
			Dim varLvi As System.Windows.Forms.ListViewItem
			For Each varLvi In MyBase.SelectedItems
				' Substring test through InStr; the first selected item containing the text ends
				' the search with True.
				If InStr(varLvi.Text, parString) > 0 Then
					Return True
				End If
			Next
			Return False
		Catch
			Return False
		End Try

	End Function

	Public Function mtdLvwChekedItemStringFind(ByVal parString As String) As Boolean
		Try
			Dim varLvi As System.Windows.Forms.ListViewItem
			For Each varLvi In MyBase.CheckedItems
				If InStr(varLvi.Text, parString) > 0 Then
					Return True
				End If
			Next
			Return False
		Catch
			Return False
		End Try

	End Function

#Region " Events "
	Public Event evtLvwItemSingleLineUpdate()
	Public Event evtLvwItemSelectionChanged()
#End Region

	Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
		mtdLvwItemSingleLineUpdate()
		RaiseEvent evtLvwItemSelectionChanged()
		MyBase.OnSelectedIndexChanged(e)
	End Sub

	Protected Overrides Sub OnEnter(ByVal e As EventArgs)
		mtdLvwItemSingleLineUpdate()
		RaiseEvent evtLvwItemSelectionChanged()
		MyBase.OnEnter(e)
	End Sub

	Private Sub mtdLvwItemSingleLineUpdate()
		Try
			If MyBase.MultiSelect = False Then
				If MyBase.SelectedItems.Count > 0 Then
					RaiseEvent evtLvwItemSingleLineUpdate()
				End If
			End If
		Catch
		End Try

	End Sub

	Private varKolomNummer As Integer = 0
	Public Overridable Sub mtdLvwSorteerKolom(ByVal parKolomNummer As Integer)
		' A click on a new column only records it. A repeated click on column 0 toggles Sorting
		' between ascending and descending, and repeats on other columns do nothing. Because the
		' stored column starts at 0, the first click on column 0 toggles at once.
		If varKolomNummer <> parKolomNummer Then
			varKolomNummer = parKolomNummer
		Else
			If parKolomNummer = 0 Then
				If MyBase.Sorting = Windows.Forms.SortOrder.Ascending Then
					MyBase.Sorting = Windows.Forms.SortOrder.Descending
				Else
					MyBase.Sorting = Windows.Forms.SortOrder.Ascending
				End If
			End If
		End If
	End Sub

	Protected Overrides Sub OnColumnClick(ByVal e As System.Windows.Forms.ColumnClickEventArgs)
		' MyBase.OnColumnClick is not called, so the ColumnClick event is not raised for this
		' control.
		mtdLvwSorteerKolom(e.Column)
	End Sub

	Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
		If keyData = Keys.Control + Keys.A Then
			mtdLvwSelectedValueAll(True)
		ElseIf keyData = Keys.F5 Then
			RaiseEvent evtLvwRefresh()
		End If

		Return MyBase.ProcessCmdKey(msg, keyData)
	End Function

	Public Sub mtdSetCheckSelection(ByVal parValue As Boolean)
		Dim varLvi As ListViewItem
		For Each varLvi In Me.SelectedItems
			varLvi.Checked = parValue
		Next
	End Sub

	Public Sub mtdSelectChecked(ByVal parSelected As Boolean)
		Dim varLvi As ListViewItem
		For Each varLvi In Me.CheckedItems
			varLvi.Selected = parSelected
		Next
	End Sub

	Public Sub mtdSelectionToCheckedCollection()
		mtdSelectionToCheckedCollection(False)
	End Sub

	Public Sub mtdSelectionToCheckedCollection(ByVal parInvert As Boolean)
		Dim varLvi As ListViewItem
		If parInvert = True Then
			For Each varLvi In Me.Items
				' Every item is rewritten, so unselected items lose their check marks, or gain
				' them when inverted.
				varLvi.Checked = Not varLvi.Selected
			Next
		Else
			For Each varLvi In Me.Items
				varLvi.Checked = varLvi.Selected
			Next
		End If

	End Sub

	Public Sub mtdCheckedCollectionToSelection()
		mtdCheckedCollectionToSelection(False)
	End Sub

	Public Sub mtdCheckedCollectionToSelection(ByVal parInvert As Boolean)
		Dim varLvi As ListViewItem
		If parInvert = True Then
			For Each varLvi In Me.Items
				' Every item's selection is replaced by its check state, or by the opposite when
				' parInvert is True.
				varLvi.Selected = Not varLvi.Checked
			Next
		Else
			For Each varLvi In Me.Items
				varLvi.Selected = varLvi.Checked
			Next
		End If

	End Sub

End Class
