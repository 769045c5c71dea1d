' Keeps a list of mail attachments and shows each one as a row on Panel1: a clickable file label,
' a delete button and an open button that stays hidden. Attachments come from local files
' (read-only or read-write) or from a database by ID. Each record in varAttachmentList owns its
' row controls, and those controls are tagged with the record's prpInfoID so the click handlers
' can find the record again. A database attachment whose file is not on disk is fetched through
' evtOpenDatabaseAttachment before the shell opens it. Deleting a database attachment only marks
' it, so mtdGetAttachmetItemList can still report it, and mtdCheckForChanges swaps edited database
' files for new read-write records.
#Region " Imports "
Imports System
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing
#End Region 'Imports

#Region " Namespace "
#End Region 'Namespace

Partial Public Class MailAttachmentsControl

#Region " Enums "
    ''' <summary>
    ''' Kind of attachment. encReadOnly rows get a disabled delete button and are ignored by
    ''' mtdRemoveAttachment, encReadWrite comes from the add dialog, and encDataBase comes from
    ''' mtdAddAttachmentInDatabase and may be fetched through the event.
    ''' </summary>
    Enum enmAttachmentType
        encReadOnly
        encReadWrite
        encDataBase
    End Enum

    ''' <summary>
    ''' Lifecycle state of each record; mtdGetAttachmetItemList turns encDeletedItem and encNewItem
    ''' into the prpVerwijderd and prpToegevoegd flags.
    ''' </summary>
    Enum enmInfoItemStates
        encNewItem
        encDeletedItem
        encExistingItem
        encExistingChanged
    End Enum
#End Region 'Enums

#Region " Structures "
    ''' <summary>
    ''' One attachment record: its file data plus the label and buttons that make up its row on
    ''' Panel1.
    ''' </summary>
    Private Class clsAttachmentInfo
        Implements System.ICloneable

        Friend prpFilePathName As String
        Public prpFileNameAndSize As String
        ''' <summary>
        ''' Measured pixel width of prpFileNameAndSize in the template label's font; used to place
        ''' the open button just right of the label text.
        ''' </summary>
        Public prpFileNameWith As Integer
        Public prpAttachmentType As enmAttachmentType
        Friend prpInfoItemState As enmInfoItemStates
        Friend prpFileLabel As Label
        Friend prpFileDeleteButton As Button
        Friend prpFileOpenButton As Button
        ''' <summary>
        ''' Row key that is copied into the Tag of the row's controls; assigned from varNextInfoID
        ''' in mtdAddControls.
        ''' </summary>
        Friend prpInfoID As Integer
        ''' <summary>
        ''' Database ID handed to evtOpenDatabaseAttachment; stays 0 for file attachments.
        ''' </summary>
        Friend prpAttachmentID As Integer
        Friend prpFileSize As Long
        ''' <summary>
        ''' Baseline compared by mtdCheckForChanges. It is set when a fetched database file opens
        ''' and on clones made by mtdCheckForChanges; otherwise it keeps DateTime.MinValue.
        ''' </summary>
        Friend prpLastWriteTime As DateTime
        Friend prpAttachmentName As String

        ''' <summary>
        ''' Copies the data fields only. The clone has no label or buttons, so it has no row on the
        ''' panel, and mtdCountVisibleRows and mtdRepositionFilesAndButtons pass over it.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim vrIinfo As New clsAttachmentInfo
            vrIinfo.prpFilePathName = prpFilePathName
            vrIinfo.prpFileNameAndSize = prpFileNameAndSize
            vrIinfo.prpFileNameWith = prpFileNameWith
            vrIinfo.prpAttachmentType = prpAttachmentType
            vrIinfo.prpInfoItemState = prpInfoItemState
            vrIinfo.prpInfoID = prpInfoID
            vrIinfo.prpAttachmentID = prpAttachmentID
            vrIinfo.prpFileSize = prpFileSize
            vrIinfo.prpLastWriteTime = prpLastWriteTime
            vrIinfo.prpAttachmentName = prpAttachmentName
            Return vrIinfo
        End Function

    End Class
#End Region 'Structures

#Region " Private Constants"
    Const conButtonToButtonGap As Integer = 8
    Const conButtonVerticalOffset As Integer = 3
    ''' <summary>
    ''' Horizontal offset of each file label from lblFileName.Left, leaving room for the 16-pixel
    ''' delete button placed at X 0.
    ''' </summary>
    Const conButtonSpace As Integer = 18
    ''' <summary>
    ''' Open buttons are created and positioned, but they receive this value as Visible, so they
    ''' stay hidden.
    ''' </summary>
    Const conOpenButtonVisible As Boolean = False
#End Region

#Region " Private Variables"
    ''' <summary>
    ''' All attachment records in insertion order; the order of rows on the panel follows this
    ''' order.
    ''' </summary>
    Private varAttachmentList As List(Of clsAttachmentInfo)
    ''' <summary>
    ''' The delegates are kept in fields so that the same instances go to AddHandler when rows are
    ''' built and to RemoveHandler when rows are removed.
    ''' </summary>
    Private varFileLabelMouseClickDelegate As MouseEventHandler
    Private varButtonDeleteClickDelegate As EventHandler
    Private varButtonOpenClickDelegate As EventHandler
    ''' <summary>
    ''' Next value for prpInfoID. It only increases, so keys are not reused after a delete.
    ''' </summary>
    Private varNextInfoID As Integer
    ''' <summary>
    ''' Set to True by adding, deleting, the open button and mtdCheckForChanges; read through
    ''' prpIsGewijzigd.
    ''' </summary>
    Private varIsGewijzigd As Boolean
    ''' <summary>
    ''' Number of database attachments marked deleted but still kept in varAttachmentList.
    ''' </summary>
    Private varDeleteInList As Integer = 0
#End Region 'Private Variables

#Region " Events "
    ''' <summary>
    ''' Raised when a database attachment's file is missing. The handler gets the attachment ID and
    ''' sets parAttachmentFile to the local path of the fetched file, or leaves it empty or Nothing
    ''' if nothing was fetched.
    ''' </summary>
    Public Event evtOpenDatabaseAttachment(ByVal parAttachmetID As Integer, ByRef parAttachmentFile As String)
