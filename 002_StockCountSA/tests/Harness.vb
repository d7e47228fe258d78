''' <summary>
''' Runs StockCountSA's Main in this process, started as "mono StockCountSA.Tests.exe" from a copy
''' of the program's folder. It writes each message box ("MSG caption: text"), the main window
''' ("MAIN title | user name") and the list that its first menu item opens ("LIST tab | rows"), then
''' closes the main window, and Main's End ends the process.
''' </summary>
Module Harness
    Sub Main()
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
        Module1.Main()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If MessageBoxText(open) IsNot Nothing Then
                Console.WriteLine("MSG " & open.Text & ": " & MessageBoxText(open))
                open.Close()
            ElseIf open Is MainForm AndAlso open.Visible Then
                DirectCast(sender, Timer).Stop()
                Console.WriteLine("MAIN " & MainForm.Text & " | " & MainForm._sbStatusBar_Panel3.Text)
                MainForm.mnuStockCount.PerformClick()
                Dim list As frmStockCount = MainForm.MdiChildren.OfType(Of frmStockCount)().First()
                Console.WriteLine("LIST " & MainForm.TabControl1.SelectedTab.Text & " | " & list.DataGridView1.Rows.Count)
                Console.Out.Flush()
                MainForm.Close()
            End If
        Next
        Console.Out.Flush()
    End Sub

    ''' <summary>Starts the program through this harness in a copy of the program's folder; returns its output lines.</summary>
    Function StartProgram(ByVal folder As String) As List(Of String)
        For Each file As String In Directory.GetFiles(TestSupport.Folder)
            If Not {"data.mdb", "Conf.DAT", "tconf1.dat", "adb.zip"}.Contains(Path.GetFileName(file)) Then IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)), True)
        Next
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(folder, "StockCountSA.Tests.exe") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = folder}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using child As Process = Process.Start(info)
            Dim output As String = child.StandardOutput.ReadToEnd()
            child.WaitForExit(60000)
            Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).ToList()
        End Using
    End Function
End Module
