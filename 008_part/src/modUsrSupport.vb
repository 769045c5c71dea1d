' Holds module-wide values shared by the custom controls. These are the background colour a
' control takes while it has focus and one help helper that opens the application's help file. The
' helper is created on first access and reused by every control that handles HelpRequested.
Imports System.IO

Friend Module modUsrSupport

    '*****************************************************************************************************************
    '**   Provider
    '*****************************************************************************************************************

    Public Const conProviderNameWx As String = "Windows-netwerk"

    '***************************************************************************************************************
    '**   Server, Computer and Domain
    '***************************************************************************************************************

    Public Const conComputerPostfix As String = " <Computers>"
    Public Const conSqlServerPostfix As String = " <SQL-servers>"

    '*****************************************************************************************************************
    '**   Color Back
    '*****************************************************************************************************************

    Dim varUsrColorBack As Color = Color.LightYellow
    ''' <summary>
    ''' Read-only and module-wide, so every control that reads it on focus gets the same light
    ''' yellow.
    ''' </summary>
    Public ReadOnly Property prpUsrColorBackGet As Color
        Get
            Return varUsrColorBack
        End Get
    End Property

    '***************************************************************************************************************
    '**   Help
    '***************************************************************************************************************

    Dim varHelpHelper As clsHelpHelper = Nothing
    Public ReadOnly Property prpHelpHelper() As clsHelpHelper
        Get
            ' The helper is made on first use and then reused. The trailing separator is ensured
            ' so that Fendavel.chm lands inside the executable's folder, not glued to the folder
            ' name.
            If varHelpHelper Is Nothing Then
                varHelpHelper = New clsHelpHelper
                ' Example: an executable in "C:\Prog" gives "C:\Prog\" & "Fendavel.chm".
                varHelpHelper.prpHelpFile = clsMtdString.mtdStringCharEndWith(Path.GetDirectoryName(Application.ExecutablePath), "\") & "Fendavel.chm"
            End If
            Return varHelpHelper
        End Get
    End Property

End Module
