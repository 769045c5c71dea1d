' Combo box that keeps a most-recently-used list in the registry and reports text changes in two
' ways. Typing restarts a timer, and when it fires with text that differs, ignoring case, from the
' last reported value, evtCmbRecentTextChangedInternal is raised. Setting Text in code raises
' evtCmbRecentTextChangedExternal at once and stops the timer. mtdCmbRecentDataSet must run before
' mtdCmbRecentStore or mtdCmbRecentFill, because it supplies the registry location, value count,
' rejected characters and delay they use.
Imports Microsoft.VisualBasic

Public Class usrCmbRecent : Inherits usrCmb

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
		mtdCmbRecentNew()
	End Sub

#Region " Events "
	Public Event evtCmbRecentTextChangedInternal(ByVal parText As String)
	Public Event evtCmbRecentTextChangedExternal(ByVal parText As String)
#End Region


	''' <summary>
	''' Last text reported by either event; both compare against it case-insensitively, so "ABC"
	''' after "abc" raises nothing.
	''' </summary>
	Private varCmbRecentTextPrevious As String = ""

	Private varCmbRecentRegistryFolder As String
	Private varCmbRecentRegistryBaseKey As String
	Private varCmbRecentRegistryValueCount As Integer
	Private varCmbRecentCharsInvalid As String
	''' <summary>
	''' True only while the Text setter assigns MyBase.Text, so OnTextChanged can tell code changes
	''' from typing.
	''' </summary>
	Private varCmbRecentTextChangedByProperty As Boolean

	Private Sub mtdCmbRecentNew()
		Me.DropDownStyle = ComboBoxStyle.DropDown
	End Sub

	Public Sub mtdCmbRecentDataSet(ByVal parCmbRecentRegistryFolder As String, ByVal parCmbRecentRegistryBaseKey As String, ByVal parCmbRecentRegistryValueCount As Integer, ByVal parCmbRecentCharsInvalid As String, ByVal parCmbRecentChangedDelay As Integer)
		varCmbRecentRegistryFolder = parCmbRecentRegistryFolder
		varCmbRecentRegistryBaseKey = parCmbRecentRegistryBaseKey
		varCmbRecentRegistryValueCount = parCmbRecentRegistryValueCount
		varCmbRecentCharsInvalid = parCmbRecentCharsInvalid
		' A timer interval must be at least 1 ms, so zero or negative delays are raised to 1.
		If parCmbRecentChangedDelay < 1 Then
			parCmbRecentChangedDelay = 1
		End If
		tmrCmbRecentChangedDelay.Interval = parCmbRecentChangedDelay
	End Sub
	Public Sub mtdCmbRecentStore(ByVal parCmbRecentFolder As String)
		clsMtdRegistry.mtdRegistryRangeValueSet(0, "Software\FendaVel\v7\", varCmbRecentRegistryFolder, varCmbRecentRegistryBaseKey, parCmbRecentFolder, varCmbRecentRegistryValueCount)
	End Sub

	Public Sub mtdCmbRecentFill()
		Dim varCmbRecents() As String
		varCmbRecents = clsMtdRegistry.mtdRegistryRangeValuesGet(0, "Software\FendaVel\v7\", varCmbRecentRegistryFolder, varCmbRecentRegistryBaseKey, varCmbRecentRegistryValueCount)
		Me.BeginUpdate()
		Me.Items.Clear()
		Dim ctrCmbRecent As Integer
		' Entries are read from index 1 up to the upper bound, so element 0 of the returned array
		' is not listed.
		For ctrCmbRecent = 1 To UBound(varCmbRecents)
			Me.Items.Add(varCmbRecents(ctrCmbRecent))
		Next
		Me.EndUpdate()
	End Sub

	Public Overloads Property Text() As String
		Get
			Return MyBase.Text
		End Get
        Set(ByVal value As String)
            If LCase(value) <> LCase(varCmbRecentTextPrevious) Then
                varCmbRecentTextChangedByProperty = True
                MyBase.Text = value
                varCmbRecentTextPrevious = value
                RaiseEvent evtCmbRecentTextChangedExternal(value)
                varCmbRecentTextChangedByProperty = False
            End If
        End Set
	End Property

	Protected Overloads Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
		' A typed character found in the rejected set is swallowed through Handled; a running
		' delay is restarted, so a rejected key still postpones the internal event.
		If InStr(varCmbRecentCharsInvalid, e.KeyChar) > 0 Then
			If Me.tmrCmbRecentChangedDelay.Enabled = True Then
				Me.tmrCmbRecentChangedDelay.Enabled = False
				Me.tmrCmbRecentChangedDelay.Enabled = True
			End If
			e.Handled = True
		End If
		MyBase.OnKeyPress(e)
	End Sub

	Protected Overloads Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
		If varCmbRecentTextChangedByProperty = True Then
			Me.tmrCmbRecentChangedDelay.Enabled = False
			MyBase.OnTextChanged(e)
		Else
			Me.tmrCmbRecentChangedDelay.Enabled = False
			' Disabling then enabling restarts the countdown: with a 500 ms delay, three
			' characters typed 200 ms apart give one internal event 500 ms after the last.
			Me.tmrCmbRecentChangedDelay.Enabled = True
			MyBase.OnTextChanged(e)
		End If
	End Sub

	Private Sub tmrCmbRecentChangedDelay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCmbRecentChangedDelay.Tick
		Me.tmrCmbRecentChangedDelay.Enabled = False
		If LCase(MyBase.Text) <> LCase(varCmbRecentTextPrevious) Then
			RaiseEvent evtCmbRecentTextChangedInternal(MyBase.Text)
			varCmbRecentTextPrevious = MyBase.Text
		End If
	End Sub

End Class
