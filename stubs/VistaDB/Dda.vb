' Stand-in for VistaDB's DDA engine (VistaDBEngine.Connections.OpenDDA, databases and table
' cursors) on SQLite; the storage conventions are at the top of Storage.vb.
'
' A table handle is a cursor over the rows of one table that pass its filter, in the order of its
' ActiveIndex (index columns, then rowid; no index: rowid order). The ordered rowid list is read
' when first needed and read again after any write made in this process (or, at First/Last/Find,
' by another process). Field values of the current row are read once per row and write.

Imports System.IO
Imports Mono.Data.Sqlite
Imports VistaDB.Diagnostic

Namespace VistaDB.DDA

    ''' <summary>
    ''' Exposes the DDA interfaces over SQLite: VistaDBEngine.Connections returns one shared
    ''' EngineConnections, whose OpenDDA makes a new DdaEngine on each call, and that engine's
    ''' OpenDatabase opens a DdaDatabase holding one SQLite connection. The database hands out
    ''' DdaTable cursors and keeps them in a list, so its Close can close them before the connection
    ''' goes. It also records data_version, so tables can tell when another connection has
    ''' committed. Each table takes the state that State returns for the file path, reads and
    ''' changes its Locks map under SyncLock, and calls Changed after every write. Before reusing
    ''' its row list or its cached row, a table compares that state's Version and the database's
    ''' data_version.
    ''' </summary>
    Public NotInheritable Class VistaDBEngine

        Private Shared ReadOnly oConnections As New EngineConnections

        Private Sub New()
        End Sub

        Public Shared ReadOnly Property Connections As EngineConnections
            Get
                Return oConnections
            End Get
        End Property

    End Class

    Public NotInheritable Class EngineConnections

        Friend Sub New()
        End Sub

        Public Function OpenDDA() As IVistaDBDDA
            Return New DdaEngine
        End Function

        ''' <summary>Releases pooled engine connections. None are pooled here: every handle owns
        ''' its SQLite connection and frees it on Close.</summary>
        Public Sub Clear()
        End Sub

    End Class

    Friend Class DdaEngine
        Implements IVistaDBDDA

        ''' <summary>
        ''' The encryption key is never used: the file is opened unencrypted whatever key is passed.
        ''' VistaDB, by contrast, uses the key to encrypt and decrypt the database.
        ''' </summary>
        Public Function OpenDatabase(ByVal fileName As String, ByVal mode As VistaDBDatabaseOpenMode, ByVal encryptionKey As String) As IVistaDBDatabase Implements IVistaDBDDA.OpenDatabase
            Return New DdaDatabase(NormPath(fileName), mode)
        End Function

        ''' <summary>Rebuilds the file compactly (SQLite VACUUM); the file must not be open.</summary>
        Public Sub PackDatabase(ByVal fileName As String, ByVal encryptionKey As String, ByVal backup As Boolean, ByVal callback As Object) Implements IVistaDBDDA.PackDatabase
            Dim cPath As String = NormPath(fileName)
            Dim oHolder As New Object
            Register(cPath, oHolder, True)
            Try
                Using oConn As SqliteConnection = OpenFile(cPath, False)
                    Exec(oConn, "VACUUM")
                End Using
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message, ex)
            Finally
                Unregister(cPath, oHolder)
            End Try
        End Sub

    End Class

    Friend Class DdaDatabase
        Implements IVistaDBDatabase

        Friend ReadOnly FilePath As String
        Friend Conn As SqliteConnection
        ''' <summary>SQLite's data_version when last asked: it changes when another connection
        ''' commits.</summary>
        Friend DataVersion As Long
        Private ReadOnly oTables As New List(Of DdaTable)
        Friend ReadOnly TransferList As New List(Of String)

        Friend Sub New(ByVal cPath As String, ByVal nMode As VistaDBDatabaseOpenMode)
            FilePath = cPath
            Register(cPath, Me, nMode = VistaDBDatabaseOpenMode.ExclusiveReadWrite)
            Try
                Conn = OpenFile(cPath, nMode = VistaDBDatabaseOpenMode.NonexclusiveReadOnly)
            Catch
                Unregister(cPath, Me)
                Throw
            End Try
            CheckExternal()
        End Sub

        Friend Sub CheckExternal()
            DataVersion = CLng(Scalar(Conn, "PRAGMA data_version"))
        End Sub

        Private Sub EnsureOpen()
            If Conn Is Nothing Then Throw New VistaDBException(0, "Database " & FilePath & " is closed.")
        End Sub

        Public Function OpenTable(ByVal tableName As String, ByVal exclusive As Boolean, ByVal [readOnly] As Boolean) As IVistaDBTable Implements IVistaDBDatabase.OpenTable
            ' The exclusive and readOnly flags are ignored here. A table opened read-only still
            ' accepts Put, Post and Delete, and an exclusive open does not keep other handles out.
            ' VistaDB enforces both flags.
            EnsureOpen()
            Dim cName As String = Sql.TableName(Conn, tableName)
            If cName Is Nothing Then Throw New VistaDBException(0, "Table " & tableName & " not found in " & FilePath & ".")
            Dim oTable As New DdaTable(Me, cName)
            oTables.Add(oTable)
            Return oTable
        End Function

        Friend Sub Forget(ByVal oTable As DdaTable)
            oTables.Remove(oTable)
        End Sub

        Public Function ContainsTable(ByVal tableName As String) As Boolean Implements IVistaDBDatabase.ContainsTable
            EnsureOpen()
            Return Sql.TableName(Conn, tableName) IsNot Nothing
        End Function

        Public Sub ImportXml(ByVal fileName As String, ByVal mode As VistaDBXmlReadMode, ByVal importIdentity As Boolean) Implements IVistaDBDatabase.ImportXml
            EnsureOpen()
            XmlTransfer.Import(Me, NormPath(fileName), mode)
        End Sub

        Public Sub ExportXml(ByVal fileName As String, ByVal mode As VistaDBXmlWriteMode) Implements IVistaDBDatabase.ExportXml
            EnsureOpen()
            XmlTransfer.Export(Me, NormPath(fileName))
        End Sub

        Public Sub ClearXmlTransferList() Implements IVistaDBDatabase.ClearXmlTransferList
            TransferList.Clear()
        End Sub

        Public Sub AddToXmlTransferList(ByVal tableName As String) Implements IVistaDBDatabase.AddToXmlTransferList
            TransferList.Add(tableName)
        End Sub

        ''' <summary>Closes the tables still open on it, then the file. A second Close does nothing.</summary>
        Public Sub Close() Implements IVistaDBDatabase.Close
            If Conn Is Nothing Then Return
            For Each oTable As DdaTable In oTables.ToList
                oTable.Close()
            Next
            Conn.Dispose()
            Conn = Nothing
            Unregister(FilePath, Me)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

    Friend Class FieldValue
        Implements IVistaDBValue

        Private ReadOnly oValue As Object

        Friend Sub New(ByVal oTyped As Object)
            oValue = oTyped
        End Sub

        Public ReadOnly Property Value As Object Implements IVistaDBValue.Value
            Get
                Return oValue
            End Get
        End Property

        Public ReadOnly Property IsNull As Boolean Implements IVistaDBValue.IsNull
            Get
                Return IsDBNull(oValue)
            End Get
        End Property

    End Class

    Friend Class RowRef
        Implements IVistaDBRow

        Private ReadOnly nId As Long

        Friend Sub New(ByVal nRowId As Long)
            nId = nRowId
        End Sub

        Public ReadOnly Property RowId As Long Implements IVistaDBRow.RowId
            Get
                Return nId
            End Get
        End Property

    End Class

    Friend Class IndexInfo
        Implements IVistaDBIndexInformation

        Private ReadOnly cName As String

        Friend Sub New(ByVal cIndex As String)
            cName = cIndex
        End Sub

        Public ReadOnly Property Name As String Implements IVistaDBIndexInformation.Name
            Get
                Return cName
            End Get
        End Property

    End Class

    ''' <summary>A snapshot of the table's indexes, so dropping them while it is walked is safe.</summary>
    Friend Class IndexList
        Inherits List(Of IVistaDBIndexInformation)
        Implements IVistaDBIndexCollection
    End Class

    Friend Class DdaTable
        Implements IVistaDBTable

        Private oDb As DdaDatabase
        Private ReadOnly cTable As String
        Private ReadOnly oState As FileState
        Private ReadOnly oCols As New Dictionary(Of String, ColumnInfo)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly cSelect As String
        Private oIndexes As Dictionary(Of String, List(Of String))

        Private cIndex As String
        Private cFilter As String

        ' The ordered rowids and the versions they were read at.
        Private oRows As List(Of Long)
        Private nListVer As Long
        Private nListDv As Long

        ' The cursor: current rowid (0: none), its position hint in oRows, and the ends.
        Private nCur As Long
        Private nPos As Integer
        Private lEof As Boolean
        Private lBof As Boolean
        Private lNeedFirst As Boolean = True

        ' Values written and not yet posted; lInsert: they make a new row.
        Private ReadOnly oBuffer As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private lInsert As Boolean

        ' The current row's stored values and the versions they were read at.
        Private oCache As Dictionary(Of String, Object)
        Private nCacheRow As Long
        Private nCacheVer As Long
        Private nCacheDv As Long

        Friend Sub New(ByVal oDatabase As DdaDatabase, ByVal cName As String)
            oDb = oDatabase
            cTable = cName
            oState = State(oDb.FilePath)
            Dim oSel As New List(Of String)
            For Each oCol As ColumnInfo In Sql.Columns(oDb.Conn, cName)
                oCols(oCol.Name) = oCol
                ' Unary + hands back the stored value without the driver's own conversion.
                oSel.Add("+" & Q(oCol.Name))
            Next
            cSelect = "SELECT " & String.Join(", ", oSel) & " FROM " & Q(cName) & " WHERE rowid = @p0"
        End Sub

