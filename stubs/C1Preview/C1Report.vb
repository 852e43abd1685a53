' Stand-in for ComponentOne C1Report (C1.C1Report): only loads a report layout and gives the
' position of its fields, which the cheque forms use to place their text.
'
' Layout file format (plain XML, e.g. CHEQ_JALDANIX.XML):
'   <Reports>
'     <Report Name="CHEQUE_DATE">
'       <Field Name="PAYEE" Left="577" Top="1825" />
'       ...
'     </Report>
'   </Reports>
' Left and Top are in twips (1440 to the inch). Other elements and attributes are ignored.
Imports System.ComponentModel
Imports System.Xml

Namespace C1.C1Report

    Public Class Field
        Public Property Name As String
        Public Property Left As Double
        Public Property Top As Double
    End Class

    Public Class FieldCollection
        Friend ReadOnly Items As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal name As String) As Field
            Get
                Return Items(name)
            End Get
        End Property
    End Class

    Public Class C1Report
        Inherits Component
        Implements ISupportInitialize

        Public Property DisposeC1Document As Boolean
        ''' <summary>
        ''' Kept and not read: fields come from Load.
        ''' </summary>
        Public Property ReportDefinition As String
        Public Property ReportName As String = ""
        Public ReadOnly Property Fields As New FieldCollection

        ''' <summary>
        ''' Reads the fields of report reportName from the layout file; throws when the file has no
        ''' such report.
        ''' </summary>
        Public Sub Load(ByVal fileName As String, ByVal reportName As String)
            Dim xd As New XmlDocument
            xd.Load(fileName)
            Dim rep As XmlElement = Nothing
            For Each e As XmlElement In xd.DocumentElement.SelectNodes("Report")
                If String.Equals(e.GetAttribute("Name"), reportName, StringComparison.OrdinalIgnoreCase) Then rep = e
            Next
            If rep Is Nothing Then Throw New ArgumentException("Report '" & reportName & "' is not in " & fileName)
            Fields.Items.Clear()
            For Each e As XmlElement In rep.SelectNodes("Field")
                Dim f As New Field With {.Name = e.GetAttribute("Name"), .Left = Val(e.GetAttribute("Left")), .Top = Val(e.GetAttribute("Top"))}
                Fields.Items(f.Name) = f
            Next
            Me.ReportName = reportName
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
