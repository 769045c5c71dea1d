Public Class clsMtdConstants

	''' <summary>
	''' The suite's icon, shown by the forms of the wizards and dialogs.
	''' </summary>
	Public Shared ReadOnly Property prpFendavelIcon() As System.Drawing.Icon
		Get
			Return My.Resources.FendavelIcon
		End Get
	End Property

End Class
