' Stand-in for the terminal manager (PTComm Manager), which can't be had here. Run with "/install"
' it creates the manager's registry keys, as its installer does; run plainly it stands for the
' running manager: it waits a moment and exits (Mono can't close another program's window).
Imports Microsoft.Win32

Module PtComm
    Sub Main(ByVal args() As String)
        If args.Length > 0 AndAlso args(0) = "/install" Then
            Dim manager As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Unitech America Inc.\PTComm Manager")
            manager.CreateSubKey("AutoSeek").Close()
            manager.CreateSubKey("Settings").Close()
            manager.Close()
        Else
            Threading.Thread.Sleep(3000)
        End If
    End Sub
End Module
