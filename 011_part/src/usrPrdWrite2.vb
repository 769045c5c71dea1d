' Zips a set of files with a password into the system temp folder through a zip helper object, and
' shows the zipping progress on this control. The helper is created once when the control is
' built. Its major and minor status events update two progress bars and a label while zipping
' runs. Callers pass the files and password to mtdPrdZip and get the produced file paths back
' through its ByRef array.
Option Strict Off
Option Explicit On

Imports brilariaControls1000.Usercontrols
Imports brilariaFolder1000.clsFolder
Imports brilariaZip1000.clsZipFile

Partial Public Class usrPrdWrite2
    Inherits System.Windows.Forms.UserControl

#Region " Constructor . "

    Public Sub New()
        InitializeComponent()
        mtdNew()
    End Sub

#End Region

#Region " Public Interface . "

#Region " Public Objects . "

#End Region

#Region " Public Events . "

#End Region

#Region " Public Methods . "

#End Region

#End Region

#Region " Private Interface . "

#Region " Private Objects . "

    ''' <summary>
    ''' Declared WithEvents so that assigning it in mtdNew hooks up the two status handlers below.
    ''' </summary>
    Private WithEvents varZipFile As clsZipFile
#End Region

#Region " Private Methods . "

    Private Sub mtdNew()

        '   Aanmaken objecten .
        varZipFile = New clsZipFile

    End Sub

    ''' <summary>
    ''' Passes the no-overwrite option, the temp path and the ".ssy" extension to the helper; the
    ''' created file paths come back in parZipFolderFileExtArray.
    ''' </summary>
    Public Function mtdPrdZip(ByVal parZupFolderFileExtArray() As String, ByVal parZipWachtwoord As String, ByRef parZipFolderFileExtArray() As String) As Boolean

        '   Opbouwen te zipppen bestand .
        mtdPrdZip = varZipFile.mtdZipFiles( _
               parZupFolderFileExtArray, _
               parZipWachtwoord, _
               "", _
               "Periode uitwisseling", _
               clsZipFile.enmZipThreadControl.encZipThreadControlOwner, _
               clsZipFile.enmZipOverwrite.encZipOverwriteNot, _
               System.IO.Path.GetTempPath, _
               ".ssy", _
               parZipFolderFileExtArray)

    End Function

    ''' <summary>
    ''' The percentage goes straight into Value, so a ProgressBar throws if it falls outside Minimum
    ''' to Maximum; parZipCancel is never set, so zipping is never cancelled from here.
    ''' </summary>
    Private Sub varZipFile_evtZipMajorStatus(ByVal parZipItemName As String, ByVal parZipPercentage As Integer, ByRef parZipCancel As Boolean) Handles varZipFile.evtZipMajorStatus

        '   Afbeelden voortgang procentueel .
        pgbZipMajor.Value = parZipPercentage

    End Sub

    ''' <summary>
    ''' Shows the name of the item currently being zipped.
    ''' </summary>
    Private Sub varZipFile_evtZipMinorStatus(ByVal parZipItemName As String, ByVal parZipPercentage As Integer, ByRef parZipCancel As Boolean) Handles varZipFile.evtZipMinorStatus

        '   Afbeelden te zippen object .
        lblPrdComprimeerAdmi.Text = parZipItemName

        '   Afbeelden voortgang procentueel .
        pgbZipMinor.Value = parZipPercentage

    End Sub

#End Region

#End Region

End Class
