' Holds state shared by all diagrams: the one timer and the active phase name.
Imports System.Windows.Forms

Friend Module modPhsSupport
#Region "Globale attributen"

    Public varPhsTimer As Timer
    Public varPhsFaseNaamAktief As String

#End Region
End Module
