' Label that opens a help topic by its context number when help is requested, and colors its
' background to show a status.
Imports Microsoft.VisualBasic

Public Class usrLbl : Inherits System.Windows.Forms.Label

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

	Private varHelpContextID As Integer

	Public Property prpHelpContextID() As Integer
		Get
			Return varHelpContextID
		End Get
		Set(ByVal Value As Integer)
			varHelpContextID = Value
		End Set
	End Property

	Private Sub usrLbl_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
		' Passes 0 and the stored context number to the shared help helper.
		prpHelpHelper.mtdHelpOnNumber(0, prpHelpContextID)
	End Sub


	Public Enum enmLblStatus
		encLblStatusNone = 0
		encLblStatusActive = 1
		encLblStatusTip = 2
		encLblStatusError = 3
	End Enum

	Public Sub mtdLblStatusShow(ByVal parStatus As enmLblStatus)
		Try
			Select Case parStatus
				Case enmLblStatus.encLblStatusActive
					Me.BackColor = Color.PaleGreen
				Case enmLblStatus.encLblStatusNone
					Me.BackColor = SystemColors.Control
				Case enmLblStatus.encLblStatusTip
					Me.BackColor = Color.Khaki
				Case enmLblStatus.encLblStatusError
					Me.BackColor = Color.Coral
				' A value outside the enum, such as a cast 7, gets the same coral as an error.
				Case Else
					Me.BackColor = Color.Coral
			End Select

		Catch
		End Try

	End Sub

End Class
