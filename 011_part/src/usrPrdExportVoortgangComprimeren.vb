' A user control that compresses a set of files with a given password and shows progress while it
' runs. The constructor creates the zip object, and that object's major and minor status events
' drive two progress bars and a label. mtdPrdZip passes the caller's files through and returns
' success, along with whatever the zip call writes into the ByRef array.
Option Strict On
Option Explicit On

Imports System.Windows.Forms
Imports System.ComponentModel

Public Class usrPrdExportVoortgangComprimeren

  ''' <summary>
  ''' Created in mtdNew, and WithEvents connects the Handles clauses below to its progress events.
  ''' </summary>
  Private WithEvents varZipFile As clsZipFile

#Region "Public routines"
  Public Sub New()

    ' This call is required by the Windows Form Designer.
    Me.InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    Me.mtdNew()

  End Sub

  Public Function mtdPrdZip(ByVal parZupFolderFileExtArray() As String,
                            ByVal parZipWachtwoord As String,
                            ByRef parZipFolderFileExtArray() As String) As Boolean
    Dim fncReturn As Boolean

    ' Output goes to the system temp folder with a .ssy extension, and existing files are
    ' overwritten without asking.
    fncReturn = varZipFile.mtdZipFiles(parZupFolderFileExtArray,
                                       parZipWachtwoord,
                                       "",
                                       "Periode uitwisseling",
                                       clsZipFile.enmZipThreadControl.encZipThreadControlOwner,
                                       clsZipFile.enmZipOverwrite.encZipOverwriteSilent,
                                       System.IO.Path.GetTempPath,
                                       ".ssy",
                                       parZipFolderFileExtArray)
    Return fncReturn

  End Function

#End Region

#Region "propeties"
  Friend WriteOnly Property prpFoutmelding As String
    Set(ByVal value As String)
      Me.lblFoutmelding.Text = value
    End Set
  End Property

#End Region

#Region "Private routines"
  ''' <summary>
  ''' ProgressBar.Value throws if the percentage falls outside the bar's Minimum–Maximum range, and
  ''' leaving parZipCancel untouched means progress is only displayed, never cancelled here.
  ''' </summary>
  Private Sub varZipFile_evtZipMajorStatus(ByVal parZipItemName As String,
                                           ByVal parZipPercentage As Integer,
                                           ByRef parZipCancel As Boolean) Handles varZipFile.evtZipMajorStatus

    Me.pgbZipMajor.Value = parZipPercentage


  End Sub

  ''' <summary>
  ''' Shows the item currently being compressed, and the same range rule applies.
  ''' </summary>
  Private Sub varZipFile_evtZipMinorStatus(ByVal parZipItemName As String,
                                           ByVal parZipPercentage As Integer,
                                           ByRef parZipCancel As Boolean) Handles varZipFile.evtZipMinorStatus

    Me.lblPrdComprimeerAdmi.Text = parZipItemName
    Me.pgbZipMinor.Value = parZipPercentage

  End Sub

  Private Sub mtdNew()

    Me.varZipFile = New clsZipFile

    Me.fmeVoortgang.TabStop = False
    Me.lblFoutmelding.Text = ""

  End Sub

#End Region

End Class
