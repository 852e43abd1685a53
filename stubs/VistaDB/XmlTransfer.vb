' Stand-in for VistaDB's XML import and export (IVistaDBDatabase.ImportXml/ExportXml and the XML
' transfer list), in this stand-in's own plain XML format:
'
'   <?xml version="1.0" encoding="utf-8"?>
'   <Database>
'     <Table Name="ADDR">
'       <Column Name="LDID" Type="BIGINT" />
'       <Column Name="NAME" Type="CHAR(50)" />
'       <Index Name="ADDR_NAME" Columns="NAME" />
'       <Row>
'         <LDID>1</LDID>
'         <NAME>A NAME</NAME>
'       </Row>
'     </Table>
'   </Database>
'
' - One <Table> per table. <Column>: name and declared type (the types of Storage.vb; string
'   columns get COLLATE RTRIM when a table is created). <Index>: name and columns ("A;B").
' - <Row>: one element per column that is not null, named after the column; its text is the stored
'   value: strings as written (blanks kept), dates yyyy-MM-dd or yyyy-MM-dd HH:mm:ss, BIT 0/1,
'   numbers in invariant culture, IMAGE/BLOB in base64. A column without an element is null.
' - ExportXml writes the tables of the transfer list (every table when the list is empty) with
'   their columns, indexes and rows; names that are no table of the database are skipped.
' - ImportXml reads the file's tables (only those in the transfer list, when it is not empty). A
'   table the database lacks is first created with the file's columns and indexes, whatever the
'   mode. The table's rows are then replaced by the file's rows; columns the table lacks are
'   ignored.

Imports System.IO
Imports System.Xml
Imports System.Globalization
Imports Mono.Data.Sqlite
Imports VistaDB.Diagnostic
Imports VistaDB.DDA

Namespace VistaDB

    Friend Module XmlTransfer

        Private Function Listed(ByVal oDb As DdaDatabase, ByVal cTable As String) As Boolean
            If oDb.TransferList.Count = 0 Then Return True
            Return oDb.TransferList.Any(Function(c) String.Equals(c.Trim, cTable, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Sub Export(ByVal oDb As DdaDatabase, ByVal cFile As String)
            Dim oNames As New List(Of String)
            If oDb.TransferList.Count = 0 Then
                Using oCmd As SqliteCommand = Command(oDb.Conn, "SELECT name FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite%' ORDER BY rowid")
                    Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                        While oRead.Read()
                            oNames.Add(oRead.GetString(0))
                        End While
                    End Using
                End Using
            Else
                For Each cName As String In oDb.TransferList
                    Dim cTable As String = Sql.TableName(oDb.Conn, cName)
                    If cTable IsNot Nothing AndAlso Not oNames.Contains(cTable) Then oNames.Add(cTable)
                Next
            End If
            Dim oSettings As New XmlWriterSettings With {.Indent = True}
            Try
                Using oWrite As XmlWriter = XmlWriter.Create(cFile, oSettings)
                    oWrite.WriteStartElement("Database")
                    For Each cTable As String In oNames
                        WriteTable(oDb.Conn, cTable, oWrite)
                    Next
                    oWrite.WriteEndElement()
                End Using
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message, ex)
            End Try
        End Sub

        Private Sub WriteTable(ByVal oConn As SqliteConnection, ByVal cTable As String, ByVal oWrite As XmlWriter)
            Dim oCols As List(Of ColumnInfo) = Sql.Columns(oConn, cTable)
            oWrite.WriteStartElement("Table")
            oWrite.WriteAttributeString("Name", cTable)
            For Each oCol As ColumnInfo In oCols
                oWrite.WriteStartElement("Column")
                oWrite.WriteAttributeString("Name", oCol.Name)
                oWrite.WriteAttributeString("Type", oCol.DeclType)
                oWrite.WriteEndElement()
            Next
            Dim oIndexes As New List(Of String)
            Using oCmd As SqliteCommand = Command(oConn, "PRAGMA index_list(" & Q(cTable) & ")")
                Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                    While oRead.Read()
                        If CStr(oRead("origin")) = "c" Then oIndexes.Add(CStr(oRead("name")))
                    End While
                End Using
            End Using
            For Each cIndex As String In oIndexes
                Dim oKeys As New SortedList(Of Long, String)
                Using oCmd As SqliteCommand = Command(oConn, "PRAGMA index_info(" & Q(cIndex) & ")")
                    Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                        While oRead.Read()
                            oKeys.Add(CLng(oRead("seqno")), CStr(oRead("name")))
                        End While
                    End Using
                End Using
                oWrite.WriteStartElement("Index")
                oWrite.WriteAttributeString("Name", cIndex)
                oWrite.WriteAttributeString("Columns", String.Join(";", oKeys.Values))
                oWrite.WriteEndElement()
            Next
            Dim cSelect As String = "SELECT " & String.Join(", ", oCols.Select(Function(o) "+" & Q(o.Name))) & " FROM " & Q(cTable) & " ORDER BY rowid"
            Using oCmd As SqliteCommand = Command(oConn, cSelect)
                Using oRead As SqliteDataReader = oCmd.ExecuteReader()
                    While oRead.Read()
                        oWrite.WriteStartElement("Row")
                        For i As Integer = 0 To oCols.Count - 1
                            Dim oRaw As Object = oRead.GetValue(i)
                            If IsDBNull(oRaw) Then Continue For
                            oWrite.WriteElementString(XmlConvert.EncodeLocalName(oCols(i).Name), ToText(oCols(i), oRaw))
                        Next
                        oWrite.WriteEndElement()
                    End While
                End Using
            End Using
            oWrite.WriteEndElement()
        End Sub

        Private Function ToText(ByVal oCol As ColumnInfo, ByVal oRaw As Object) As String
            If TypeOf oRaw Is Byte() Then Return Convert.ToBase64String(CType(oRaw, Byte()))
            If TypeOf oRaw Is Double Then Return CDbl(oRaw).ToString("R", CultureInfo.InvariantCulture)
            Return Convert.ToString(oRaw, CultureInfo.InvariantCulture)
        End Function

        Private Function FromText(ByVal oCol As ColumnInfo, ByVal cText As String) As Object
            Select Case oCol.Kind
                Case ColKind.Int
                    Return Long.Parse(cText, CultureInfo.InvariantCulture)
                Case ColKind.Real
                    Return Double.Parse(cText, CultureInfo.InvariantCulture)
                Case ColKind.Bool
                    Return If(cText.Trim = "1" OrElse cText.Trim.ToUpperInvariant = "TRUE", 1L, 0L)
                Case ColKind.DateTime
                    Return FormatDate(Date.Parse(cText, CultureInfo.InvariantCulture))
                Case ColKind.Blob
                    Return Convert.FromBase64String(cText)
                Case Else
                    Return cText
            End Select
        End Function

        Public Sub Import(ByVal oDb As DdaDatabase, ByVal cFile As String, ByVal nMode As VistaDBXmlReadMode)
            Dim oDoc As New XmlDocument With {.PreserveWhitespace = True}
            Try
                oDoc.Load(cFile)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is UnauthorizedAccessException
                Throw New VistaDBException(0, "Cannot read " & cFile & ": " & ex.Message, ex)
            End Try
            Dim oConn As SqliteConnection = oDb.Conn
            Try
                For Each oTable As XmlElement In oDoc.DocumentElement.SelectNodes("Table")
                    Dim cName As String = oTable.GetAttribute("Name")
                    If Not Listed(oDb, cName) Then Continue For
                    Dim cTable As String = Sql.TableName(oConn, cName)
                    If cTable Is Nothing Then
                        CreateTable(oConn, cName, oTable)
                        cTable = cName
                    End If
                    Dim oCols As New Dictionary(Of String, ColumnInfo)(StringComparer.OrdinalIgnoreCase)
                    For Each oCol As ColumnInfo In Sql.Columns(oConn, cTable)
                        oCols(oCol.Name) = oCol
                    Next
                    Using oTrans As SqliteTransaction = oConn.BeginTransaction()
                        Exec(oConn, "DELETE FROM " & Q(cTable))
                        For Each oRow As XmlElement In oTable.SelectNodes("Row")
                            Dim oNames As New List(Of String)
                            Dim oValues As New List(Of Object)
                            For Each oField As XmlNode In oRow.ChildNodes
                                If oField.NodeType <> XmlNodeType.Element Then Continue For
                                Dim oCol As ColumnInfo = Nothing
                                If Not oCols.TryGetValue(XmlConvert.DecodeName(oField.LocalName), oCol) Then Continue For
                                oNames.Add(Q(oCol.Name))
                                oValues.Add(FromText(oCol, oField.InnerText))
                            Next
                            If oNames.Count = 0 Then
                                Exec(oConn, "INSERT INTO " & Q(cTable) & " DEFAULT VALUES")
                            Else
                                Exec(oConn, "INSERT INTO " & Q(cTable) & " (" & String.Join(", ", oNames) & ") VALUES (" &
                                     String.Join(", ", Enumerable.Range(0, oNames.Count).Select(Function(i) "@p" & i)) & ")", oValues.ToArray)
                            End If
                        Next
                        oTrans.Commit()
                    End Using
                    Changed(oDb.FilePath)
                Next
            Catch ex As SqliteException
                Throw New VistaDBException(0, ex.Message, ex)
            Catch ex As FormatException
                Throw New VistaDBException(0, "Bad value in " & cFile & ": " & ex.Message, ex)
            End Try
        End Sub

        Private Sub CreateTable(ByVal oConn As SqliteConnection, ByVal cTable As String, ByVal oTable As XmlElement)
            Dim oDefs As New List(Of String)
            For Each oCol As XmlElement In oTable.SelectNodes("Column")
                Dim oInfo As ColumnInfo = Describe(oCol.GetAttribute("Name"), oCol.GetAttribute("Type"))
                Dim lText As Boolean = oInfo.Kind = ColKind.Text OrElse oInfo.Kind = ColKind.FixedText
                oDefs.Add(Q(oInfo.Name) & " " & oInfo.DeclType & If(lText, " COLLATE RTRIM", ""))
            Next
            Exec(oConn, "CREATE TABLE " & Q(cTable) & " (" & String.Join(", ", oDefs) & ")")
            For Each oIndex As XmlElement In oTable.SelectNodes("Index")
                Dim oKeys As IEnumerable(Of String) = oIndex.GetAttribute("Columns").Split(";"c).Where(Function(c) c.Trim.Length > 0).Select(Function(c) Q(c.Trim))
                Exec(oConn, "CREATE INDEX " & Q(oIndex.GetAttribute("Name")) & " ON " & Q(cTable) & " (" & String.Join(", ", oKeys) & ")")
            Next
        End Sub

    End Module

End Namespace
