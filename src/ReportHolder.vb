' Wraps a C1Report so its text form is the report's name, or a fixed label when that name is
' empty.
Imports C1.C1Report

Public Class ReportHolder
    ''' <summary>
    ''' ReadOnly, so it is set only in the constructor and cannot be reassigned later.
    ''' </summary>
    Public ReadOnly Report As C1Report
    Public Sub New(ByVal reportValue As C1Report)
        Me.Report = reportValue
    End Sub
    Public Overrides Function ToString() As String
        Dim s As String = Report.ReportName
        If s.Length = 0 Then s = "Unnamed Report"
        Return s
    End Function
End Class
