''' <summary>
''' Opens the help file of the suite for a control's help request. There is no help viewer that goes to a
''' topic by number on this machine: the file is opened with the system's handler for it.
''' </summary>
Public Class clsHelpHelper

    Private varHelpFile As String = ""

    Public Property prpHelpFile() As String
        Get
            Return varHelpFile
        End Get
        Set(ByVal Value As String)
            varHelpFile = Value
        End Set
    End Property

    ''' <summary>
    ''' Shows help topic parHelpContextID for the window parHwnd (0: no owner). False when the help file
    ''' is missing or can't be opened.
    ''' </summary>
    Public Function mtdHelpOnNumber(ByVal parHwnd As Integer, ByVal parHelpContextID As Integer) As Boolean
        If varHelpFile = "" OrElse Not IO.File.Exists(varHelpFile) Then Return False
        Try
            Process.Start(New ProcessStartInfo(varHelpFile) With {.UseShellExecute = True})?.Dispose()
            Return True
        Catch
            Return False
        End Try
    End Function

End Class
