''' <summary>
''' Defines shared constants for the back-up feature: a message-box title, a file-name postfix text,
''' the extensions .ssy for temporary files, .ssb and .sbk for back-up files with their wildcard
''' patterns, and .mdb. It also holds public module-level state: back-up data records, two Boolean
''' flags that start False, and one network-methods instance.
''' </summary>
Module modBupSupport
    Public Const conBupMsgBoxTitle As String = "FendaVel V8 Back-up"
    Public Const conBupFilePostFix As String = " Bestand 1 van 1 "
    Public Const conBupExtTempFile As String = ".ssy"
    Public Const conBupExtBupFile As String = ".ssb"
    Public Const conBupExtBupFileAll As String = "*.ssb"
    Public Const conBupExtBupFileAllV6 As String = "*.sbk"

    Public Const conBupExtBupFileV6 As String = ".sbk"
    Public Const conBupExtAdmFile As String = ".mdb"


    Public varBupData As clsBupObject.vtpBupData
    Public varBupVersie6 As Boolean = False
    Public varBupAdmFile As Boolean = False
    Public varNetMethods As New DorbeRel.ssNetwerk1000.clsNetMethods
    Public varBupDataExtra As New clsBupObject.vtpBupDataExtra

End Module
