' Stand-in for the VistaDB storage engine: how a data file maps onto one SQLite database, shared by
' the DDA cursors (Dda.vb), the XML transfer (XmlTransfer.vb) and the ADO.NET provider (Provider.vb).
'
' Storage conventions (the data set's DDL in NEWSET.sql follows them):
' - One SQLite table per table, same table and column names. A column's declared type gives the
'   type of the value read back: CHAR(n)/NCHAR(n) -> String padded with blanks to n;
'   VARCHAR(n)/NVARCHAR(n)/TEXT/NTEXT -> String as stored (written values are cut to n);
'   DATETIME/DATE -> Date, stored as text yyyy-MM-dd (midnight) or yyyy-MM-dd HH:mm:ss;
'   BIT -> Boolean, stored 0/1; INT/BIGINT/SMALLINT/TINYINT -> Int64; FLOAT/REAL/MONEY/DECIMAL/
'   NUMERIC -> Double; IMAGE/BLOB/VARBINARY -> Byte(). A NULL reads back as DBNull (IsNull True).
' - String columns are declared COLLATE RTRIM, so trailing blanks never matter in =, ORDER BY,
'   indexes, SetFilter or Find. Strings are stored as written (not padded).
' - A VistaDB index is an SQLite index of the same name; the row id is SQLite's rowid.
' - Every handle opens the file in WAL mode and runs each statement to its end, so handles on one
'   file never lock each other out and each sees the others' writes.
' - Open handles and row locks are known within the process (Registry below): an exclusive open
'   fails with ErrorId 117 while another handle is open, a lock held by another handle with 164.

Imports System.IO
Imports System.Globalization
Imports Mono.Data.Sqlite
Imports VistaDB.Diagnostic