#Region "Helpers"

        Private Function Conn() As SqliteConnection
            If oDb Is Nothing OrElse oDb.Conn Is Nothing Then Throw New VistaDBException(0, "Table " & cTable & " is closed.")
            Return oDb.Conn
        End Function

        Private Function Run(ByVal cSql As String, ByVal ParamArray aValues() As Object) As Integer
            Try
                Return Exec(Conn(), cSql, aValues)
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message & " (" & cTable & ")", ex)
            End Try
        End Function

        Private Function Column(ByVal cName As String) As ColumnInfo
            Dim oCol As ColumnInfo = Nothing
            If Not oCols.TryGetValue(cName.Trim, oCol) Then Throw New VistaDBException(0, "Column " & cName & " not found in table " & cTable & ".")
            Return oCol
        End Function

        ''' <summary>Index name -> its columns in order (names match without regard to case).</summary>
        Private Function Indexes() As Dictionary(Of String, List(Of String))
            If oIndexes Is Nothing Then
                Dim oList As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
                Dim oNames As New List(Of String)
                Using oCmd As SqliteCommand = Command(Conn(), "PRAGMA index_list(" & Q(cTable) & ")")
                    Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                        While oRead.Read()
                            oNames.Add(CStr(oRead("name")))
                        End While
                    End Using
                End Using
                For Each cName As String In oNames
                    Dim oKeys As New SortedList(Of Long, String)
                    Using oCmd As SqliteCommand = Command(Conn(), "PRAGMA index_info(" & Q(cName) & ")")
                        Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                            While oRead.Read()
                                oKeys.Add(CLng(oRead("seqno")), CStr(oRead("name")))
                            End While
                        End Using
                    End Using
                    oList(cName) = oKeys.Values.ToList
                Next
                oIndexes = oList
            End If
            Return oIndexes
        End Function

        Private Function OrderBy(ByVal oKeys As List(Of String)) As String
            Dim oParts As New List(Of String)
            If oKeys IsNot Nothing Then
                For Each cKey As String In oKeys
                    oParts.Add(Q(cKey))
                Next
            End If
            oParts.Add("rowid")
            Return " ORDER BY " & String.Join(", ", oParts)
        End Function

        Private Function ActiveKeys() As List(Of String)
            If String.IsNullOrEmpty(cIndex) Then Return Nothing
            Dim oKeys As List(Of String) = Nothing
            Indexes.TryGetValue(cIndex, oKeys)
            Return oKeys
        End Function

        Private Function WhereFilter() As String
            If cFilter Is Nothing Then Return ""
            Return " WHERE (" & cFilter & ")"
        End Function

        ''' <summary>Reads the ordered rowids again when a write was made since.</summary>
        Private Sub EnsureList()
            Dim nVer As Long = oState.Version
            If oRows IsNot Nothing AndAlso nListVer = nVer AndAlso nListDv = oDb.DataVersion Then Return
            Dim oList As New List(Of Long)
            Try
                Using oCmd As SqliteCommand = Command(Conn(), "SELECT rowid FROM " & Q(cTable) & WhereFilter() & OrderBy(ActiveKeys))
                    Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                        While oRead.Read()
                            oList.Add(oRead.GetInt64(0))
                        End While
                    End Using
                End Using
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message & " (" & cTable & ")", ex)
            End Try
            oRows = oList
            nListVer = nVer
            nListDv = oDb.DataVersion
        End Sub

        ''' <summary>Finds the current row in oRows (nPos); False when it is no longer there.</summary>
        Private Function Locate() As Boolean
            If nPos >= 0 AndAlso nPos < oRows.Count AndAlso oRows(nPos) = nCur Then Return True
            Dim i As Integer = oRows.IndexOf(nCur)
            If i < 0 Then Return False
            nPos = i
            Return True
        End Function

        Private Sub Positioned()
            If lNeedFirst Then First()
        End Sub

        Private Sub SetRow(ByVal nNew As Integer)
            lNeedFirst = False
            If nNew < 0 Then
                nPos = -1
                nCur = 0
                lBof = True
                lEof = oRows.Count = 0
            ElseIf nNew >= oRows.Count Then
                nPos = oRows.Count
                nCur = 0
                lEof = True
                lBof = oRows.Count = 0
            Else
                nPos = nNew
                nCur = oRows(nNew)
                lEof = False
                lBof = False
            End If
        End Sub

        ''' <summary>Pending changes are posted before the cursor moves.</summary>
        Private Sub AutoPost()
            If lInsert OrElse oBuffer.Count > 0 Then Post()
        End Sub

        Private Function Stored(ByVal oCol As ColumnInfo) As Object
            If lInsert OrElse oBuffer.ContainsKey(oCol.Name) Then
                Dim oValue As Object = Nothing
                If oBuffer.TryGetValue(oCol.Name, oValue) Then Return oValue
                Return DBNull.Value
            End If
            Positioned()
            If nCur = 0 Then Return DBNull.Value
            If oCache Is Nothing OrElse nCacheRow <> nCur OrElse nCacheVer <> oState.Version OrElse nCacheDv <> oDb.DataVersion Then
                Dim oRow As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                Using oCmd As SqliteCommand = Command(Conn(), cSelect, nCur)
                    Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                        If oRead.Read() Then
                            Dim i As Integer = 0
                            For Each cName As String In oCols.Keys
                                oRow(cName) = oRead.GetValue(i)
                                i += 1
                            Next
                        End If
                    End Using
                End Using
                oCache = oRow
                nCacheRow = nCur
                nCacheVer = oState.Version
                nCacheDv = oDb.DataVersion
            End If
            Dim oRaw As Object = Nothing
            If oCache.TryGetValue(oCol.Name, oRaw) Then Return oRaw
            Return DBNull.Value
        End Function

        Private Sub Put(ByVal cName As String, ByVal oValue As Object)
            Dim oCol As ColumnInfo = Column(cName)
            If Not lInsert Then
                Positioned()
                If nCur = 0 Then Throw New VistaDBException(0, "No current row in table " & cTable & ".")
            End If
            oBuffer(oCol.Name) = ToStorage(oCol, oValue)
        End Sub

