''' <summary>
''' Exposes the choice between making and restoring a back-up as an enum property mapped directly
''' onto optBupMaken.CheckedIndex, so index 0 means make and 1 means restore.
''' </summary>
Public Class usrBupF0MakenOfTerugZetten
    Public Enum enmBupKeuzeBackup
        encBupKeuzeBackupMaken = 0
        encBupKeuzeBackupTerugzetten = 1
    End Enum

    Public Event evtButtonVolgendeFocusSet()
    Public Property prpBupBackupMakenOfTerugzetten() As enmBupKeuzeBackup
        Get
            Return optBupMaken.CheckedIndex()

        End Get
        Set(ByVal value As enmBupKeuzeBackup)
            optBupMaken.CheckedIndex = value
        End Set
    End Property

End Class
