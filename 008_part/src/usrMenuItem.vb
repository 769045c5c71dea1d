' Owner-drawn menu item that paints its own row. It draws either a normal item with a square icon
' cell at the left, text and a right-aligned italic shortcut, or a title-bar item with vertically
' centred text and no icon, chosen by the flag given to the constructor. Setting OwnerDraw makes
' Windows Forms call OnMeasureItem for the size and OnDrawItem for each paint. Both use the same
' font and padding, so the painted layout fits the measured row. The image list, the two image
' indexes and the font are read again on every measure or paint, so changes made through the
' properties show on the next repaint.
Imports System.ComponentModel

#Region " Documentation "

'Used for	:	use-defined MenuItems (like){
'			   - Item with icon, closer to the left border
'			   - As above but with checkmark for .Checked = True
'			   - Items with shortcut-keys displayed right 
'			   - Titlebar
'  }
'Inherits	: MenuItem  

#End Region
Public Class usrMenuItem
    Inherits System.Windows.Forms.MenuItem

#Region " variables "

    ''' <summary>
    ''' Image index drawn when the item is not checked; a value below 0 draws no icon.
    ''' </summary>
    Private varImageIndex As Integer
    ''' <summary>
    ''' Image index drawn when Checked is true; a value below 0 draws no icon.
    ''' </summary>
    Private varImageIndexChecked As Integer

    Private varImageList As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Padding used in both measuring and painting, with X applied horizontally and Y vertically.
    ''' </summary>
    Private varEmptySpace As System.Drawing.Point
    Private varFont As System.Drawing.Font

    Private varTag As Object
    ''' <summary>
    ''' True selects the title-bar layout, which has no icon cell and centres the text vertically.
    ''' </summary>
    Private varMainMenuTitelbalkItem As Boolean

    ' Defaultwerte einstellen
    Private Sub mtdInitMenuItem()
        ' Without OwnerDraw the base class draws the item itself, and the paint and measure
        ' overrides below would not shape it.
        OwnerDraw = True
        ' Default font, which prpFont can replace.
        varFont = System.Windows.Forms.SystemInformation.MenuFont
    End Sub

#End Region

#Region " Constructors "

    ''' <summary>
    ''' An item with text, layout (title bar or not), click handler and the icon at parImageIndex of
    ''' parImageList.
    ''' </summary>
    Public Sub New(ByVal parText As String, ByVal parMainMenuTitelbalkItem As Boolean, ByVal parOnClick As System.EventHandler, ByVal parImageList As System.Windows.Forms.ImageList, ByVal parImageIndex As Integer)
        MyBase.New(parText, parOnClick)
        ' Runs right after the base constructor, so OwnerDraw and the font are set before the item
        ' is first measured.
        mtdInitMenuItem()
        varMainMenuTitelbalkItem = parMainMenuTitelbalkItem
        varImageList = parImageList
        varImageIndex = parImageIndex
    End Sub

#End Region

#Region " Properties "

    Public Property prpFont() As System.Drawing.Font
        Get
            prpFont = varFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            varFont = Value
        End Set
    End Property

    Public Property prpImageList() As System.Windows.Forms.ImageList
        Get
            prpImageList = varImageList
        End Get
        Set(ByVal Value As System.Windows.Forms.ImageList)
            varImageList = Value
        End Set
    End Property

    Public Property prpImageIndex() As Integer
        Get
            prpImageIndex = varImageIndex
        End Get
        Set(ByVal Value As Integer)
            varImageIndex = Value
        End Set
    End Property

    Public Property prpImageIndexChecked() As Integer
        Get
            prpImageIndexChecked = varImageIndexChecked
        End Get
        Set(ByVal Value As Integer)
            varImageIndexChecked = Value
        End Set
    End Property

    Public Property prpTag() As Object
        Get
            prpTag = varTag
        End Get
        Set(ByVal Value As Object)
            varTag = Value
        End Set
    End Property

