' Declares part of a Windows form that keeps VistaDB database and table handles, a Long counter,
' two Boolean flags and designer-created controls such as group boxes, a check box, text boxes, a
' sizer and help providers. The constructor builds the controls first and then stores its Boolean
' argument. Dispose releases the component container before handing off to the base form.
Imports System
Imports VistaDB.DDA

Imports VistaDB.Provider
Imports vb = Microsoft.VisualBasic
Imports System.Data.SqlClient

Partial Public Class ReIndex
    Inherits System.Windows.Forms.Form

    Private vDb As IVistaDBDatabase
    Private tTable As IVistaDBTable
    Private nTimes As Long
    Friend WithEvents C1SizerL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents ChkBooking As System.Windows.Forms.CheckBox
    Friend WithEvents txtBookingDate As System.Windows.Forms.TextBox
    Friend WithEvents txtBookingUser As System.Windows.Forms.TextBox
    Private lClosed As Boolean
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' Receives the lInd argument passed to the constructor.
    ''' </summary>
    Private lIndexAllNow As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' The controls are built before the flag is stored, so any handler run during
    ''' InitializeComponent still sees lIndexAllNow as False.
    ''' </summary>
    Public Sub New(ByVal lInd As Boolean)
        InitializeComponent()
        lIndexAllNow = lInd
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; during finalization they
        ' are left alone.
        If disposing Then
            ' components may be Nothing, so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs in both cases.
        MyBase.Dispose(disposing)
    End Sub
End Class