Namespace VistaDB

    Friend Enum ColKind
        Text
        FixedText
        DateTime
        Bool
        Int
        Real
        Blob
        Other
    End Enum

    Friend Class ColumnInfo
        Public Name As String
        Public DeclType As String
        Public Kind As ColKind
        Public Width As Integer
    End Class

    ''' <summary>What the process knows about one data file.</summary>
    Friend Class FileState
        ''' <summary>Raised by every write made through this process, so cursors know when to
        ''' re-read.</summary>
        Public Version As Long
        Public ReadOnly Holders As New List(Of Object)
        Public Exclusive As Boolean
        ''' <summary>"TABLE|rowid" -> the table handle holding the lock.</summary>
        Public ReadOnly Locks As New Dictionary(Of String, Object)
    End Class

    Friend Module Registry

        Private ReadOnly oStates As New Dictionary(Of String, FileState)

        ''' <summary>The file's full path: backslashes become the local separator, and a name
        ''' that differs from an existing file only in case is taken as that file.</summary>
        Public Function NormPath(ByVal cPath As String) As String
            Dim cFile As String = cPath.Trim
            If Path.DirectorySeparatorChar = "/"c Then cFile = cFile.Replace("\"c, "/"c)
            cFile = Path.GetFullPath(cFile)
            If Not File.Exists(cFile) Then
                Dim cDir As String = Path.GetDirectoryName(cFile)
                If Directory.Exists(cDir) Then
                    For Each cName As String In Directory.GetFiles(cDir)
                        If String.Equals(Path.GetFileName(cName), Path.GetFileName(cFile), StringComparison.OrdinalIgnoreCase) Then Return cName
                    Next
                End If
            End If
            Return cFile
        End Function

        Public Function State(ByVal cPath As String) As FileState
            SyncLock oStates
                Dim oState As FileState = Nothing
                If Not oStates.TryGetValue(cPath, oState) Then
                    oState = New FileState
                    oStates.Add(cPath, oState)
                End If
                Return oState
            End SyncLock
        End Function

        ''' <summary>Records an open handle; ErrorId 117 when either side wants the file alone.</summary>
        Public Sub Register(ByVal cPath As String, ByVal oHolder As Object, ByVal lExclusive As Boolean)
            Dim oState As FileState = State(cPath)
            SyncLock oState
                If oState.Holders.Count > 0 AndAlso (lExclusive OrElse oState.Exclusive) Then
                    Throw New VistaDBException(117, "Database " & cPath & " is already open" & If(oState.Exclusive, " exclusively", "") & ".")
                End If
                oState.Holders.Add(oHolder)
                oState.Exclusive = lExclusive
            End SyncLock
        End Sub

        Public Sub Unregister(ByVal cPath As String, ByVal oHolder As Object)
            Dim oState As FileState = State(cPath)
            SyncLock oState
                oState.Holders.Remove(oHolder)
                If oState.Holders.Count = 0 Then oState.Exclusive = False
            End SyncLock
        End Sub

        Public Sub Changed(ByVal cPath As String)
            Dim oState As FileState = State(cPath)
            SyncLock oState
                oState.Version += 1
            End SyncLock
        End Sub

    End Module

    Friend Module Sql

        ''' <summary>Opens an existing data file (SQLite never creates one here).</summary>
        Public Function OpenFile(ByVal cPath As String, ByVal lReadOnly As Boolean) As SqliteConnection
            If Not File.Exists(cPath) Then Throw New VistaDBException(0, "Database file not found: " & cPath)
            ' The driver sets the journal mode on every open; WAL lets readers and a writer share the file.
            Dim oConn As New SqliteConnection("Data Source=" & cPath & ";Version=3;Journal Mode=WAL;")
            Try
                oConn.Open()
                Exec(oConn, "PRAGMA busy_timeout=10000")
                If lReadOnly Then Exec(oConn, "PRAGMA query_only=1")
            Catch ex As SqliteException
                oConn.Dispose()
                Throw New VistaDBException(0, ex.Message, ex)
            End Try
            Return oConn
        End Function

        Public Function Q(ByVal cName As String) As String
            Return """" & cName.Replace("""", """""") & """"
        End Function

        Public Function Command(ByVal oConn As SqliteConnection, ByVal cSql As String, ByVal ParamArray aValues() As Object) As SqliteCommand
            Dim oCmd As New SqliteCommand(cSql, oConn)
            For i As Integer = 0 To aValues.Length - 1
                oCmd.Parameters.Add(New SqliteParameter("@p" & i, If(aValues(i), DBNull.Value)))
            Next
            Return oCmd
        End Function

        Public Function Exec(ByVal oConn As SqliteConnection, ByVal cSql As String, ByVal ParamArray aValues() As Object) As Integer
            Using oCmd As SqliteCommand = Command(oConn, cSql, aValues)
                Return oCmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function Scalar(ByVal oConn As SqliteConnection, ByVal cSql As String, ByVal ParamArray aValues() As Object) As Object
            Using oCmd As SqliteCommand = Command(oConn, cSql, aValues)
                Return oCmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>The table's name as stored, or Nothing (names match without regard to case).</summary>
        Public Function TableName(ByVal oConn As SqliteConnection, ByVal cName As String) As String
            Dim oName As Object = Scalar(oConn, "SELECT name FROM sqlite_master WHERE type = 'table' AND name = @p0 COLLATE NOCASE", cName.Trim)
            If oName Is Nothing OrElse IsDBNull(oName) Then Return Nothing
            Return CStr(oName)
        End Function

        Public Function Columns(ByVal oConn As SqliteConnection, ByVal cTable As String) As List(Of ColumnInfo)
            Dim oList As New List(Of ColumnInfo)
            Using oCmd As SqliteCommand = Command(oConn, "PRAGMA table_info(" & Q(cTable) & ")")
                Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                    While oRead.Read()
                        oList.Add(Describe(CStr(oRead("name")), If(IsDBNull(oRead("type")), "", CStr(oRead("type")))))
                    End While
                End Using
            End Using
            Return oList
        End Function

        Public Function Describe(ByVal cName As String, ByVal cDecl As String) As ColumnInfo
            Dim oCol As New ColumnInfo With {.Name = cName, .DeclType = cDecl, .Kind = ColKind.Other}
            Dim cUp As String = cDecl.ToUpperInvariant
            Dim nOpen As Integer = cUp.IndexOf("("c)
            If nOpen > 0 Then
                Dim cNum As String = cUp.Substring(nOpen + 1).Split(","c, ")"c)(0).Trim
                Integer.TryParse(cNum, oCol.Width)
            End If
            If cUp.StartsWith("CHAR") OrElse cUp.StartsWith("NCHAR") Then
                oCol.Kind = ColKind.FixedText
            ElseIf cUp.Contains("CHAR") OrElse cUp.Contains("TEXT") OrElse cUp.Contains("CLOB") Then
                oCol.Kind = ColKind.Text
            ElseIf cUp.Contains("DATE") OrElse cUp.Contains("TIME") Then
                oCol.Kind = ColKind.DateTime
            ElseIf cUp.StartsWith("BIT") OrElse cUp.StartsWith("BOOL") Then
                oCol.Kind = ColKind.Bool
            ElseIf cUp.Contains("INT") Then
                oCol.Kind = ColKind.Int
            ElseIf cUp.Contains("REAL") OrElse cUp.Contains("FLOA") OrElse cUp.Contains("DOUB") OrElse cUp.Contains("MONEY") OrElse cUp.Contains("DEC") OrElse cUp.Contains("NUM") Then
                oCol.Kind = ColKind.Real
            ElseIf cUp.Contains("BLOB") OrElse cUp.Contains("IMAGE") OrElse cUp.Contains("BINARY") Then
                oCol.Kind = ColKind.Blob
            End If
            If oCol.Kind <> ColKind.Text AndAlso oCol.Kind <> ColKind.FixedText Then oCol.Width = 0
            Return oCol
        End Function

        Public Function FormatDate(ByVal dValue As Date) As String
            If dValue.TimeOfDay = TimeSpan.Zero Then Return dValue.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Return dValue.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A value as it is stored in the column (Nothing and DBNull give NULL).</summary>
        Public Function ToStorage(ByVal oCol As ColumnInfo, ByVal oValue As Object) As Object
            If oValue Is Nothing OrElse IsDBNull(oValue) Then Return DBNull.Value
            Select Case oCol.Kind
                Case ColKind.Text, ColKind.FixedText
                    Dim cValue As String
                    If TypeOf oValue Is Date Then
                        cValue = FormatDate(CDate(oValue))
                    Else
                        cValue = CStr(oValue)
                    End If
                    If oCol.Width > 0 AndAlso cValue.Length > oCol.Width Then cValue = cValue.Substring(0, oCol.Width)
                    Return cValue
                Case ColKind.DateTime
                    Return FormatDate(CDate(oValue))
                Case ColKind.Bool
                    Return If(CBool(oValue), 1L, 0L)
                Case ColKind.Int
                    Return CLng(oValue)
                Case ColKind.Real
                    Return CDbl(oValue)
                Case Else
                    Return oValue
            End Select
        End Function

        ''' <summary>A stored (raw) value typed by its column; NULL gives DBNull.</summary>
        Public Function FromStorage(ByVal oCol As ColumnInfo, ByVal oRaw As Object) As Object
            If oRaw Is Nothing OrElse IsDBNull(oRaw) Then Return DBNull.Value
            Try
                Select Case oCol.Kind
                    Case ColKind.FixedText
                        Dim cValue As String = RawText(oRaw)
                        Return If(cValue.Length < oCol.Width, cValue.PadRight(oCol.Width), cValue)
                    Case ColKind.Text
                        Return RawText(oRaw)
                    Case ColKind.DateTime
                        If TypeOf oRaw Is String Then
                            Return Date.Parse(CStr(oRaw), CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces)
                        End If
                        Return CDate(oRaw)
                    Case ColKind.Bool
                        If TypeOf oRaw Is String Then Return CStr(oRaw).Trim.ToUpperInvariant = "TRUE" OrElse CStr(oRaw).Trim = "1"
                        Return CDbl(oRaw) <> 0
                    Case ColKind.Int
                        Return Convert.ToInt64(oRaw, CultureInfo.InvariantCulture)
                    Case ColKind.Real
                        Return Convert.ToDouble(oRaw, CultureInfo.InvariantCulture)
                End Select
            Catch ex As FormatException
            Catch ex As InvalidCastException
            End Try
            Return oRaw
        End Function

        Private Function RawText(ByVal oRaw As Object) As String
            If TypeOf oRaw Is Double Then Return CDbl(oRaw).ToString(CultureInfo.InvariantCulture)
            If TypeOf oRaw Is Byte() Then Return Text.Encoding.UTF8.GetString(CType(oRaw, Byte()))
            Return Convert.ToString(oRaw, CultureInfo.InvariantCulture)
        End Function

    End Module

End Namespace