#End Region

    ' OnDrawItemEventArgs
    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        ' The pen, the brushes and the string format are created for each paint and disposed at
        ' the end of this method.
        Dim varPen As System.Drawing.Pen = New System.Drawing.Pen(System.Drawing.Color.LightGray)
        Dim varBrushBackGround As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(10, 10, 10, 10))
        Dim varBrushBackGroundHighlight As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(modUsrSupport.prpUsrColorBackGet)
        Dim varBrushTextGrayed As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Gray)
        Dim varBrushText As System.Drawing.SolidBrush
        ' The shortcut text always uses the gray brush, whether the item is enabled or not.
        Dim varBrushTextAccelerator As System.Drawing.SolidBrush = varBrushTextGrayed
        Dim varFontAccelerator As System.Drawing.Font
        Dim varBitmapImageIndexRect As System.Drawing.Rectangle
        Dim varIndent As Integer

        ' Disabled items draw their text with the same gray as the shortcut.
        If Enabled Then
            varBrushText = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Else
            varBrushText = varBrushTextGrayed
        End If

        If Not (varImageList Is Nothing) Then
            ' Centres the icon in the square left cell, whose side is the row height, e.g. height
            ' 24 and image width 16 give an offset of CInt(8 / 2) = 4 from the left edge.
            varBitmapImageIndexRect = New System.Drawing.Rectangle( _
            e.Bounds.Left + CInt((e.Bounds.Height - varImageList.ImageSize.Width) / 2), _
            e.Bounds.Top + CInt((e.Bounds.Height - varImageList.ImageSize.Height) / 2), _
            varImageList.ImageSize.Width, _
            varImageList.ImageSize.Height)
        Else
            ' Fallback rectangle for when there is no image list; icons are only drawn when an
            ' image list exists.
            varBitmapImageIndexRect = New System.Drawing.Rectangle(1, 1, 1, 1)
        End If

        ' The base handling and the system background come first, and the custom fills below paint
        ' over them.
        MyBase.OnDrawItem(e)
        e.DrawBackground()

        Dim varStringFormat As StringFormat = New StringFormat
        ' With Show, "&X" in the text is drawn as an underlined X instead of printing the
        ' ampersand.
        varStringFormat.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show
        varStringFormat.SetTabStops(50, New Single() {0})

        'Seperator
        If Text = "-" Then

            ' Separator rows get a faint fill and a light gray outline over the whole bounds;
            ' OnMeasureItem makes them 2 pixels high.
            e.Graphics.FillRectangle(varBrushBackGround, e.Bounds)
            e.Graphics.DrawRectangle(varPen, e.Bounds)

        Else 'Menu Item	
            If Not varMainMenuTitelbalkItem Then
                Dim varBrushBackGroundIcon As SolidBrush = New SolidBrush(System.Drawing.Color.White)

                'Background
                If e.ForeColor.Equals(System.Drawing.SystemColors.HighlightText) Then
                    ' A selected item arrives with ForeColor set to HighlightText; it gets the
                    ' prpUsrColorBackGet fill, and other items get white.
                    e.Graphics.FillRectangle(varBrushBackGroundHighlight, e.Bounds)
                Else
                    e.Graphics.FillRectangle(varBrushBackGroundIcon, e.Bounds)
                End If
                varBrushBackGroundIcon.Dispose()

                'Icon Area
                e.Graphics.FillRectangle(varBrushBackGround, e.Bounds.Left, e.Bounds.Top, e.Bounds.Height, e.Bounds.Height)
                ' The icon cell is a square as wide as the row is high at the left edge, with a
                ' faint fill and an outline.
                e.Graphics.DrawRectangle(varPen, e.Bounds.Left, e.Bounds.Top, e.Bounds.Height, e.Bounds.Height)

                'Description Area
                e.Graphics.DrawRectangle(varPen, e.Bounds)

                'Text
                e.Graphics.DrawString( _
                Text, _
                varFont, _
                varBrushText, _
                e.Bounds.Left + e.Bounds.Height + 2 * varEmptySpace.X, _
                e.Bounds.Top + varEmptySpace.Y, _
                varStringFormat _
                )

                'Accelerator Text
                varFontAccelerator = New Font(varFont, FontStyle.Italic)
                ' Right-aligns the shortcut by taking its measured width plus X back from the
                ' right edge; an empty shortcut string leaves nothing visible.
                e.Graphics.DrawString( _
                mtdShortCutGet, _
                varFontAccelerator, _
                varBrushTextAccelerator, _
                e.Bounds.Left + e.Bounds.Width - (e.Graphics.MeasureString(mtdShortCutGet, varFontAccelerator).ToSize.Width + varEmptySpace.X), _
                e.Bounds.Top + varEmptySpace.Y _
                )

                'Bitmap,Icon
                If Checked Then
                    'Bitmap checked
                    If Not (varImageList Is Nothing) And varImageIndexChecked > -1 Then
                        ' Checked items show the checked image and others the normal one; each is
                        ' skipped when there is no image list or the index is negative.
                        e.Graphics.DrawImage(varImageList.Images(varImageIndexChecked), varBitmapImageIndexRect)
                    End If
                Else
                    'Bitmap unchecked
                    If Not (varImageList Is Nothing) And varImageIndex > -1 Then
                        e.Graphics.DrawImage(varImageList.Images(varImageIndex), varBitmapImageIndexRect)
                    End If
                End If
            Else
                'Titlebar
                Dim varBrushWhite As SolidBrush = New SolidBrush(System.Drawing.SystemColors.Control)

                'Background
                If e.ForeColor.Equals(System.Drawing.SystemColors.HighlightText) Then
                    ' The title bar uses the same highlight rule, but its normal fill is the
                    ' system control color.
                    e.Graphics.FillRectangle(varBrushBackGroundHighlight, e.Bounds)
                Else
                    e.Graphics.FillRectangle(varBrushWhite, e.Bounds)
                End If
                varBrushWhite.Dispose()

                'Text
                varIndent = CType((e.Bounds.Height - e.Graphics.MeasureString(Text, varFont).ToSize().Height) / 2, Integer)

                ' varIndent centres the text vertically, e.g. row height 20 and text height 14
                ' give 3; the text starts 2 * X from the left because there is no icon cell.
                e.Graphics.DrawString( _
                Text, _
                varFont, _
                varBrushText, _
                e.Bounds.Left + varEmptySpace.X * 2, _
                e.Bounds.Top + varIndent, _
                varStringFormat _
                )

                'Accelerator Text
                varFontAccelerator = New Font(varFont, FontStyle.Italic)
                e.Graphics.DrawString( _
                mtdShortCutGet, _
                varFontAccelerator, _
                varBrushTextAccelerator, _
                e.Bounds.Left + e.Bounds.Width - (e.Graphics.MeasureString(mtdShortCutGet, varFontAccelerator).ToSize.Width + varEmptySpace.X), _
                e.Bounds.Top + varIndent _
                )

            End If

        End If

        ' varFontAccelerator stays Nothing for separators, which is why it is checked before
        ' disposal.
        If Not (varFontAccelerator Is Nothing) Then varFontAccelerator.Dispose()
        varStringFormat.Dispose()
        varBrushText.Dispose()
        varBrushTextGrayed.Dispose()
        varBrushBackGroundHighlight.Dispose()
        varBrushBackGround.Dispose()
        varPen.Dispose()

    End Sub

    ' OnMeasureItemEventArgs
    Protected Overrides Sub OnMeasureItem(ByVal e As System.Windows.Forms.MeasureItemEventArgs)
        Dim varTextSize As System.Drawing.Size
        Dim varImageSize As System.Drawing.Size
        Dim varItemHeight As Integer

        MyBase.OnMeasureItem(e)
        ' Separators are a fixed strip 2 high and 20 wide.
        If Text = "-" Then 'Seperator
            e.ItemHeight = 2
            e.ItemWidth = 20
        Else 'Menu item	
            ' Two spaces and the shortcut are measured together with the text, so the width leaves
            ' room for the right-aligned shortcut.
            varTextSize = e.Graphics.MeasureString(Text + "  " + mtdShortCutGet, varFont).ToSize
            If Not (varImageList Is Nothing) Then
                varImageSize = varImageList.ImageSize
            Else
                varImageSize = New System.Drawing.Size(0, 0)
            End If

            varItemHeight = varTextSize.Height + 2 * varEmptySpace.Y
            ' A taller icon raises the row, e.g. text height 13, icon height 16 and Y of 0 give 16
            ' instead of 13.
            If varItemHeight < varImageSize.Height Then
                varItemHeight = varImageSize.Height + varEmptySpace.Y
            End If
            e.ItemHeight = varItemHeight

            If varMainMenuTitelbalkItem Then
                e.ItemWidth = CType((varTextSize.Width + varEmptySpace.X), Integer)
            Else
                ' Normal items add the row height to make room for the square icon cell; title-bar
                ' items do not.
                e.ItemWidth = CType((varItemHeight + varTextSize.Width + varEmptySpace.X), Integer)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns shortcut text only when ShowShortcut is on and a shortcut is set; the Keys type
    ''' converter renders it, e.g. Ctrl plus S as "Ctrl+S".
    ''' </summary>
    Private Function mtdShortCutGet() As String
        If ShowShortcut And Not (Me.Shortcut = Shortcut.None) Then
            mtdShortCutGet = TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(CType(Shortcut, Keys))
        Else
            mtdShortCutGet = ""
        End If
    End Function

End Class
