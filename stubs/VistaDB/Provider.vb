' Stand-in for VistaDB's ADO.NET provider (VistaDB.Provider): connection, connection string
' builder, transaction, command and data adapter over the same SQLite file the DDA handles use
' (Storage.vb). SQL text runs as written on SQLite; parameters are @names.

Imports System.Data.Common
Imports Mono.Data.Sqlite
Imports VistaDB.Diagnostic

Namespace VistaDB.Provider

    ''' <summary>Builds "Data Source=...;Open Mode=...;Pooling=..." strings.</summary>
    Public Class VistaDBConnectionStringBuilder
        Inherits DbConnectionStringBuilder

        Public Sub New()
        End Sub

        Public Sub New(ByVal cConnectionString As String)
            ConnectionString = cConnectionString
        End Sub

        Private Function Setting(ByVal cKey As String) As Object
            Dim oValue As Object = Nothing
            TryGetValue(cKey, oValue)
            Return oValue
        End Function

        Public Property DataSource As String
            Get
                Return If(CStr(Setting("Data Source")), "")
            End Get
            Set(ByVal value As String)
                Me("Data Source") = value
            End Set
        End Property

        Public Property OpenMode As VistaDBDatabaseOpenMode
            Get
                Dim oValue As Object = Setting("Open Mode")
                If oValue Is Nothing Then Return VistaDBDatabaseOpenMode.NonexclusiveReadWrite
                Return CType([Enum].Parse(GetType(VistaDBDatabaseOpenMode), CStr(oValue), True), VistaDBDatabaseOpenMode)
            End Get
            Set(ByVal value As VistaDBDatabaseOpenMode)
                Me("Open Mode") = value.ToString
            End Set
        End Property

        Public Property Pooling As Boolean
            Get
                Return Setting("Pooling") IsNot Nothing AndAlso CBool(Setting("Pooling"))
            End Get
            Set(ByVal value As Boolean)
                Me("Pooling") = value
            End Set
        End Property

        Public Property MinPoolSize As Integer
            Get
                Return If(Setting("Min Pool Size") Is Nothing, 0, CInt(Setting("Min Pool Size")))
            End Get
            Set(ByVal value As Integer)
                Me("Min Pool Size") = value
            End Set
        End Property

        Public Property MaxPoolSize As Integer
            Get
                Return If(Setting("Max Pool Size") Is Nothing, 100, CInt(Setting("Max Pool Size")))
            End Get
            Set(ByVal value As Integer)
                Me("Max Pool Size") = value
            End Set
        End Property

    End Class

    ''' <summary>An SQL connection to a data file. It can be closed and opened again (Open on an open
    ''' connection reopens it with the current string); a read-only
    ''' mode refuses writes. No connection is pooled: Close releases the file.</summary>
    Public Class VistaDBConnection
        Implements IDisposable

        Public Property ConnectionString As String = ""
        Friend Inner As SqliteConnection
        Friend FilePath As String

        Public Sub New()
        End Sub

        Public Sub Open()
            Close()
            Dim oBuilder As New VistaDBConnectionStringBuilder(ConnectionString)
            Dim nMode As VistaDBDatabaseOpenMode = oBuilder.OpenMode
            Dim cPath As String = NormPath(oBuilder.DataSource)
            Register(cPath, Me, nMode = VistaDBDatabaseOpenMode.ExclusiveReadWrite)
            Try
                Inner = OpenFile(cPath, nMode = VistaDBDatabaseOpenMode.NonexclusiveReadOnly)
            Catch
                Unregister(cPath, Me)
                Throw
            End Try
            FilePath = cPath
        End Sub

        Public Sub Close()
            If Inner Is Nothing Then Return
            Inner.Dispose()
            Inner = Nothing
            Unregister(FilePath, Me)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>Empties the connection pools; none are kept (each connection frees its file
        ''' on Close).</summary>
        Public Shared Sub ClearAllPools()
        End Sub

        Friend Function Opened() As SqliteConnection
            If Inner Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Return Inner
        End Function

        ''' <summary>Starts a transaction: what the connection's commands write from here on is
        ''' kept by Commit and undone by Rollback.</summary>
        Public Function BeginTransaction() As VistaDBTransaction
            Return New VistaDBTransaction(Me, Opened().BeginTransaction())
        End Function

    End Class

    Public Class VistaDBTransaction
        Implements IDisposable

        Private ReadOnly oConn As VistaDBConnection
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(ByVal oConnection As VistaDBConnection, ByVal oInner As SqliteTransaction)
            oConn = oConnection
            Inner = oInner
        End Sub

        Public Sub Commit()
            Inner.Commit()
            Changed(oConn.FilePath)
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

    End Class

    ''' <summary>An SQL statement on a connection. Each run prepares it anew and finalizes it, so no
    ''' statement stays open on the file between calls.</summary>
    Public Class VistaDBCommand
        Implements IDisposable

        Private ReadOnly cSql As String
        Private ReadOnly oConn As VistaDBConnection
        Private ReadOnly oParams As New VistaDBParameterCollection

        Public Sub New(ByVal cCommandText As String, ByVal oConnection As VistaDBConnection)
            cSql = cCommandText
            oConn = oConnection
        End Sub

        Public ReadOnly Property Parameters As VistaDBParameterCollection
            Get
                Return oParams
            End Get
        End Property

        Public Property Transaction As VistaDBTransaction

        ''' <summary>A new driver command on the connection as it is now (it may have been
        ''' reopened since).</summary>
        Friend Function Bound() As SqliteCommand
            Dim oCmd As New SqliteCommand(cSql, oConn.Opened())
            If Transaction IsNot Nothing Then oCmd.Transaction = Transaction.Inner
            For Each oParam As KeyValuePair(Of String, Object) In oParams.Values
                oCmd.Parameters.AddWithValue(oParam.Key, oParam.Value)
            Next
            Return oCmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using oCmd As SqliteCommand = Bound()
                Dim nRows As Integer = oCmd.ExecuteNonQuery()
                Changed(oConn.FilePath)
                Return nRows
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    ''' <summary>The parameters of a command; any the statement does not use are ignored.</summary>
    Public Class VistaDBParameterCollection

        Friend ReadOnly Values As New List(Of KeyValuePair(Of String, Object))

        Friend Sub New()
        End Sub

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(New KeyValuePair(Of String, Object)(parameterName, If(value, DBNull.Value)))
        End Sub

    End Class

    Public Class VistaDBDataAdapter
        Implements IDisposable

        Public Property SelectCommand As VistaDBCommand
        Public Property UpdateCommand As VistaDBCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal cSql As String, ByVal oConn As VistaDBConnection)
            SelectCommand = New VistaDBCommand(cSql, oConn)
        End Sub

        ''' <summary>Runs SelectCommand into a table of the data set; columns are typed by their
        ''' declared types and come in the order the SELECT gives them.</summary>
        Public Function Fill(ByVal oSet As DataSet, ByVal cTable As String) As Integer
            Using oCmd As SqliteCommand = SelectCommand.Bound()
                Using oAdapter As New SqliteDataAdapter(oCmd)
                    Return oAdapter.Fill(oSet, cTable)
                End Using
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
