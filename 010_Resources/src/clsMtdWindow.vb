' Wraps two user32 calls: one reads a window's screen bounds and turns them into a Rectangle, the
' other switches focus to a window. GetWindowRect fills the private structure by reference.
Imports System.Runtime.InteropServices

Public Class clsMtdWindow

	''' <summary>
	''' The field order must stay left, top, right, bottom, because the native call writes four
	''' integers in that order.
	''' </summary>
	Private Structure strRectangle 'FS-45046 29-8-2016
		Public strRectangleLeft As Integer
		Public strRectangleTop As Integer
		Public strRectangleRight As Integer
		Public strRectangleBottom As Integer
	End Structure


	Public Shared Function mtdWindowRectangleGet(ByVal parWindowHandle As IntPtr) As Rectangle

		Dim strRectangle As strRectangle
		' A zero result means failure, and SetLastError lets Err.LastDllError report the cause.
		If GetWindowRect(parWindowHandle, strRectangle) = 0 Then Throw New Exception(Err.LastDllError)

		' The native right and bottom edges become width and height.
		Return New Rectangle(strRectangle.strRectangleLeft, strRectangle.strRectangleTop, strRectangle.strRectangleRight - strRectangle.strRectangleLeft, strRectangle.strRectangleBottom - strRectangle.strRectangleTop)
	End Function

	Public Shared Sub mtdWindowFocusSet(ByVal parWindowHandle As IntPtr, ByVal parKeepAltTabOrder As Boolean)
		Call SwitchToThisWindow(parWindowHandle, parKeepAltTabOrder)
	End Sub

	<DllImport("user32", CharSet:=CharSet.Auto, SetLastError:=True)> _
	Private Shared Function GetWindowRect(parHWnd As IntPtr, ByRef parRectangle As strRectangle) As Integer
	End Function

	<DllImport("user32", CharSet:=CharSet.Auto, SetLastError:=True)> _
	Private Shared Function SwitchToThisWindow(parHWnd As IntPtr, parViaAltTab As Boolean) As Integer
	End Function

End Class
