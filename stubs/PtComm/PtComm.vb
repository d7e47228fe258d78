' Stand-in for the terminal manager (PTComm Manager), which can't be had here. Run with "/install"
' it creates the manager's registry keys, as its installer does; run plainly it stands for the
' running manager: it stays up until it is closed (Process.CloseMainWindow ends it under Mono), or
' until the program that started it has ended.
Imports Microsoft.Win32

Module PtComm
    Sub Main(ByVal args() As String)
        If args.Length > 0 AndAlso args(0) = "/install" Then
            Dim manager As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Unitech America Inc.\PTComm Manager")
            manager.CreateSubKey("AutoSeek").Close()
            manager.CreateSubKey("Settings").Close()
            manager.Close()
        Else
            ' When the starting program ends, this process is handed to another parent.
            Dim starter As String = ParentId()
            Do While ParentId() = starter
                Threading.Thread.Sleep(200)
            Loop
        End If
    End Sub

    ''' <summary>The parent's process id, the field after the state in /proc/self/stat.</summary>
    Private Function ParentId() As String
        Dim stat As String = IO.File.ReadAllText("/proc/self/stat")
        Return stat.Substring(stat.LastIndexOf(")"c) + 2).Split(" "c)(1)
    End Function
End Module
