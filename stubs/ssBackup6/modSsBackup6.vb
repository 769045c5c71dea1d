' Stand-in for the suite's ssBackup6.exe (stubs/ssBackup6), the program that restores the backups made
' with version 6 (.sbk). clsBupObject.mtbBupBackUpTerugzettenV6 (006) starts it from the program folder
' with one argument "RestoreV6Backup;<folder>;<backup name>;<administration folder>;". This stand-in
' restores nothing: it prints what it was given, the whole command line and its ";"-separated parts.
Module modSsBackup6

    Public Function Main(ByVal parArgs As String()) As Integer
        Dim lokCommand As String = String.Join(" ", parArgs)
        Console.WriteLine("ssBackup6: " & lokCommand)
        Dim lokParts() As String = lokCommand.Split(";"c)
        For lokIndex As Integer = 0 To lokParts.Length - 1
            Console.WriteLine("  " & lokIndex & ": " & lokParts(lokIndex))
        Next
        Return 0
    End Function

End Module
