' Declares fields of the main window form: Boolean flags, which start as False until set, and a
' HelpProvider declared WithEvents so Handles clauses can bind its events.
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports System
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.Provider

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private lDataPathSet As Boolean

    Private lLoginFirst As Boolean
    Private lByExit As Boolean
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider

#End Region
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the flags above.
    ''' </summary>
    Dim lCloseFiles As Boolean

    'Required by the Windows Form Designer

End Class
