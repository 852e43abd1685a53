' Shows one driver-amount record read-only, identified by the number passed to the Friend
' constructor. On load, LoadJobDetail finds that record in TDrAmtTable and copies its fields into
' the form's controls. It then uses the record's driver, truck, trailer and owner ids to look up
' TDriverTable, TTruckTable, TTrailerTable and TOwnerTable and fill the descriptive labels. The
' Exit button closes the form with an OK result.
Option Explicit On
Option Strict On

Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports C1.Win.C1Sizer
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1TrueDBGrid.ColumnExportFlags
Imports System.Data.OleDb
Imports VistaDB
Imports VistaDB.Engine
Imports VistaDB.DDA
Imports VistaDB.Diagnostic

Public Class ViewDetail
    Inherits System.Windows.Forms.Form
    ' Declaration
    Dim nDrAmtNum As Long

    Public Sub New()
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Callers must use this constructor for a record to be found; with the parameterless one
    ''' nDrAmtNum stays 0 and the search key becomes "DRAMTNUM:0".
    ''' </summary>
    Friend Sub New(ByVal nId As Long)
        Me.New()

        ' Add any initialization after the InitializeComponent() call.
        nDrAmtNum = nId
    End Sub

    ''' <summary>
    ''' The four labels are cleared first so a failed lookup leaves them blank, but the other
    ''' controls are left as they are when the record itself is not found. For nDrAmtNum = 42 the
    ''' key is "DRAMTNUM:42", searched on index DRAMT_DRAMTNUM.
    ''' </summary>
    Private Sub LoadJobDetail()
        Dim Unit, TrUnit, Dri, Own As String

        'Job
        lblTrailer.ResetText()
        lblOwner.ResetText()
        lblUnitNo.ResetText()
        lblDriverName.ResetText()

        If TDrAmtTable.Find("DRAMTNUM:" & nDrAmtNum, "DRAMT_DRAMTNUM", False, False) Then
            lblJobNo.Text = DBFOpen.GetStrData(TDrAmtTable, "JobNo").ToString.Trim
            txtDescription.Text = DBFOpen.GetStrData(TDrAmtTable, "Notes").ToString.Trim
            C1NAmount.Value = DBFOpen.GetDoubleData(TDrAmtTable, "Amount")
            txtPickFrom.Text = DBFOpen.GetStrData(TDrAmtTable, "PickFrom").ToString.Trim
            txtDropAt.Text = DBFOpen.GetStrData(TDrAmtTable, "DropAt").ToString.Trim
            txtDriverId.Text = DBFOpen.GetStrData(TDrAmtTable, "DriverId").ToString.Trim
            txtUnitNo.Text = DBFOpen.GetStrData(TDrAmtTable, "UnitNo").ToString.Trim
            txtTrUnitNo.Text = DBFOpen.GetStrData(TDrAmtTable, "TrUnitNo").ToString.Trim
            txtOwnId.Text = DBFOpen.GetStrData(TDrAmtTable, "OwnId").ToString.Trim
            ' A null date clears the date control instead of assigning a null value to it.
            If TDrAmtTable.Get("DrDate").IsNull Then
                C1DDrDate.Clear()
            Else : C1DDrDate.Value = TDrAmtTable.Get("DrDate").Value
            End If

            Unit = DBFOpen.GetStrData(TDrAmtTable, "UnitNo")
            TrUnit = DBFOpen.GetStrData(TDrAmtTable, "TrUnitNo")
            Dri = DBFOpen.GetStrData(TDrAmtTable, "DriverId")
            ' Each lookup below runs only when its id is non-blank after trimming, and sets its
            ' label only when Find succeeds. The key is a field prefix plus the id passed through
            ' SysFunc.PrepareStr, so driver id "D7" searches "ID:" & PrepareStr("D7").
            Own = DBFOpen.GetStrData(TDrAmtTable, "OwnId")
            'Find Driver
            If Dri.ToString.Trim.Length > 0 AndAlso TDriverTable.Find("ID:" & SysFunc.PrepareStr(Dri.ToString), "DRIVER_ID", False, False) Then
                ' Shown as "Last, First".
                lblDriverName.Text = DBFOpen.GetStrData(TDriverTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(TDriverTable, "FirstName").ToString.Trim
            End If
            'Find UnitNo
            If Unit.ToString.Trim.Length > 0 AndAlso TTruckTable.Find("UNITNO:" & SysFunc.PrepareStr(Unit.ToString), "TRUCK_UNITNO", False, False) Then
                ' Model and plate number are separated by two spaces.
                lblUnitNo.Text = DBFOpen.GetStrData(TTruckTable, "Model").ToString.Trim & "  " & DBFOpen.GetStrData(TTruckTable, "PlateNo").ToString.Trim
            End If
            'Find TrUnitNo
            If TrUnit.ToString.Trim.Length > 0 AndAlso TTrailerTable.Find("UNITNO:" & SysFunc.PrepareStr(TrUnit.ToString), "TRAILER_UNITNO", False, False) Then
                lblTrailer.Text = DBFOpen.GetStrData(TTrailerTable, "Model").ToString.Trim & "  " & DBFOpen.GetStrData(TTrailerTable, "PlateNo").ToString.Trim
            End If
            'Find Owner
            If Own.ToString.Trim.Length > 0 AndAlso TOwnerTable.Find("OWNID:" & SysFunc.PrepareStr(Own.ToString), "OWNER_OWNID", False, False) Then
                lblOwner.Text = DBFOpen.GetStrData(TOwnerTable, "Name").ToString.Trim
            End If
        End If

        Unit = Nothing
        TrUnit = Nothing
        Dri = Nothing
        Own = Nothing
    End Sub

    Private Sub ViewDetail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nDrAmtNum = 0
    End Sub

    Private Sub ViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is marked handled and replaced with a Tab keystroke, so it moves focus to the next
        ' control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub ViewDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' tooltips
        ToolTip.SetToolTip((BtnExit), "Close and Exit Job Detail Screen")

        LoadJobDetail()

        ' The cursor is set back to the default once the detail is loaded.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes a form shown with ShowDialog and returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