#End Region

#Region "Values"

        ''' <summary>The current row's value, typed by the column; at either end of the table (or
        ''' on a row just inserted) an unset column reads as null.</summary>
        Public Function [Get](ByVal columnName As String) As IVistaDBValue Implements IVistaDBTable.Get
            Dim oCol As ColumnInfo = Column(columnName)
            Return New FieldValue(FromStorage(oCol, Stored(oCol)))
        End Function

        Public Sub PutString(ByVal columnName As String, ByVal value As Object) Implements IVistaDBTable.PutString
            Put(columnName, value)
        End Sub

        Public Sub PutDouble(ByVal columnName As String, ByVal value As Object) Implements IVistaDBTable.PutDouble
            Put(columnName, value)
        End Sub

        Public Sub PutDateTime(ByVal columnName As String, ByVal value As Object) Implements IVistaDBTable.PutDateTime
            Put(columnName, value)
        End Sub

        Public Sub PutInt64(ByVal columnName As String, ByVal value As Object) Implements IVistaDBTable.PutInt64
            Put(columnName, value)
        End Sub

        Public Sub PutBoolean(ByVal columnName As String, ByVal value As Object) Implements IVistaDBTable.PutBoolean
            Put(columnName, value)
        End Sub

        Public Sub PutNull(ByVal columnName As String) Implements IVistaDBTable.PutNull
            Put(columnName, Nothing)
        End Sub

        Public Sub PutFromFile(ByVal columnName As String, ByVal fileName As String) Implements IVistaDBTable.PutFromFile
            Put(columnName, File.ReadAllBytes(NormPath(fileName)))
        End Sub

        ''' <summary>Writes the column's bytes to the file; a null column writes no file.</summary>
        Public Sub GetToFile(ByVal columnName As String, ByVal fileName As String) Implements IVistaDBTable.GetToFile
            Dim oValue As Object = [Get](columnName).Value
            If IsDBNull(oValue) Then Return
            Dim aBytes As Byte() = TryCast(oValue, Byte())
            If aBytes Is Nothing Then aBytes = Text.Encoding.UTF8.GetBytes(CStr(oValue))
            File.WriteAllBytes(NormPath(fileName), aBytes)
        End Sub

#End Region

#Region "Rows"

        Public Sub Insert() Implements IVistaDBTable.Insert
            AutoPost()
            lInsert = True
            oBuffer.Clear()
        End Sub

        ''' <summary>Writes the pending row; after an Insert the cursor is on the new row.</summary>
        Public Sub Post() Implements IVistaDBTable.Post
            ' The pending values are taken first, so a failed write is not tried again.
            Dim oNames As New List(Of String)(oBuffer.Keys)
            Dim oValues As New List(Of Object)(oBuffer.Values)
            Dim lNew As Boolean = lInsert
            oBuffer.Clear()
            lInsert = False
            If lNew Then
                If oNames.Count = 0 Then
                    Run("INSERT INTO " & Q(cTable) & " DEFAULT VALUES")
                Else
                    Run("INSERT INTO " & Q(cTable) & " (" & String.Join(", ", oNames.Select(Function(c) Q(c))) & ") VALUES (" &
                        String.Join(", ", Enumerable.Range(0, oNames.Count).Select(Function(i) "@p" & i)) & ")", oValues.ToArray)
                End If
                nCur = CLng(Scalar(Conn(), "SELECT last_insert_rowid()"))
                lEof = False
                lBof = False
                lNeedFirst = False
                Changed(oDb.FilePath)
            ElseIf oNames.Count > 0 AndAlso nCur <> 0 Then
                oValues.Add(nCur)
                Run("UPDATE " & Q(cTable) & " SET " & String.Join(", ", Enumerable.Range(0, oNames.Count).Select(Function(i) Q(oNames(i)) & " = @p" & i)) &
                    " WHERE rowid = @p" & oNames.Count, oValues.ToArray)
                Changed(oDb.FilePath)
            End If
        End Sub

        ''' <summary>Deletes the current row; the cursor moves to the row after it.</summary>
        Public Sub Delete() Implements IVistaDBTable.Delete
            oBuffer.Clear()
            If lInsert Then
                lInsert = False
                Return
            End If
            Positioned()
            If nCur = 0 Then Return
            EnsureList()
            Dim lFound As Boolean = Locate()
            Run("DELETE FROM " & Q(cTable) & " WHERE rowid = @p0", nCur)
            SyncLock oState
                oState.Locks.Remove(cTable & "|" & nCur)
            End SyncLock
            Changed(oDb.FilePath)
            If lFound Then
                oRows.RemoveAt(nPos)
                nListVer = oState.Version
                SetRow(nPos)
            Else
                oRows = Nothing
                nCur = 0
                lEof = True
            End If
        End Sub

        ''' <summary>Locks a row for this handle; ErrorId 164 when another handle holds it.</summary>
        Public Sub Lock(ByVal rowId As Long) Implements IVistaDBTable.Lock
            If rowId = 0 Then Return
            Dim cKey As String = cTable & "|" & rowId
            SyncLock oState
                Dim oHolder As Object = Nothing
                If oState.Locks.TryGetValue(cKey, oHolder) AndAlso oHolder IsNot Me Then
                    Throw New VistaDBException(164, "Row " & rowId & " of table " & cTable & " is locked by another user.")
                End If
                oState.Locks(cKey) = Me
            End SyncLock
        End Sub

        ''' <summary>Releases this handle's lock on the row; nothing happens when it holds none.</summary>
        Public Sub Unlock(ByVal rowId As Long) Implements IVistaDBTable.Unlock
            Dim cKey As String = cTable & "|" & rowId
            SyncLock oState
                Dim oHolder As Object = Nothing
                If oState.Locks.TryGetValue(cKey, oHolder) AndAlso oHolder Is Me Then oState.Locks.Remove(cKey)
            End SyncLock
        End Sub

        Public ReadOnly Property CurrentRow As IVistaDBRow Implements IVistaDBTable.CurrentRow
            Get
                If lInsert Then Return New RowRef(0)
                Positioned()
                Return New RowRef(nCur)
            End Get
        End Property

        Public ReadOnly Property RowCount As Long Implements IVistaDBTable.RowCount
            Get
                Return CLng(Scalar(Conn(), "SELECT COUNT(*) FROM " & Q(cTable)))
            End Get
        End Property

#End Region

#Region "Moving"

        Public Sub First() Implements IVistaDBTable.First
            AutoPost()
            oDb.CheckExternal()
            EnsureList()
            SetRow(If(oRows.Count = 0, oRows.Count, 0))
        End Sub

        Public Sub Last() Implements IVistaDBTable.Last
            AutoPost()
            oDb.CheckExternal()
            EnsureList()
            SetRow(oRows.Count - 1)
        End Sub

        Public Sub [Next]() Implements IVistaDBTable.Next
            MoveBy(1)
        End Sub

        ''' <summary>Steps one row at a time: past the last row EndOfTable is True and -1 comes back
        ''' to it; before the first StartOfTable is True and +1 comes back to it.</summary>
        Public Sub MoveBy(ByVal rowCount As Integer) Implements IVistaDBTable.MoveBy
            AutoPost()
            Positioned()
            For i As Integer = 1 To Math.Abs(rowCount)
                EnsureList()
                If rowCount > 0 Then
                    If lEof Then Exit For
                    If lBof Then
                        SetRow(0)
                    ElseIf Locate() Then
                        SetRow(nPos + 1)
                    Else
                        ' The row went away: the one now in its place is the next.
                        SetRow(Math.Max(nPos, 0))
                    End If
                Else
                    If lBof Then Exit For
                    If lEof Then
                        SetRow(oRows.Count - 1)
                    Else
                        Locate()
                        SetRow(nPos - 1)
                    End If
                End If
            Next
        End Sub

        Public ReadOnly Property EndOfTable As Boolean Implements IVistaDBTable.EndOfTable
            Get
                Positioned()
                Return lEof
            End Get
        End Property

        Public ReadOnly Property StartOfTable As Boolean Implements IVistaDBTable.StartOfTable
            Get
                Positioned()
                Return lBof
            End Get
        End Property

        ''' <summary>The order of the cursor; changing it keeps the current row. A name that is no
        ''' index of this table leaves the order as it was.</summary>
        Public Property ActiveIndex As String Implements IVistaDBTable.ActiveIndex
            Get
                Return cIndex
            End Get
            Set(ByVal value As String)
                Dim cNew As String = If(value, "").Trim
                If cNew.Length > 0 AndAlso Not Indexes.ContainsKey(cNew) Then Return
                If String.Equals(cNew, If(cIndex, ""), StringComparison.OrdinalIgnoreCase) Then Return
                cIndex = If(cNew.Length = 0, Nothing, cNew)
                oRows = Nothing
            End Set
        End Property

        ''' <summary>Limits the rows the cursor and Find see to those matching an SQL condition over
        ''' the table's columns, until ResetFilter.</summary>
        Public Sub SetFilter(ByVal expression As String, ByVal optimize As Boolean) Implements IVistaDBTable.SetFilter
            AutoPost()
            Dim cNew As String = If(expression, "").Trim
            If cNew.Length = 0 Then
                ResetFilter()
                Return
            End If
            Try
                Scalar(Conn(), "SELECT 1 FROM " & Q(cTable) & " WHERE (" & cNew & ") LIMIT 0")
            Catch ex As SqliteException
                Throw New VistaDBException(0, "Bad filter expression: " & cNew & ": " & ex.Message, ex)
            End Try
            cFilter = cNew
            oRows = Nothing
        End Sub

        Public Sub ResetFilter() Implements IVistaDBTable.ResetFilter
            AutoPost()
            cFilter = Nothing
            oRows = Nothing
        End Sub

        Public Function Find(ByVal keyEvaluationExpression As String, ByVal indexName As String) As Boolean Implements IVistaDBTable.Find
            Return Find(keyEvaluationExpression, indexName, False, False)
        End Function

        ''' <summary>Seeks the first row, in the order of indexName, whose leading index columns
        ''' equal the key "COL:value;COL2:'text'" (trailing blanks ignored) among the rows the
        ''' filter lets through. On success the cursor is on that row and walks in that index's
        ''' order; on failure it stays where it was.</summary>
        Public Function Find(ByVal keyEvaluationExpression As String, ByVal indexName As String, ByVal partialMatching As Boolean, ByVal softPosition As Boolean) As Boolean Implements IVistaDBTable.Find
            ' partialMatching and softPosition are ignored. A key must match the row exactly, and
            ' a miss leaves the cursor where it was. In VistaDB, these flags allow a match on a
            ' leading part of the key and place the cursor on the nearest row when the search
            ' fails.
            AutoPost()
            oDb.CheckExternal()
            Dim oKeys As List(Of String) = Nothing
            Dim cName As String = If(indexName, "").Trim
            Dim lIndex As Boolean = Indexes.TryGetValue(cName, oKeys)
            Dim oConds As New List(Of String)
            Dim oValues As New List(Of Object)
            Dim oKeyCols As New List(Of String)
            If cFilter IsNot Nothing Then oConds.Add("(" & cFilter & ")")
            For Each oPart As KeyValuePair(Of String, String) In ParseKey(keyEvaluationExpression)
                Dim oCol As ColumnInfo = Column(oPart.Key)
                oKeyCols.Add(oCol.Name)
                oConds.Add(Q(oCol.Name) & " = @p" & oValues.Count)
                oValues.Add(KeyValue(oCol, oPart.Value))
            Next
            ' An index this table lacks is sought in the order of the key's columns.
            If Not lIndex Then oKeys = oKeyCols
            Dim cSql As String = "SELECT rowid FROM " & Q(cTable) & If(oConds.Count > 0, " WHERE " & String.Join(" AND ", oConds), "") & OrderBy(oKeys) & " LIMIT 1"
            Dim oFound As Object
            Try
                oFound = Scalar(Conn(), cSql, oValues.ToArray)
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message & " (" & cTable & ")", ex)
            End Try
            If oFound Is Nothing OrElse IsDBNull(oFound) Then Return False
            If lIndex Then ActiveIndex = cName
            nCur = CLng(oFound)
            lEof = False
            lBof = False
            lNeedFirst = False
            Return True
        End Function

        ''' <summary>Splits "COL:value;COL2:'it''s'" into column/value pairs; a quoted value keeps
        ''' its quotes here. A quote inside a quoted value is doubled, or stands alone when it is
        ''' not followed by ";" or the end.</summary>
        Private Shared Function ParseKey(ByVal cKey As String) As List(Of KeyValuePair(Of String, String))
            Dim oList As New List(Of KeyValuePair(Of String, String))
            Dim i As Integer = 0
            Dim cText As String = If(cKey, "")
            While i < cText.Length
                Dim nColon As Integer = cText.IndexOf(":"c, i)
                If nColon < 0 Then Exit While
                Dim cCol As String = cText.Substring(i, nColon - i).Trim
                Dim j As Integer = nColon + 1
                While j < cText.Length AndAlso cText(j) = " "c
                    j += 1
                End While
                Dim nEnd As Integer
                If j < cText.Length AndAlso cText(j) = "'"c Then
                    nEnd = j + 1
                    While nEnd < cText.Length
                        If cText(nEnd) = "'"c Then
                            If nEnd + 1 < cText.Length AndAlso cText(nEnd + 1) = "'"c Then
                                nEnd += 2
                                Continue While
                            End If
                            Dim cRest As String = cText.Substring(nEnd + 1).TrimStart
                            If cRest.Length = 0 OrElse cRest.StartsWith(";") Then Exit While
                        End If
                        nEnd += 1
                    End While
                    nEnd = Math.Min(nEnd + 1, cText.Length)
                    While nEnd < cText.Length AndAlso cText(nEnd) <> ";"c
                        nEnd += 1
                    End While
                Else
                    nEnd = cText.IndexOf(";"c, j)
                    If nEnd < 0 Then nEnd = cText.Length
                End If
                If cCol.Length > 0 Then oList.Add(New KeyValuePair(Of String, String)(cCol, cText.Substring(j, nEnd - j).Trim))
                i = nEnd + 1
            End While
            Return oList
        End Function

        ''' <summary>A key value as stored in the column: quotes removed ('' -> '), numbers parsed.</summary>
        Private Shared Function KeyValue(ByVal oCol As ColumnInfo, ByVal cValue As String) As Object
            Dim lQuoted As Boolean = cValue.Length >= 2 AndAlso cValue.StartsWith("'") AndAlso cValue.EndsWith("'")
            If lQuoted Then cValue = cValue.Substring(1, cValue.Length - 2).Replace("''", "'")
            Select Case oCol.Kind
                Case ColKind.Text, ColKind.FixedText
                    Return cValue
                Case ColKind.Int, ColKind.Real
                    Dim nValue As Double
                    If Double.TryParse(cValue.Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, nValue) OrElse Double.TryParse(cValue.Trim, nValue) Then
                        If oCol.Kind = ColKind.Int AndAlso nValue = Math.Floor(nValue) AndAlso Math.Abs(nValue) < 9.0E+18 Then Return CLng(nValue)
                        Return nValue
                    End If
                    Return cValue
                Case ColKind.Bool
                    Return If(cValue.Trim.ToUpperInvariant = "TRUE" OrElse cValue.Trim = "1", 1L, 0L)
                Case ColKind.DateTime
                    Dim dValue As Date
                    If Date.TryParse(cValue, dValue) Then Return FormatDate(dValue)
                    Return cValue
                Case Else
                    Return cValue
            End Select
        End Function

#End Region

#Region "Indexes"

        Public Sub CreateIndex(ByVal indexName As String, ByVal keyExpression As String, ByVal primary As Boolean, ByVal unique As Boolean) Implements IVistaDBTable.CreateIndex
            Dim oKeys As New List(Of String)
            For Each cKey As String In keyExpression.Split(";"c)
                If cKey.Trim.Length > 0 Then oKeys.Add(Q(Column(cKey.Trim).Name))
            Next
            Run("CREATE " & If(unique OrElse primary, "UNIQUE ", "") & "INDEX " & Q(indexName.Trim) & " ON " & Q(cTable) & " (" & String.Join(", ", oKeys) & ")")
            oIndexes = Nothing
        End Sub

        Public Sub DropIndex(ByVal indexName As String) Implements IVistaDBTable.DropIndex
            Run("DROP INDEX " & Q(indexName.Trim))
            oIndexes = Nothing
            If String.Equals(cIndex, indexName.Trim, StringComparison.OrdinalIgnoreCase) Then
                cIndex = Nothing
                oRows = Nothing
            End If
        End Sub

        ''' <summary>The indexes made by CreateIndex (not SQLite's own automatic ones).</summary>
        Public ReadOnly Property RegularIndexes As IVistaDBIndexCollection Implements IVistaDBTable.RegularIndexes
            Get
                Dim oList As New IndexList
                Using oCmd As SqliteCommand = Command(Conn(), "PRAGMA index_list(" & Q(cTable) & ")")
                    Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                        While oRead.Read()
                            If CStr(oRead("origin")) = "c" Then oList.Add(New IndexInfo(CStr(oRead("name"))))
                        End While
                    End Using
                End Using
                Return oList
            End Get
        End Property

#End Region

        ''' <summary>Posts pending changes and releases this handle's locks; a second Close does
        ''' nothing.</summary>
        Public Sub Close() Implements IVistaDBTable.Close
            If oDb Is Nothing Then Return
            If oDb.Conn IsNot Nothing Then AutoPost()
            SyncLock oState
                For Each cKey As String In oState.Locks.Where(Function(o) o.Value Is Me).Select(Function(o) o.Key).ToList
                    oState.Locks.Remove(cKey)
                Next
            End SyncLock
            oDb.Forget(Me)
            oDb = Nothing
            oRows = Nothing
            oCache = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

    End Class

End Namespace
