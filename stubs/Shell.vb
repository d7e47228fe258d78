' Stand-in for the Windows shell's "Shell.Application" object, which Mono can't make. Compiled into
' StockCountSA off Windows, where CreateObject("Shell.Application") makes this class. It does what
' Module1 asks of the shell: NameSpace of a folder or a .zip file, and CopyHere of the zip's Items
' into a folder, which unpacks the zip.
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices

<ProgId("Shell.Application")>
Public Class ShellApplication
    Public Function [NameSpace](ByVal folder As Object) As ShellFolder
        Return New ShellFolder(CStr(folder).Replace("\"c, "/"c))
    End Function
End Class

Public Class ShellFolder
    Private ReadOnly location As String

    Public Sub New(ByVal location As String)
        Me.location = location
    End Sub

    ''' <summary>The folder's items; CopyHere takes them whole.</summary>
    Public ReadOnly Property Items As ShellFolder
        Get
            Return Me
        End Get
    End Property

    ''' <summary>Copies the items of a zip file into this folder. The options only steer the shell's dialogs.</summary>
    Public Sub CopyHere(ByVal items As ShellFolder, Optional ByVal options As Object = Nothing)
        ZipFile.ExtractToDirectory(items.location, location)
    End Sub
End Class
