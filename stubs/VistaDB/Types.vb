' Stand-in for the VistaDB engine's public types: open modes, XML transfer modes, the exception and
' the DDA interfaces, with the members the program calls.

Namespace VistaDB

    Public Enum VistaDBDatabaseOpenMode
        NonexclusiveReadWrite
        NonexclusiveReadOnly
        ExclusiveReadWrite
    End Enum

End Namespace

Namespace VistaDB.Diagnostic

    ''' <summary>
    ''' Engine error. ErrorId 117: an exclusive open met another open handle (or an open met an
    ''' exclusive one); 164: a row lock is held by another handle; 0: any other error.
    ''' </summary>
    Public Class VistaDBException
        Inherits Exception

        Private ReadOnly nErrorId As Integer

        Public Sub New(ByVal nId As Integer, ByVal cMessage As String, Optional ByVal inner As Exception = Nothing)
            MyBase.New(cMessage, inner)
            nErrorId = nId
        End Sub

        Public ReadOnly Property ErrorId As Integer
            Get
                Return nErrorId
            End Get
        End Property

    End Class

End Namespace

Namespace VistaDB.Engine
End Namespace

Namespace VistaDB.ADONET
End Namespace

Namespace VistaDB.DDA

    Public Enum VistaDBXmlReadMode
        IgnoreSchema
        DataOnly
    End Enum

    Public Enum VistaDBXmlWriteMode
        All
    End Enum

    ''' <summary>The value of one column of the current row.</summary>
    Public Interface IVistaDBValue
        ReadOnly Property Value As Object
        ReadOnly Property IsNull As Boolean
    End Interface

    ''' <summary>The current row; RowId is the SQLite rowid.</summary>
    Public Interface IVistaDBRow
        ReadOnly Property RowId As Long
    End Interface

    Public Interface IVistaDBIndexInformation
        ReadOnly Property Name As String
    End Interface

    Public Interface IVistaDBIndexCollection
        Inherits IEnumerable(Of IVistaDBIndexInformation)
    End Interface

    ''' <summary>A cursor over one table, in the order of ActiveIndex.</summary>
    Public Interface IVistaDBTable
        Inherits IDisposable
        Function [Get](ByVal columnName As String) As IVistaDBValue
        Function Find(ByVal keyEvaluationExpression As String, ByVal indexName As String, ByVal partialMatching As Boolean, ByVal softPosition As Boolean) As Boolean
        Function Find(ByVal keyEvaluationExpression As String, ByVal indexName As String) As Boolean
        Sub PutString(ByVal columnName As String, ByVal value As Object)
        Sub PutDouble(ByVal columnName As String, ByVal value As Object)
        Sub PutDateTime(ByVal columnName As String, ByVal value As Object)
        Sub PutInt64(ByVal columnName As String, ByVal value As Object)
        Sub PutBoolean(ByVal columnName As String, ByVal value As Object)
        Sub PutNull(ByVal columnName As String)
        Sub PutFromFile(ByVal columnName As String, ByVal fileName As String)
        Sub GetToFile(ByVal columnName As String, ByVal fileName As String)
        Sub Insert()
        Sub Post()
        Sub Delete()
        Sub Lock(ByVal rowId As Long)
        Sub Unlock(ByVal rowId As Long)
        ReadOnly Property CurrentRow As IVistaDBRow
        Sub First()
        Sub [Next]()
        Sub Last()
        Sub MoveBy(ByVal rowCount As Integer)
        ReadOnly Property EndOfTable As Boolean
        ReadOnly Property StartOfTable As Boolean
        Property ActiveIndex As String
        Sub SetFilter(ByVal expression As String, ByVal optimize As Boolean)
        Sub ResetFilter()
        ReadOnly Property RowCount As Long
        Sub CreateIndex(ByVal indexName As String, ByVal keyExpression As String, ByVal primary As Boolean, ByVal unique As Boolean)
        Sub DropIndex(ByVal indexName As String)
        ReadOnly Property RegularIndexes As IVistaDBIndexCollection
        Sub Close()
    End Interface

    Public Interface IVistaDBDatabase
        Inherits IDisposable
        Function OpenTable(ByVal tableName As String, ByVal exclusive As Boolean, ByVal [readOnly] As Boolean) As IVistaDBTable
        Function ContainsTable(ByVal tableName As String) As Boolean
        Sub ImportXml(ByVal fileName As String, ByVal mode As VistaDBXmlReadMode, ByVal importIdentity As Boolean)
        Sub ExportXml(ByVal fileName As String, ByVal mode As VistaDBXmlWriteMode)
        Sub ClearXmlTransferList()
        Sub AddToXmlTransferList(ByVal tableName As String)
        Sub Close()
    End Interface

    ''' <summary>What VistaDBEngine.Connections.OpenDDA returns.</summary>
    Public Interface IVistaDBDDA
        Function OpenDatabase(ByVal fileName As String, ByVal mode As VistaDBDatabaseOpenMode, ByVal encryptionKey As String) As IVistaDBDatabase
        Sub PackDatabase(ByVal fileName As String, ByVal encryptionKey As String, ByVal backup As Boolean, ByVal callback As Object)
    End Interface

End Namespace
