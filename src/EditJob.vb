' Holds the designer-side declarations of a job editing form: the WinForms and ComponentOne input
' controls it shows, a few private per-instance state fields, a constructor that runs
' InitializeComponent, and disposal of the designer component container.
Imports C1.Win.C1Input
Imports System.Windows.Forms
Imports System
Imports C1.Win.C1TrueDBGrid
Partial Public Class EditJob
    Inherits System.Windows.Forms.Form

    Private cJobNo As String
    Private lNewJob As Boolean
    Private cEditMode As String
    Private lAddErr As Boolean
    ''' <summary>
    ''' Because these controls are declared Friend WithEvents, handlers elsewhere in the class can
    ''' attach with Handles clauses, and assigning a new control to a field moves those handlers to
    ''' it.
    ''' </summary>
    Friend WithEvents ChkHourly As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPayHourly As System.Windows.Forms.CheckBox
    Friend WithEvents CmbPickLoad As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CmbDropLoad As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Private lAdded As Boolean
    Friend WithEvents txtContainer2 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents CmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents C1DCutOffDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents C1NWeightKG As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtResNum As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents C1DResDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ChkChgAppt As System.Windows.Forms.CheckBox
    Friend WithEvents lblChg As System.Windows.Forms.Label
    Private cOldBooking As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' The constructor does nothing beyond InitializeComponent, so any added setup belongs after
    ''' that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing, so it is checked first, and it is disposed only on an
        ' explicit Dispose call, where disposing is True.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on both paths, so the form itself is released whether or not a
        ' container existed.
        MyBase.Dispose(disposing)
    End Sub

End Class
