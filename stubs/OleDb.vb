' Stand-in for OleDb (Jet/Access and SQL Server through SQLOLEDB), which Mono does not implement.
' Compiled into StockCountSA off Windows. The classes keep OleDb's names and the members the program
' calls, over Mono.Data.Sqlite: Jet's "Data Source" and SQLOLEDB's "Database" name the SQLite file
' (other keys are ignored); positional "?" parameters work as in OleDb.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend ReadOnly Inner As New SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                ' Gives back the SQLite connection string made from what was set, not the OleDb
                ' string itself as the real OleDbConnection does.
                Return Inner.ConnectionString
            End Get
            Set(ByVal value As String)
                Inner.ConnectionString = SqliteConnectionString(value)
            End Set
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

        ''' <summary>The SQLite file that an OleDb connection string names, which must exist.</summary>
        Friend Shared Function SqliteConnectionString(ByVal oleDb As String) As String
            Dim keys As New DbConnectionStringBuilder With {.ConnectionString = oleDb}
            Dim file As Object = Nothing
            If Not keys.TryGetValue("Data Source", file) Then keys.TryGetValue("Database", file)
            Return "Data Source=" & CStr(file).Replace("\"c, "/"c) & ";FailIfMissing=True"
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Friend ReadOnly Inner As SqliteCommand

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Inner = New SqliteCommand(commandText, connection.Inner)
        End Sub

        Public ReadOnly Property Parameters As New OleDbParameterCollection(Me)

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly command As OleDbCommand

        Friend Sub New(ByVal command As OleDbCommand)
            Me.command = command
        End Sub

        ''' <summary>OleDb binds parameters by position, whatever their names.</summary>
        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As SqliteParameter
            ' The name is dropped and a SqliteParameter is returned, unlike OleDb's AddWithValue,
            ' which keeps the name on the OleDbParameter it returns.
            Dim parameter As New SqliteParameter With {.Value = value}
            command.Inner.Parameters.Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Friend ReadOnly Inner As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            Inner = New SqliteDataAdapter(selectCommandText, OleDbConnection.SqliteConnectionString(selectConnectionString))
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Inner = New SqliteDataAdapter(selectCommandText, selectConnection.Inner)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Return Inner.Fill(dataSet)
        End Function

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub
    End Class

End Namespace
