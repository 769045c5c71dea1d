''' <summary>
''' A user control that shows the progress of making or restoring a backup through a progress bar
''' and labels. The work itself is done by a clsBupObject held in a WithEvents field, and the
''' handlers here turn that object's progress events into bar values. Making a backup takes two
''' calls: the zip into a temp file, then the write from temp to the target. Each of these calls
''' creates a new clsBupObject, while a restore uses an object the caller supplies. Zip and read
''' progress fill the bar from 0 to 50, and the write phase fills it from 50 to 100.
''' </summary>
Public Class usrBupStatus
    Inherits UserControl
    Private WithEvents varBupObject As clsBupObject
    ''' <summary>
    ''' Holds the latest overall zip percentage so that minor events can scale by it. It starts at
    ''' 0, so minor events that arrive before any major event set the bar to 0.
    ''' </summary>
    Private varMajorPercentage As Integer

    Public Sub New(ByVal parKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup, ByVal parBupMakenNaamBup As String, ByVal parBupMakenStation As String, ByVal parBupTerugzettenAdministratieFolder As String, ByVal parBupTerugzettenNaamAdmi As String)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mtdNew(parKeuzeBackup, parBupMakenNaamBup, parBupMakenStation, parBupTerugzettenAdministratieFolder, parBupTerugzettenNaamAdmi)
    End Sub

    ''' <summary>
    ''' The restore labels stay hidden until prpAdministratieNuRestoredSet shows them.
    ''' </summary>
    Private Sub mtdNew(ByVal parKeuzeBackup As usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup, ByVal parBupMakenNaamBup As String, ByVal parBupMakenStation As String, ByVal parBupTerugzettenAdministratieFolder As String, ByVal parBupTerugzettenNaamAdmi As String)
        If parKeuzeBackup = usrBupF0MakenOfTerugZetten.enmBupKeuzeBackup.encBupKeuzeBackupMaken Then
            edtBackupStation.Text = parBupMakenStation
            edtBackupNaam.Text = parBupMakenNaamBup
            lblBackupStatus.Text = "Back-up maken"
        Else
            edtBackupStation.Text = parBupTerugzettenAdministratieFolder
            edtBackupNaam.Text = parBupTerugzettenNaamAdmi
            lblBackupStatus.Text = "Back-up terugzetten"
        End If
        lblAdmiNuUnzipped.Visible = False
        lblHuidigeAdmi.Visible = False
    End Sub

    ''' <summary>
    ''' parPhsVerder is passed ByRef and handed straight on, so the object can report through it
    ''' whether to continue.
    ''' </summary>
    Friend Sub mtdBackupZipToTempFile(ByRef parBupDataInternMaken As clsBupObject.vtpBupDataInternMaken, ByRef parPhsVerder As Boolean)
        ' Assigning a WithEvents field moves the Handles bindings to the new instance, so events
        ' now come only from this object.
        varBupObject = New clsBupObject
        varBupObject.mtdBupBackupToTempFile(parBupDataInternMaken, parPhsVerder)
    End Sub

    Friend Function mtdBupWriteVanTempNaarDoelFile(ByRef parBupDataInternMaken As clsBupObject.vtpBupDataInternMaken) As Boolean
        varBupObject = New clsBupObject
        Return varBupObject.mtdBupWrite(parBupDataInternMaken)
    End Function


    Friend Function mtdBupTerugzettenVanBronNaarTempFile(ByVal parBubObject As clsBupObject, ByRef parBupDataInternTerugZetten As clsBupObject.vtpBupDataInternTerugZetten, ByVal parMsgBoxTitle As String) As Boolean
        varBupObject = parBubObject
        Return (varBupObject.mtdBupTerugzettenVanBronNaarTempFile(parBupDataInternTerugZetten, parMsgBoxTitle))
    End Function

    Private Sub varBupObject_evtBupZipMajorStatusPercentage(ByVal parZipPercentage As Integer) Handles varBupObject.evtBupZipMajorStatusPercentage
        varMajorPercentage = parZipPercentage
    End Sub

    Private Sub varBupObject_evtBupZipMinorStatusPercentage(ByVal parZipItemName As String, ByVal parZipPercentage As Integer) Handles varBupObject.evtBupZipMinorStatusPercentage
        Const cnsExtra As Integer = 2
        ' The item percentage is scaled by the overall fraction, then halved. For example, minor
        ' 80 and major 50 give 80 × 0.5 / 2 = 20.
        pgbBackup.Value = CInt(parZipPercentage * (varMajorPercentage / 100) / cnsExtra)
        Me.Invalidate()
    End Sub

    Private Sub varBupObject_evtBupFileReeksWriteStatusPercentage(ByVal parBupFrkPercentageMajor As Integer, ByVal parBupFrkPercentageMinor As Integer) Handles varBupObject.evtBupFileReeksWriteStatusPercentage
        Const cnsExtra As Integer = 2
        ' Write progress maps onto 50 to 100. Major 30 gives 65, and major 45 gives 50 +
        ' CInt(22.5) = 72, because CInt rounds halves to even.
        pgbBackup.Value = 50 + CInt(parBupFrkPercentageMajor / cnsExtra)
        Me.Invalidate()
    End Sub

    Private Sub varBupObject_evtFrkReadProgress(ByVal parFrkSrcFolderFileExtName As String, ByVal parFrkTrgFolderFileExtName As String, ByVal parFrkPercentageMajor As Integer, ByVal parFrkPercentageMinor As Integer, ByRef parFrkReadCancel As Boolean) Handles varBupObject.evtFrkReadProgress
        Const cnsExtra As Integer = 2
        ' This uses the same halved formula as zip progress, so reading also stays within 0 to 50.
        pgbBackup.Value = CInt(parFrkPercentageMinor * (parFrkPercentageMajor / 100) / cnsExtra)
        Me.Invalidate()
    End Sub

    Friend WriteOnly Property prpUnzipPercentage() As Integer
        Set(ByVal Value As Integer)
            ' Value must lie between the bar's Minimum and Maximum, or the ProgressBar setter
            ' throws.
            pgbBackup.Value = Value
            Me.Invalidate()
        End Set
    End Property

    Friend WriteOnly Property prpAdministratieNuRestoredSet() As String
        Set(ByVal Value As String)
            lblAdmiNuUnzipped.Visible = True
            lblHuidigeAdmi.Visible = True
            lblHuidigeAdmi.Text = "Restore van: "
            lblAdmiNuUnzipped.Text = Value
            Me.Invalidate()
        End Set
    End Property
End Class