#End Region 'Events

#Region " Public methods "
    Public Sub mtdAddReadonlyAttachment(ByVal parFile As String)
        mtdAddAttachment(parFile, enmAttachmentType.encReadOnly)
    End Sub

    ''' <summary>
    ''' Throws FileNotFoundException before anything is built if the file is missing. The row index
    ''' is counted before the record is added to the list, so with two rows already shown the new
    ''' row lands at index 2.
    ''' </summary>
    Public Sub mtdAddAttachment(ByVal parFile As String, ByVal parType As enmAttachmentType)
        Dim vrNewFileInfo As New FileInfo(parFile)
        If Not vrNewFileInfo.Exists Then
            Throw New FileNotFoundException("Het opgegeven bestand kon niet worden gevonden.", parFile)
        End If
        Dim vrNewAttachInfo As New clsAttachmentInfo
        vrNewAttachInfo.prpFilePathName = parFile
        vrNewAttachInfo.prpAttachmentName = vrNewFileInfo.Name
        ' Example: a 5,432-byte file named report.pdf shows as "report.pdf (5.43 kB)"; the decimal
        ' sign follows the current culture.
        vrNewAttachInfo.prpFileNameAndSize = String.Format("{0} ({1})", vrNewFileInfo.Name, mtdFormatFileSize(vrNewFileInfo.Length))
        vrNewAttachInfo.prpFileSize = vrNewFileInfo.Length
        vrNewAttachInfo.prpFileNameWith = GetStringWidth(vrNewAttachInfo.prpFileNameAndSize)
        vrNewAttachInfo.prpAttachmentType = parType
        ' encNewItem makes mtdGetAttachmetItemList report the item with prpToegevoegd set.
        vrNewAttachInfo.prpInfoItemState = enmInfoItemStates.encNewItem
        mtdAddControls(vrNewAttachInfo, mtdCountVisibleRows())
        varAttachmentList.Add(vrNewAttachInfo)
    End Sub

    Public Sub mtdAddAttachmentInDatabase(ByVal parAttachmentDatabaseID As Integer, ByVal parPathFileName As String, ByVal parFileSize As Integer)
        ' The path also serves as the display name.
        mtdAddAttachmentInDatabase(parAttachmentDatabaseID, parPathFileName, parPathFileName, parFileSize)
    End Sub

    ''' <summary>
    ''' Reads nothing from disk: name and size come from the caller. The record starts as an
    ''' encExistingItem of type encDataBase, so removing it later only marks it deleted.
    ''' </summary>
    Public Sub mtdAddAttachmentInDatabase(ByVal parAttachmentDatabaseID As Integer, ByVal parPathFileName As String, ByVal parDisplayFileName As String, ByVal parFileSize As Integer)
        Dim vrNewAttachInfo As New clsAttachmentInfo
        vrNewAttachInfo.prpFilePathName = parPathFileName
        vrNewAttachInfo.prpAttachmentName = parDisplayFileName
        vrNewAttachInfo.prpFileNameAndSize = String.Format("{0} ({1})", parDisplayFileName, mtdFormatFileSize(parFileSize))
        vrNewAttachInfo.prpFileSize = parFileSize
        vrNewAttachInfo.prpFileNameWith = GetStringWidth(vrNewAttachInfo.prpFileNameAndSize)
        vrNewAttachInfo.prpAttachmentType = enmAttachmentType.encDataBase
        vrNewAttachInfo.prpInfoItemState = enmInfoItemStates.encExistingItem
        vrNewAttachInfo.prpAttachmentID = parAttachmentDatabaseID
        mtdAddControls(vrNewAttachInfo, mtdCountVisibleRows())
        varAttachmentList.Add(vrNewAttachInfo)
    End Sub

#End Region 'Public methods

#Region " Private methods"
    ''' <summary>
    ''' Uses decimal units (1000, not 1024) and fewer decimals as the value grows, which keeps about
    ''' three significant digits. For example, 999 gives "999 B", 5,432 gives "5.43 kB", 54,321
    ''' gives "54.3 kB", 543,210 gives "543 kB" and 12,345,678 gives "12.3 MB". The / operator
    ''' yields a Double, so fractions survive.
    ''' </summary>
    Private Function mtdFormatFileSize(ByVal parFileSize As Long) As String
        If parFileSize < 1000 Then
            Return String.Format("{0} B", parFileSize)
        ElseIf parFileSize < 8000 Then
            Return String.Format("{0:0.##} kB", parFileSize / 1000)
        ElseIf parFileSize < 80000 Then
            Return String.Format("{0:0.#} kB", parFileSize / 1000)
        ElseIf parFileSize < 800000 Then
            Return String.Format("{0:0} kB", parFileSize / 1000)
        ElseIf parFileSize < 8000000 Then
            Return String.Format("{0:0.##} MB", parFileSize / 1000000)
        ElseIf parFileSize < 80000000 Then
            Return String.Format("{0:0.#} MB", parFileSize / 1000000)
        ElseIf parFileSize < 800000000 Then
            Return String.Format("{0:0} MB", parFileSize / 1000000)
        ElseIf parFileSize < 8000000000 Then
            Return String.Format("{0:0.##} GB", parFileSize / 1000000000)
        ElseIf parFileSize < 80000000000 Then
            Return String.Format("{0:0.#} GB", parFileSize / 1000000000)
        Else
            Return String.Format("{0:0} GB", parFileSize / 1000000000)
        End If
    End Function

    ''' <summary>
    ''' Linear search on prpInfoID; returns Nothing when no record matches.
    ''' </summary>
    Private Function mtdFindInfoByID(ByVal parInfoID As Integer) As clsAttachmentInfo
        For Each vrAttachment As clsAttachmentInfo In varAttachmentList
            If vrAttachment.prpInfoID = parInfoID Then
                Return vrAttachment
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Number of items that have a row on the panel.
    ''' </summary>
    Private Function mtdCountVisibleRows() As Integer
        Dim vrCount As Integer = 0
        ' Only records that still own a label are counted, so marked-deleted database items and
        ' clones without controls are left out.
        For Each vrAttachment As clsAttachmentInfo In varAttachmentList
            If vrAttachment.prpFileLabel IsNot Nothing Then
                vrCount += 1
            End If
        Next
        Return vrCount
    End Function

    ''' <summary>
    ''' Measures the text in the template label's font, rounds the size to whole pixels and keeps
    ''' the width. The Graphics object is disposed in Finally even if measuring throws.
    ''' </summary>
    Private Function GetStringWidth(ByVal parString As String) As Integer
        Dim vrGraphics As Graphics = CreateGraphics()
        Try
            Return Point.Round(vrGraphics.MeasureString(parString, lblFileName.Font).ToPointF).X
        Finally
            vrGraphics.Dispose()
            vrGraphics = Nothing
        End Try
    End Function

#End Region 'Private methods

#Region " Contructor "
    ''' <summary>
    ''' The delegates must exist before any row is built, because the mtdCreate functions pass them
    ''' to AddHandler.
    ''' </summary>
    Public Sub New()

        ' This call is required by Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        varAttachmentList = New List(Of clsAttachmentInfo)

        ' Maak delegates aan
        varFileLabelMouseClickDelegate = AddressOf lblFileName_MouseClick
        varButtonDeleteClickDelegate = AddressOf btnDelete_Click
        varButtonOpenClickDelegate = AddressOf btnOpen_Click
        varNextInfoID = 0
    End Sub

#End Region 'Contructor

#Region " Model, view and control "
    ''' <summary>
    ''' The order matters here. prpInfoID is set from varNextInfoID before the controls are made,
    ''' because each mtdCreate function copies varNextInfoID into its control's Tag. The counter is
    ''' raised only at the end, which keeps every Tag equal to prpInfoID.
    ''' </summary>
    Private Sub mtdAddControls(ByRef parNewAttachInfo As clsAttachmentInfo, ByVal parPosition As Integer)
        ' Voeg de verzamling control toe.
        parNewAttachInfo.prpInfoID = varNextInfoID
        '  Maak het label
        parNewAttachInfo.prpFileLabel = mtdCreateFileNameLabel()
        parNewAttachInfo.prpFileLabel.Text = parNewAttachInfo.prpFileNameAndSize
        ' Worked example: with lblFileName at Left 4, Top 10 and Height 20 and a position of 2,
        ' the label goes to (22, 50), and the delete button then sits at (0, 47).
        parNewAttachInfo.prpFileLabel.Location = New Point(conButtonSpace + lblFileName.Left, lblFileName.Top + (lblFileName.Height * parPosition))
        ' Maak de delete knop
        parNewAttachInfo.prpFileDeleteButton = mtdCreateButtonDelete()
        ' DELETE MOET NIET MEER KUNNEN WANNEER DT EEN BIJLAGE IS DIE AL BIJ EET DOCUMENT ZIT
        parNewAttachInfo.prpFileDeleteButton.Enabled = parNewAttachInfo.prpAttachmentType <> enmAttachmentType.encReadOnly
        parNewAttachInfo.prpFileDeleteButton.Location = New Point(0, parNewAttachInfo.prpFileLabel.Top - conButtonVerticalOffset)
        parNewAttachInfo.prpFileDeleteButton.Visible = True
        ' Maak de open knop
        parNewAttachInfo.prpFileOpenButton = mtdCreateButtonOpen()
        ' The open button starts at the point where the measured text ends.
        parNewAttachInfo.prpFileOpenButton.Location = New Point(parNewAttachInfo.prpFileLabel.Left + parNewAttachInfo.prpFileNameWith, parNewAttachInfo.prpFileDeleteButton.Top)
        parNewAttachInfo.prpFileOpenButton.Visible = conOpenButtonVisible         ' Open knop wordt (nog) niet gebruikt
        ' Voeg de controls toe aan het control
        Panel1.Controls.Add(parNewAttachInfo.prpFileLabel)
        Panel1.Controls.Add(parNewAttachInfo.prpFileDeleteButton)
        Panel1.Controls.Add(parNewAttachInfo.prpFileOpenButton)
        ' The buttons are raised above the label in the z-order so that an overlapping label does
        ' not cover them.
        parNewAttachInfo.prpFileDeleteButton.BringToFront()
        parNewAttachInfo.prpFileOpenButton.BringToFront()
        Panel1.PerformLayout()
        varNextInfoID += 1
    End Sub

    Private Function mtdCreateFileNameLabel() As Label
        ' Maak de label
        Dim vrNewLabel As New Label
        vrNewLabel.Cursor = lblFileName.Cursor
        vrNewLabel.AutoSize = True
        vrNewLabel.Size = New Size(39, 16)
        vrNewLabel.Font = lblFileName.Font
        vrNewLabel.TabIndex = 1
        ' The Tag carries the row key that the click handlers read back.
        vrNewLabel.Tag = varNextInfoID
        ToolTip1.SetToolTip(vrNewLabel, "Bijlage openen")
        AddHandler vrNewLabel.MouseClick, varFileLabelMouseClickDelegate
        Return vrNewLabel
    End Function

    Private Function mtdCreateButtonDelete() As Button
        ' Maak de delete knop
        Dim vrNewButton As New Button
        vrNewButton.FlatAppearance.BorderSize = 0
        vrNewButton.FlatStyle = FlatStyle.Flat
        vrNewButton.Image = btnDelete.Image
        vrNewButton.Size = New Size(16, 16)
        vrNewButton.TabIndex = 2
        vrNewButton.UseVisualStyleBackColor = True
        vrNewButton.Tag = varNextInfoID
        ToolTip1.SetToolTip(vrNewButton, "Bijlage verwijderen")
        AddHandler vrNewButton.Click, varButtonDeleteClickDelegate
        Return vrNewButton
    End Function

    Private Function mtdCreateButtonOpen() As Button
        ' Maak de open knop
        Dim vrNewButton As New Button
        vrNewButton.FlatAppearance.BorderSize = 0
        vrNewButton.FlatStyle = FlatStyle.Flat
        vrNewButton.Image = btnOpen.Image
        vrNewButton.Size = New Size(15, 15)
        vrNewButton.TabIndex = 2
        vrNewButton.UseVisualStyleBackColor = True
        vrNewButton.Tag = varNextInfoID
        ToolTip1.SetToolTip(vrNewButton, "Bijlage openen")
        AddHandler vrNewButton.Click, varButtonOpenClickDelegate
        Return vrNewButton
    End Function

    Private Sub btnOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' The sender's Tag holds the row key; it is converted to Integer for the lookup. This
        ' handler also serves the template btnOpen.
        mtdOpenAttachment(mtdFindInfoByID(CType(sender, Button).Tag))
        varIsGewijzigd = True
    End Sub

    Private Sub lblFileName_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFileName.MouseClick
        ' Only left clicks open the file; unlike the open button, this does not set
        ' varIsGewijzigd.
        If e.Button = MouseButtons.Left Then
            mtdOpenAttachment(mtdFindInfoByID(CType(sender, Label).Tag))
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim vrInfo As clsAttachmentInfo = mtdFindInfoByID(CType(sender, Button).Tag)
        mtdRemoveAttachment(vrInfo)
        ' The control is marked changed even when mtdRemoveAttachment ignores a read-only item.
        varIsGewijzigd = True
    End Sub

    ''' <summary>
    ''' For a database attachment whose file is not on disk, asks the event handler to fetch it and
    ''' stores the returned path. If the file then opens, its LastWriteTime becomes the baseline
    ''' that mtdCheckForChanges compares against. Every other case opens the stored path directly
    ''' and ignores the result.
    ''' </summary>
    Private Sub mtdOpenAttachment(ByVal parAttachment As clsAttachmentInfo)
        If parAttachment.prpAttachmentType = enmAttachmentType.encDataBase AndAlso Not New FileInfo(parAttachment.prpFilePathName).Exists Then
            ' Bestand moet eerst worden opgehaald.
            Dim vrNewFilePathName As String = ""
            RaiseEvent evtOpenDatabaseAttachment(parAttachment.prpAttachmentID, vrNewFilePathName)
            If vrNewFilePathName IsNot Nothing AndAlso vrNewFilePathName <> "" Then
                ' Er is een nieuwe file specificatie en er is een bestand opgehaald. De bijlage wordt bijgewerkt.
                parAttachment.prpFilePathName = vrNewFilePathName
                ' Probeer het bestand te openen
                If mtdOpenBestand(vrNewFilePathName) Then
                    ' Het is gelukt het bestand te lezen en te openen.
                    parAttachment.prpLastWriteTime = (New FileInfo(parAttachment.prpFilePathName)).LastWriteTime
                End If
            End If
        Else
            ' De bijlage uit relatieve toets database wordt geopend of de bijlage is geen database bijlage. 
            mtdOpenBestand(parAttachment.prpFilePathName)
        End If
    End Sub

    ''' <summary>
    ''' Returns False without starting anything when the path is empty or the file is missing. With
    ''' UseShellExecute the file opens in its associated program, and ErrorDialog lets the shell
    ''' show its own error dialog. Process.Start may return Nothing, hence the null-conditional
    ''' Dispose. Any exception gives False.
    ''' </summary>
    Private Function mtdOpenBestand(ByVal parFile As String) As Boolean
        If parFile Is Nothing OrElse parFile = "" OrElse Not New FileInfo(parFile).Exists Then
            Return False
        End If
        Dim vrProcessStartInfo As New ProcessStartInfo
        With vrProcessStartInfo
            .ErrorDialog = True
            .FileName = parFile
            .UseShellExecute = True
        End With
        Try
            Process.Start(vrProcessStartInfo)?.Dispose()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnToevoegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToevoegen.Click
        Using vrDialog As New OpenFileDialog()
            If vrDialog.ShowDialog() = DialogResult.OK Then
                ' Files picked here are added as read-write, new items.
                mtdAddAttachment(vrDialog.FileName, enmAttachmentType.encReadWrite)
                varIsGewijzigd = True
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Read-only items are left untouched. For any other item, each control is unhooked, removed
    ''' from Panel1, cleared from ToolTip1 and disposed, and then its field is cleared. Database
    ''' items stay in the list as encDeletedItem so mtdGetAttachmetItemList can report them; other
    ''' items are dropped. Finally the remaining rows are moved up to close the gap.
    ''' </summary>
    Private Sub mtdRemoveAttachment(ByVal mvrInfo As clsAttachmentInfo)
        If mvrInfo.prpAttachmentType = enmAttachmentType.encReadOnly Then
            Exit Sub        ' Readonly attachments kunnen niet worden verwijderd. 
        End If
        If mvrInfo.prpFileOpenButton IsNot Nothing Then
            RemoveHandler mvrInfo.prpFileOpenButton.Click, varButtonOpenClickDelegate
            Panel1.Controls.Remove(mvrInfo.prpFileOpenButton)
            ' Clearing the tooltip drops ToolTip1's reference to the control before it is
            ' disposed.
            ToolTip1.SetToolTip(mvrInfo.prpFileOpenButton, Nothing)
            mvrInfo.prpFileOpenButton.Dispose()
            mvrInfo.prpFileOpenButton = Nothing
        End If
        If mvrInfo.prpFileDeleteButton IsNot Nothing Then
            RemoveHandler mvrInfo.prpFileDeleteButton.Click, varButtonDeleteClickDelegate
            Panel1.Controls.Remove(mvrInfo.prpFileDeleteButton)
            ToolTip1.SetToolTip(mvrInfo.prpFileDeleteButton, Nothing)
            mvrInfo.prpFileDeleteButton.Dispose()
            mvrInfo.prpFileDeleteButton = Nothing
        End If
        If mvrInfo.prpFileLabel IsNot Nothing Then
            RemoveHandler mvrInfo.prpFileLabel.MouseClick, varFileLabelMouseClickDelegate
            Panel1.Controls.Remove(mvrInfo.prpFileLabel)
            ToolTip1.SetToolTip(mvrInfo.prpFileLabel, Nothing)
            mvrInfo.prpFileLabel.Dispose()
            mvrInfo.prpFileLabel = Nothing
        End If
        If mvrInfo.prpAttachmentType = enmAttachmentType.encDataBase Then
            varDeleteInList += 1
            mvrInfo.prpInfoItemState = enmInfoItemStates.encDeletedItem
        Else
            varAttachmentList.Remove(mvrInfo)
        End If
        ' Herposisioneer alle bijlagen (anders is het niet pretty). 
        mtdRepositionFilesAndButtons()
    End Sub

    ''' <summary>
    ''' Walks the list in order and gives each live row the next slot. Each control keeps its X
    ''' position; only Y is recomputed. Example: with rows A, B (deleted) and C, Top 10 and Height
    ''' 20, A ends at Y 10 and C at Y 30.
    ''' </summary>
    Private Sub mtdRepositionFilesAndButtons()
        ' Bepaal de positie van de file Label, delete en open buttons.
        ' Herpositioneer alle label, knoppen...
        Dim vrPosition As Integer = 0
        For Each vrAttachmentInfo As clsAttachmentInfo In varAttachmentList
            If vrAttachmentInfo.prpInfoItemState <> enmInfoItemStates.encDeletedItem AndAlso vrAttachmentInfo.prpFileLabel IsNot Nothing Then
                vrAttachmentInfo.prpFileLabel.Location = New Point(vrAttachmentInfo.prpFileLabel.Left, lblFileName.Top + (lblFileName.Height * vrPosition))
                If vrAttachmentInfo.prpFileDeleteButton IsNot Nothing Then
                    vrAttachmentInfo.prpFileDeleteButton.Location = New Point(vrAttachmentInfo.prpFileDeleteButton.Left, vrAttachmentInfo.prpFileLabel.Top - conButtonVerticalOffset)
                    If vrAttachmentInfo.prpFileOpenButton IsNot Nothing Then
                        vrAttachmentInfo.prpFileOpenButton.Location = New Point(vrAttachmentInfo.prpFileOpenButton.Left, vrAttachmentInfo.prpFileDeleteButton.Top)
                    End If
                ElseIf vrAttachmentInfo.prpFileOpenButton IsNot Nothing Then
                    ' When there is no delete button, the open button takes the position the
                    ' delete button would have had.
                    vrAttachmentInfo.prpFileOpenButton.Location = New Point(vrAttachmentInfo.prpFileOpenButton.Left, vrAttachmentInfo.prpFileLabel.Top - conButtonVerticalOffset)
                End If
                vrPosition = vrPosition + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Geeft een generic List van(string) met lokale path en namen van de te verzenden bestanden.
    ''' </summary>
    ''' <returns>(List of string)</returns>
    ''' <remarks></remarks>
    Public Function mtdGetAttachmetFileList() As List(Of String)
        ' Read-only and database items are included; only records marked encDeletedItem are left
        ' out.
        Dim vrReturn As New List(Of String)
        For Each vrAttachmentInfo As clsAttachmentInfo In varAttachmentList
            If vrAttachmentInfo.prpInfoItemState <> enmInfoItemStates.encDeletedItem Then
                vrReturn.Add(vrAttachmentInfo.prpFilePathName)
            End If
        Next
        Return vrReturn
    End Function

    ''' <summary>
    ''' Geeft een generic list of clsAttachmentItem terug met alle mailattachments.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function mtdGetAttachmetItemList() As List(Of clsAttachmentItem)
        ' Unlike mtdGetAttachmetFileList, this returns every record, deleted ones included, so the
        ' caller can tell deletions and additions apart from the flags.
        Dim vrReturn As New List(Of clsAttachmentItem)
        Dim vrItem As clsAttachmentItem
        For Each vrAttachmentInfo As clsAttachmentInfo In varAttachmentList
            vrItem = New clsAttachmentItem
            vrItem.prpAttachmentID = vrAttachmentInfo.prpAttachmentID
            vrItem.prpFileName = vrAttachmentInfo.prpFilePathName
            ' Sizes are clamped to Int32.MaxValue (2,147,483,647), so a 3 GB file reports that
            ' value.
            If vrAttachmentInfo.prpFileSize < Int32.MaxValue Then
                vrItem.prpFileSize = vrAttachmentInfo.prpFileSize
            Else
                vrItem.prpFileSize = Int32.MaxValue
            End If
            vrItem.prpVerwijderd = vrAttachmentInfo.prpInfoItemState = enmInfoItemStates.encDeletedItem
            vrItem.prpToegevoegd = vrAttachmentInfo.prpInfoItemState = enmInfoItemStates.encNewItem
            vrReturn.Add(vrItem)
        Next
        Return vrReturn
    End Function

    ''' <summary>
    ''' Bijlagen verversen; bestanden die alleen lezen zijn niet ververst. 
    ''' </summary>
    Friend Overloads Function mtdCheckForChanges() As Boolean
        ' Looks at each database attachment that is not deleted and whose file exists with a
        ' LastWriteTime later than the recorded one. The original is marked deleted through
        ' mtdRemoveAttachment. A clone is then added as a new read-write item with the current
        ' size, current time and attachment ID 0. Changes are collected first and applied after
        ' the loop, because adding to or removing from varAttachmentList inside its For Each would
        ' throw. Returns True if any file was replaced.
        Dim vrReturn As Boolean = False
        Dim vrFileInfo As System.IO.FileInfo
        Dim vrAttachmentInfo As clsAttachmentInfo
        Dim vrUpdates As New List(Of clsAttachmentInfo)
        Dim vrUpdateAttachmentsList As New List(Of clsAttachmentInfo)
        For Each vrAttachmentInfo In varAttachmentList
            If vrAttachmentInfo.prpAttachmentType = enmAttachmentType.encDataBase Then
                ' Het is een database bijlage, bestaat deze wel (nog).
                vrFileInfo = New System.IO.FileInfo(vrAttachmentInfo.prpFilePathName)
                If vrAttachmentInfo.prpInfoItemState <> enmInfoItemStates.encDeletedItem AndAlso (vrFileInfo.Exists AndAlso vrAttachmentInfo.prpLastWriteTime < vrFileInfo.LastWriteTime) Then
                    ' De bijlage bestand bestaat en is nog steeds (tijdens deze sessie) geloden. 
                    ' De datum waarop het bestand is uitgewijzigd is wijzigt.
                    ' De attachmentfile is bijgewerkt. 
                    varIsGewijzigd = True
                    vrReturn = True
                    vrUpdates.Add(vrAttachmentInfo)
                    Dim vrAttachmentInfoClone As clsAttachmentInfo = CType(vrAttachmentInfo.Clone, clsAttachmentInfo)
                    vrAttachmentInfoClone.prpAttachmentType = enmAttachmentType.encReadWrite
                    vrAttachmentInfoClone.prpInfoItemState = enmInfoItemStates.encNewItem
                    vrAttachmentInfoClone.prpFileSize = vrFileInfo.Length
                    vrAttachmentInfoClone.prpLastWriteTime = vrFileInfo.LastWriteTime
                    vrAttachmentInfoClone.prpAttachmentID = 0
                    vrUpdateAttachmentsList.Add(vrAttachmentInfoClone)
                End If
            End If
        Next
        For Each vrAttachmentInfo In vrUpdates
            ' Each call also repositions all rows.
            mtdRemoveAttachment(vrAttachmentInfo)
        Next
        For Each vrAttachmentInfo In vrUpdateAttachmentsList
            ' The clones are added directly, without mtdAddControls, so they get no row on the
            ' panel.
            varAttachmentList.Add(vrAttachmentInfo)
        Next
        Return vrReturn
    End Function
#End Region 'Model, view and control

#Region " Properties"
    ''' <summary>
    ''' The control itself only ever sets this flag to True; the setter lets callers reset it.
    ''' </summary>
    Friend Property prpIsGewijzigd() As Boolean
        Get
            Return varIsGewijzigd
        End Get
        Set(ByVal value As Boolean)
            varIsGewijzigd = value
        End Set
    End Property
#End Region 'Properties
End Class
#Region " Namespace "
#End Region 'Namespace
