' Stand-in for WMI (System.Management), which Mono does not implement. Compiled into a program only
' off Windows. The instances of the class named in the query's FROM clause are read from the plain
' device list file <class>.txt (for example Win32_PnPEntity.txt) in the folder named by the
' variable WMI_DATA, or else beside the program. Its first line names the properties, separated by
' tabs (DeviceID, Description, Name); each further line is one device, its values in that order.
Imports System.Collections.Generic
Imports System.IO

Namespace Global.System.Management

    Public Class ManagementObjectSearcher
        Private ReadOnly className As String

        Public Sub New(ByVal queryString As String)
            Dim words() As String = queryString.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            className = words(Array.FindIndex(words, Function(w) w.ToUpperInvariant() = "FROM") + 1)
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim folder As String = Environment.GetEnvironmentVariable("WMI_DATA")
            If String.IsNullOrEmpty(folder) Then folder = Path.GetDirectoryName(GetType(ManagementObjectSearcher).Assembly.Location)
            Dim result As New ManagementObjectCollection
            Dim listFile As String = Path.Combine(folder, className & ".txt")
            If Not File.Exists(listFile) Then Return result
            Dim lines() As String = File.ReadAllLines(listFile)
            Dim names() As String = lines(0).Split(ControlChars.Tab)
            For Each line As String In lines.Skip(1)
                If line.Trim() = "" Then Continue For
                Dim values() As String = line.Split(ControlChars.Tab)
                Dim item As New ManagementObject
                For i As Integer = 0 To Math.Min(names.Length, values.Length) - 1
                    item.Properties(names(i)) = New PropertyData(values(i))
                Next
                result.Add(item)
            Next
            Return result
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObject
        Public ReadOnly Properties As New Dictionary(Of String, PropertyData)
    End Class

    Public Class PropertyData
        Public ReadOnly Value As Object

        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

End Namespace
