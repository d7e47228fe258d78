Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Runs GetSerialPortNames' Main in this process, as "mono GetSerialPortNames.Tests.exe [speed]",
''' so that Main reads the same command line as the program. Each message box is written to
''' standard output as caption, tab, text (line breaks as "|") and then closed, on a timer that
''' ticks every HARNESS_HOLD milliseconds. Main's End ends this process.
''' </summary>
Module Harness
    ''' <summary>The folder of this assembly, tests/bin/Release/net48.</summary>
    Private ReadOnly Here As String = Path.GetDirectoryName(GetType(Harness).Assembly.Location)

    Sub Main()
        Dim program As Assembly = Assembly.LoadFrom(Environment.GetEnvironmentVariable("HARNESS_TARGET"))
        Dim closer As New Timer With {.Interval = CInt(Environment.GetEnvironmentVariable("HARNESS_HOLD"))}
        AddHandler closer.Tick, AddressOf CloseMessageBoxes
        closer.Start()
        program.EntryPoint.Invoke(Nothing, Nothing)
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text Is Nothing Then Continue For
            Console.WriteLine(box.Text & vbTab & CStr(text.GetValue(box)).Replace(vbCrLf, "|"))
            Console.Out.Flush()
            box.Close()
        Next
    End Sub

    ''' <summary>
    ''' Starts the program through this harness in a new folder holding the device list, with the
    ''' manager stand-in installed there and a registry of its own; message boxes are closed on a
    ''' timer of holdMilliseconds; with installFolder, the harness is started from that folder
    ''' under the new one. Returns the folder and the message boxes shown.
    ''' </summary>
    Function RunProgram(ByVal argument As String, ByVal devices() As String, Optional ByVal holdMilliseconds As Integer = 100, Optional ByVal installFolder As String = Nothing) As (Folder As String, Messages As List(Of String))
        Dim folder As String = Path.Combine(Path.GetTempPath(), "gspn" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllLines(Path.Combine(folder, "Win32_PnPEntity.txt"), {"DeviceID" & vbTab & "Description" & vbTab & "Name"}.Concat(devices))
        Dim root As String = Path.GetFullPath(Path.Combine(Here, "..", "..", "..", "..", ".."))
        Run(folder, "bash", """" & Path.Combine(root, "stubs", "install-ptcomm.sh") & """ """ & folder & """")
        Dim harness As String = GetType(Harness).Assembly.Location
        If installFolder IsNot Nothing Then
            Directory.CreateDirectory(Path.Combine(folder, installFolder))
            harness = Path.Combine(folder, installFolder, Path.GetFileName(harness))
            File.Copy(GetType(Harness).Assembly.Location, harness)
        End If
        Dim output As String = Run(folder, "mono", """" & harness & """ " & argument, holdMilliseconds)
        Return (folder, output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).ToList())
    End Function

    Private Function Run(ByVal folder As String, ByVal fileName As String, ByVal arguments As String, Optional ByVal holdMilliseconds As Integer = 100) As String
        Dim info As New ProcessStartInfo(fileName, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = folder}
        info.EnvironmentVariables("HARNESS_TARGET") = Path.GetFullPath(Path.Combine(Here, "..", "..", "..", "..", "src", "bin", "Release", "net48", "GetSerialPortNames.exe"))
        info.EnvironmentVariables("WMI_DATA") = folder
        info.EnvironmentVariables("MONO_REGISTRY_PATH") = Path.Combine(folder, "registry")
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("HARNESS_HOLD") = CStr(holdMilliseconds)
        Using child As Process = Process.Start(info)
            Dim output As String = child.StandardOutput.ReadToEnd()
            child.WaitForExit(60000)
            Return output
        End Using
    End Function

    ''' <summary>A value the program wrote under HKLM\SOFTWARE\Unitech America Inc.\PTComm Manager\key.</summary>
    Function ManagerValue(ByVal folder As String, ByVal key As String, ByVal name As String) As String
        Dim values As String = Path.Combine(folder, "registry", "LocalMachine", "software", "unitech america inc.", "ptcomm manager", key.ToLowerInvariant().Replace("\"c, "/"c), "values.xml")
        If Not File.Exists(values) Then Return Nothing
        Return Xml.Linq.XDocument.Load(values).Root.Elements("value").Where(Function(v) v.Attribute("name").Value = name).Select(Function(v) v.Value).FirstOrDefault()
    End Function
End Module
