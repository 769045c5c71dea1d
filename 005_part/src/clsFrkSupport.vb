Imports brilariaMethods1000

Imports System.Windows.Forms

Public Class clsFrkSupport

    ''' <summary>
    ''' encFrkFileTypeNone is 0, so it is the value of any unassigned enmFrkFileType variable or
    ''' field.
    ''' </summary>
    Public Enum enmFrkFileType
        encFrkFileTypeNone = 0
        encFrkFileTypeBackUpAccess = 1
        encFrkFileTypeBackUpSql = 2
        encFrkFileTypeKlantExportAccess = 3
        encFrkFileTypeAccntExportAccess = 4
    End Enum

    ' File Types
    Public Const conFrkFileTypeBackUpAccessOud As String = "bd680ff3-d9e0-4840-bf99-f3fbf78ce507"

    ''' <summary>
    ''' Each identifier string is distinct, giving one Oud constant and one plain constant per
    ''' non-None enum member; this class itself does not map these strings to enum values.
    ''' </summary>
    Public Const conFrkFileTypeBackUpSqlOud As String = "ba27e3f9-8119-4bd8-aaa7-6ebe4c9c91e2"

    Public Const conFrkFileTypeKlantExportAccessOud As String = "930db89a-ec09-4177-8a59-0900f7227698"

    Public Const conFrkFileTypeAccntExportAccessOud As String = "cc9570bd-d69c-47bd-929f-2d51798eec91"

    Public Const conFrkFileTypeBackUpAccess As String = "a81b6fb2-95f0-48ea-85f8-a75c6e568c41"

    Public Const conFrkFileTypeBackUpSql As String = "a80a8a69-32c9-4a06-b9db-b958d31d8db6"

    Public Const conFrkFileTypeKlantExportAccess As String = "2a98e903-b2fb-44a8-a523-3a40338ac783"

    Public Const conFrkFileTypeAccntExportAccess As String = "8b92d86c-1d8f-49b1-aa07-a393209654ea"

    ' file data extentie
    Public Const conFrkFakeFileDataNameExt As String = "FakeFile.Dat"

    ''' <summary>
    ''' Equals 2^17; as a Const it can be used in array bounds and other constant expressions.
    ''' </summary>
    Public Const conFrkBufferSize As Integer = 131072

End Class
