Imports System
Imports System.Reflection

Public Class AssemblyInfo
    Private myType As Type = GetType(FrmMain)

    Public ReadOnly Property AsmName() As String
        Get
            Return myType.Assembly.GetName().Name.ToString()
        End Get
    End Property
    Public ReadOnly Property AsmFQName() As String
        Get
            Return myType.Assembly.GetName().FullName.ToString()
        End Get
    End Property
    Public ReadOnly Property CodeBase() As String
        Get
            Return myType.Assembly.CodeBase
        End Get
    End Property
    Public ReadOnly Property Copyright() As String
        Get
            Dim attType As Type = GetType(AssemblyCopyrightAttribute)
            Return CType( _
                  myType.Assembly.GetCustomAttributes(attType, False)(0), _
                  AssemblyCopyrightAttribute).Copyright
        End Get
    End Property
    Public ReadOnly Property Company() As String
        Get
            Dim attType As Type = GetType(AssemblyCompanyAttribute)
            Return CType( _
                  myType.Assembly.GetCustomAttributes(attType, False)(0), _
                  AssemblyCompanyAttribute).Company
        End Get
    End Property
    Public ReadOnly Property Description() As String
        Get
            Dim attType As Type = GetType(AssemblyDescriptionAttribute)
            Return CType( _
                  myType.Assembly.GetCustomAttributes(attType, False)(0), _
                  AssemblyDescriptionAttribute).Description
        End Get
    End Property
    Public ReadOnly Property Product() As String
        Get
            Dim attType As Type = GetType(AssemblyProductAttribute)
            Return CType( _
                  myType.Assembly.GetCustomAttributes(attType, False)(0), _
                  AssemblyProductAttribute).Product
        End Get
    End Property
    Public ReadOnly Property Title() As String
        Get
            Dim attType As Type = GetType(AssemblyTitleAttribute)
            Return CType( _
                  myType.Assembly.GetCustomAttributes(attType, False)(0), _
                  AssemblyTitleAttribute).Title
        End Get
    End Property
    Public ReadOnly Property Version() As String
        Get
            Return myType.Assembly.GetName().Version.ToString()
        End Get
    End Property

End Class
