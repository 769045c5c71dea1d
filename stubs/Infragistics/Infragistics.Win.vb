' Stand-in for the Infragistics.Win control library (Misc, UltraWinEditors, UltraWinProgressBar) that
' the designers of parts 006, 008 and 011 use. Each control subclasses the standard Windows Forms control
' and adds only the members those designers and their code call.
Imports System.ComponentModel

Namespace Infragistics.Win

	Public Enum HAlign
		[Default] = 0
		Left = 1
		Center = 2
		Right = 3
	End Enum

	Public Enum UIElementBorderStyle
		[Default] = 0
		None = 1
		Solid = 2
		Inset = 3
	End Enum

	''' <summary>Colours and alignment a control or option item takes over.</summary>
	Public Class Appearance
		''' <summary>
		''' Nothing watches these colours once the Appearance is assigned: in this stub a colour
		''' changed afterwards never reaches the control, unlike Infragistics, which redraws when an
		''' appearance changes.
		''' </summary>
		Public Property BackColor As Color = Color.Empty
		Public Property ForeColor As Color = Color.Empty
		Public Property TextHAlign As HAlign = HAlign.Default
		''' <summary>
		''' AlphaLevel is kept and never used here; in Infragistics it sets the transparency the
		''' element is drawn with.
		''' </summary>
		Public Property AlphaLevel As Short

		''' <summary>Puts the colours that are set on the control.</summary>
		Friend Sub mtdApply(ByVal parControl As Control)
			If Not BackColor.IsEmpty Then parControl.BackColor = BackColor
			If Not ForeColor.IsEmpty Then parControl.ForeColor = ForeColor
		End Sub
	End Class

	''' <summary>One choice of an UltraOptionSet.</summary>
	Public Class ValueListItem
		Public Property DataValue As Object
		Public Property DisplayText As String = ""
		Public Property Appearance As New Appearance
	End Class

	Public Class ValueListItemsCollection
		Private ReadOnly varOwner As UltraWinEditors.UltraOptionSet
		Private ReadOnly varItems As New List(Of ValueListItem)

		Friend Sub New(ByVal parOwner As UltraWinEditors.UltraOptionSet)
			varOwner = parOwner
		End Sub

		Public Function Add(ByVal parItem As ValueListItem) As ValueListItem
			varItems.Add(parItem)
			varOwner.mtdItemAdded(parItem)
			Return parItem
		End Function

		Default Public ReadOnly Property Item(ByVal parIndex As Integer) As ValueListItem
			Get
				Return varItems(parIndex)
			End Get
		End Property

		Public ReadOnly Property Count As Integer
			Get
				Return varItems.Count
			End Get
		End Property

		Public ReadOnly Property All As Object()
			Get
				Return varItems.ToArray()
			End Get
		End Property

		Friend Function mtdIndexOf(ByVal parItem As ValueListItem) As Integer
			Return varItems.IndexOf(parItem)
		End Function
	End Class

End Namespace

