Imports System.IO

' Disable parallel runs: the program keeps its state in modules (SysVar) and Windows Forms.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a fresh copy of the shipped data set, opened as the program opens it,
''' and an answerer for the modal windows (MsgBox, dialogs) that a path shows.
''' </summary>
Public Module TestHelp

    ''' <summary>Copies NEWSET.VDB5 (next to AR.exe) to a new folder, opens all tables as the
    ''' program does after the log-in of the shipped user, and returns the folder.</summary>
    Public Function OpenNewSet() As String
        CloseSet()
        Dim cDir As String = Path.Combine(Path.GetTempPath(), "artest" & Guid.NewGuid.ToString("N").Substring(0, 8)) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(cDir)
        File.Copy(Path.Combine(AppDir(), "NEWSET.VDB5"), cDir & "TEST.VDB5")
        SysVar.iDataFilePath = cDir
        SysVar.iDataFileName = "TEST.VDB5"
        DBFOpen.OpenAllDbf()
        SysVar.iUserId = "ADMINSYS"
        SysVar.iLoginSuccess = True
        SysFunc.LoadDefaults()
        SysVar.TCon.Close()
        SysVar.TCon = DBFOpen.ReturnConn(SysVar.TCon, "R")
        lOpen = True
        Return cDir
    End Function

    Private lOpen As Boolean

    Public Sub CloseSet()
        If oOtherUser IsNot Nothing Then oOtherUser.Close() : oOtherUser = Nothing
        If lOpen Then
            lOpen = False
            SysVar.TCon.Close()
            DBFOpen.CloseAllFiles()
        End If
    End Sub

    Private oOtherUser As VistaDB.DDA.IVistaDBDatabase

    ''' <summary>Another user's handle on the data set, holding the lock of the row of cTable that
    ''' cKey finds in index cIndex until CloseSet.</summary>
    Public Function LockByOtherUser(ByVal cTable As String, ByVal cKey As String, ByVal cIndex As String) As VistaDB.DDA.IVistaDBTable
        oOtherUser = VistaDB.DDA.VistaDBEngine.Connections.OpenDDA().OpenDatabase(SysVar.iDataFilePath & SysVar.iDataFileName, VistaDB.VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
        Dim t As VistaDB.DDA.IVistaDBTable = oOtherUser.OpenTable(cTable, False, False)
        Assert.True(t.Find(cKey, cIndex, False, False))
        t.Lock(t.CurrentRow.RowId)
        Return t
    End Function

    ''' <summary>The folder of AR.exe, where the shipped data files are.</summary>
    Public Function AppDir() As String
        Return Path.GetDirectoryName(GetType(FrmMain).Assembly.Location)
    End Function

    ''' <summary>Runs action; every modal window that opens meanwhile is handed once to answerer
    ''' (default: closed), so that no path waits for a user.</summary>
    Public Sub Answer(ByVal action As Action, Optional ByVal answerer As Action(Of Form) = Nothing)
        Dim seen As New List(Of Form)
        For Each f As Form In Application.OpenForms
            seen.Add(f)
        Next
        Dim tmr As New Timer With {.Interval = 150}
        AddHandler tmr.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                    If f.Modal AndAlso Not seen.Contains(f) Then
                        seen.Add(f)
                        ' Posted, so that a window the answer itself opens is answered too.
                        If answerer Is Nothing Then f.BeginInvoke(New Action(AddressOf f.Close)) Else f.BeginInvoke(New Action(Sub() answerer(f)))
                    End If
                Next
            End Sub
        tmr.Start()
        Try
            action()
        Finally
            tmr.Stop()
            tmr.Dispose()
        End Try
    End Sub

End Module