Namespace Infragistics.Win.Misc

	Public Enum GroupBoxViewStyle
		[Default] = 0
		Office2007 = 1
	End Enum

	Public Enum GroupBoxBorderStyle
		[Default] = 0
		RoundedSolid = 1
	End Enum

	Public Class UltraLabel
		Inherits Label

		Private varAppearance As Appearance
		Private varBackColorInternal As Color

		Public Property Appearance As Appearance
			Get
				Return varAppearance
			End Get
			Set(ByVal value As Appearance)
				varAppearance = value
				If value Is Nothing Then Return
				value.mtdApply(Me)
				Select Case value.TextHAlign
					Case HAlign.Left : TextAlign = ContentAlignment.TopLeft
					Case HAlign.Center : TextAlign = ContentAlignment.TopCenter
					Case HAlign.Right : TextAlign = ContentAlignment.TopRight
				End Select
			End Set
		End Property

		Public Property BackColorInternal As Color
			Get
				Return varBackColorInternal
			End Get
			Set(ByVal value As Color)
				varBackColorInternal = value
				BackColor = value
			End Set
		End Property

		''' <summary>Space around the text: Width left and right, Height above and below.</summary>
		Public Shadows Property Padding As Size
			Get
				Return New Size(MyBase.Padding.Left, MyBase.Padding.Top)
			End Get
			Set(ByVal value As Size)
				MyBase.Padding = New Padding(value.Width, value.Height, value.Width, value.Height)
			End Set
		End Property
	End Class

	Public Class UltraButton
		Inherits Button
	End Class

	Public Class UltraGroupBox
		Inherits GroupBox
		Implements ISupportInitialize

		Public Property SupportThemes As Boolean = True
		Public Property ViewStyle As GroupBoxViewStyle
		''' <summary>
		''' ViewStyle and BorderStyle are kept and ignored in this stub: the box keeps the standard
		''' GroupBox frame, unlike Infragistics, which draws the chosen style.
		''' </summary>
		Public Property BorderStyle As GroupBoxBorderStyle

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

End Namespace

Namespace Infragistics.Win.UltraWinEditors

	Public Class UltraPictureBox
		Inherits PictureBox

		Private varAppearance As Appearance
		Private varDefaultImage As Image

		Public Property BorderShadowColor As Color

		Public Property Appearance As Appearance
			Get
				Return varAppearance
			End Get
			Set(ByVal value As Appearance)
				varAppearance = value
				If value IsNot Nothing Then value.mtdApply(Me)
			End Set
		End Property

		''' <summary>The image shown while no Image is set.</summary>
		Public Property DefaultImage As Image
			Get
				Return varDefaultImage
			End Get
			Set(ByVal value As Image)
				varDefaultImage = value
				If Image Is Nothing Then Image = value
			End Set
		End Property
	End Class

	Public Class UltraTextEditor
		Inherits TextBox
		Implements ISupportInitialize

		Private varAppearance As Appearance
		Private varBorderStyle As UIElementBorderStyle

		Public Event ValueChanged As EventHandler

		Public Property AlwaysInEditMode As Boolean
		''' <summary>
		''' AlwaysInEditMode and NullText are kept and ignored here: an empty editor shows no
		''' NullText, unlike Infragistics, which shows it while the value is empty.
		''' </summary>
		Public Property NullText As String = ""

		Public Property Appearance As Appearance
			Get
				Return varAppearance
			End Get
			Set(ByVal value As Appearance)
				varAppearance = value
				If value Is Nothing Then Return
				value.mtdApply(Me)
				Select Case value.TextHAlign
					Case HAlign.Left : TextAlign = HorizontalAlignment.Left
					Case HAlign.Center : TextAlign = HorizontalAlignment.Center
					Case HAlign.Right : TextAlign = HorizontalAlignment.Right
				End Select
			End Set
		End Property

		Public Shadows Property BorderStyle As UIElementBorderStyle
			Get
				Return varBorderStyle
			End Get
			Set(ByVal value As UIElementBorderStyle)
				varBorderStyle = value
				Select Case value
					Case UIElementBorderStyle.None : MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None
					Case UIElementBorderStyle.Solid : MyBase.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
					Case Else : MyBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
				End Select
			End Set
		End Property

		Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
			MyBase.OnTextChanged(e)
			RaiseEvent ValueChanged(Me, e)
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Class UltraCheckEditor
		Inherits CheckBox
	End Class

	''' <summary>A group of option buttons, one per item; Value is the DataValue of the checked item.</summary>
	Public Class UltraOptionSet
		Inherits Panel
		Implements ISupportInitialize

		Private ReadOnly varItems As ValueListItemsCollection
		Private ReadOnly varButtons As New List(Of RadioButton)
		Private varSpacingHorizontal As Integer
		Private varSpacingVertical As Integer
		Private varFocusedIndex As Integer = -1
		Private varBusy As Boolean

		Public Event ValueChanged As EventHandler

		''' <summary>
		''' ItemAppearance is stored but never put on the buttons, and mtdItemAdded takes only
		''' DisplayText from an item, so in this stub neither ItemAppearance nor an item's own
		''' Appearance is drawn, unlike Infragistics.
		''' </summary>
		Public Property ItemAppearance As Appearance
		Public Shadows Property BorderStyle As UIElementBorderStyle

		Public Sub New()
			varItems = New ValueListItemsCollection(Me)
			' Mono's fonts make the items taller than the designer's size holds: the last ones are scrolled to.
			AutoScroll = True
		End Sub

		Public ReadOnly Property Items As ValueListItemsCollection
			Get
				Return varItems
			End Get
		End Property

		Public Property ItemSpacingHorizontal As Integer
			Get
				Return varSpacingHorizontal
			End Get
			Set(ByVal value As Integer)
				varSpacingHorizontal = value
				mtdLayout()
			End Set
		End Property

		Public Property ItemSpacingVertical As Integer
			Get
				Return varSpacingVertical
			End Get
			Set(ByVal value As Integer)
				varSpacingVertical = value
				mtdLayout()
			End Set
		End Property

		''' <summary>Index of the checked item, -1 when none is checked.</summary>
		Public Property CheckedIndex As Integer
			Get
				For lokIndex As Integer = 0 To varButtons.Count - 1
					If varButtons(lokIndex).Checked Then Return lokIndex
				Next
				Return -1
			End Get
			Set(ByVal value As Integer)
				If value = CheckedIndex Then Return
				varBusy = True
				For lokIndex As Integer = 0 To varButtons.Count - 1
					varButtons(lokIndex).Checked = (lokIndex = value)
				Next
				varBusy = False
				RaiseEvent ValueChanged(Me, EventArgs.Empty)
			End Set
		End Property

		Public Property FocusedIndex As Integer
			Get
				Return varFocusedIndex
			End Get
			Set(ByVal value As Integer)
				varFocusedIndex = value
				If value >= 0 AndAlso value < varButtons.Count Then varButtons(value).Focus()
			End Set
		End Property

		Public Property Value As Object
			Get
				Dim lokIndex As Integer = CheckedIndex
				If lokIndex = -1 Then Return Nothing
				Return varItems(lokIndex).DataValue
			End Get
			Set(ByVal value As Object)
				Dim lokFound As Integer = -1
				If value IsNot Nothing Then
					For lokIndex As Integer = 0 To varItems.Count - 1
						If varItems(lokIndex).DataValue IsNot Nothing AndAlso varItems(lokIndex).DataValue.Equals(Convert.ChangeType(value, varItems(lokIndex).DataValue.GetType())) Then
							lokFound = lokIndex
							Exit For
						End If
					Next
				End If
				CheckedIndex = lokFound
			End Set
		End Property

		Friend Sub mtdItemAdded(ByVal parItem As ValueListItem)
			Dim lokButton As New RadioButton With {.Text = parItem.DisplayText, .AutoSize = True, .AutoCheck = False}
			AddHandler lokButton.Click, AddressOf mtdButtonClick
			varButtons.Add(lokButton)
			Controls.Add(lokButton)
			mtdLayout()
		End Sub

		Private Sub mtdButtonClick(ByVal sender As Object, ByVal e As EventArgs)
			If varBusy Then Return
			' Mono checks a clicked option button before Click, AutoCheck or not: that mark is taken off so that
			' CheckedIndex sees the change and raises ValueChanged.
			DirectCast(sender, RadioButton).Checked = False
			CheckedIndex = varButtons.IndexOf(DirectCast(sender, RadioButton))
		End Sub

		''' <summary>Items one below the other, ItemSpacingVertical apart.</summary>
		Private Sub mtdLayout()
			Dim lokTop As Integer = 0
			For Each lokButton As RadioButton In varButtons
				lokButton.Location = New Point(varSpacingHorizontal, lokTop)
				lokTop += lokButton.PreferredSize.Height + varSpacingVertical
			Next
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	''' <summary>A date picker whose Value may be Nothing (shown empty) when Nullable.</summary>
	Public Class UltraDateTimeEditor
		Inherits DateTimePicker
		Implements ISupportInitialize

		Private varIsNull As Boolean
		Private varSetting As Boolean

		''' <summary>
		''' MaskInput is kept and ignored: dates show in the short date format, not through the mask
		''' as in Infragistics.
		''' </summary>
		Public Property MaskInput As String = ""
		Public Property Nullable As Boolean = True

		Public Shadows Property Value As Object
			Get
				If varIsNull Then Return Nothing
				Return MyBase.Value
			End Get
			Set(ByVal value As Object)
				Dim lokWasNull As Boolean = varIsNull
				varSetting = True
				Try
					If value Is Nothing AndAlso Nullable Then
						varIsNull = True
						Format = DateTimePickerFormat.Custom
						CustomFormat = " "
						If Not lokWasNull Then OnValueChanged(EventArgs.Empty)
						Return
					End If
					varIsNull = False
					Format = DateTimePickerFormat.Short
					Dim lokDate As Date = If(value Is Nothing, Now, CDate(value))
					If lokWasNull AndAlso lokDate = MyBase.Value Then
						OnValueChanged(EventArgs.Empty)
					Else
						MyBase.Value = lokDate
					End If
				Finally
					varSetting = False
				End Try
			End Set
		End Property

		''' <summary>Opens the calendar for the user: gives the editor the focus (the keyboard opens it).</summary>
		Public Shadows Sub DropDown()
			Focus()
		End Sub

		Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
			' A date picked by the user ends the empty state.
			If varIsNull AndAlso Not varSetting Then
				varIsNull = False
				Format = DateTimePickerFormat.Short
			End If
			MyBase.OnValueChanged(eventargs)
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

End Namespace

Namespace Infragistics.Win.UltraWinProgressBar

	Public Class UltraProgressBar
		Inherits ProgressBar

		''' <summary>
		''' Kept and ignored in this stub; the bar keeps the standard ProgressBar frame whatever
		''' style is set.
		''' </summary>
		Public Property BorderStyle As UIElementBorderStyle
	End Class

End Namespace
