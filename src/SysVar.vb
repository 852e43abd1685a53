Imports VistaDB.DDA
Imports VistaDB.Provider

''' <summary>
''' Session state shared by every screen: the open data file, its 40 tables, the read connection,
''' the logged-in user and the values look-ups and editors hand back to their callers.
''' </summary>
Module SysVar

#Region "Tables"
    ' Opened by DBFOpen.OpenAllDbf on the file iDataFilePath & iDataFileName and closed by
    ' DBFOpen.CloseAllFiles. Each handle is one cursor shared by all screens.
    Public TCashTable As IVistaDBTable
    Public TCustomerTable As IVistaDBTable
    Public TDriverTable As IVistaDBTable
    Public TInvDetTable As IVistaDBTable
    Public TInvoiceTable As IVistaDBTable
    Public TMTypeTable As IVistaDBTable
    Public TSysValueTable As IVistaDBTable
    Public TOffSetTable As IVistaDBTable
    Public TTruckTable As IVistaDBTable
    Public TPayTypeTable As IVistaDBTable
    Public TTransTable As IVistaDBTable
    Public TTrMaintTable As IVistaDBTable
    Public TPasswdTable As IVistaDBTable
    Public TSalesManTable As IVistaDBTable
    Public TTrailerTable As IVistaDBTable
    Public TEqMaintTable As IVistaDBTable
    Public TOtherMaintTable As IVistaDBTable
    Public TOtherEqTable As IVistaDBTable
    Public TOwnerTable As IVistaDBTable
    Public TJobNoTable As IVistaDBTable
    Public TTerminalTable As IVistaDBTable
    Public TDrPayTable As IVistaDBTable
    Public TDrAmtTable As IVistaDBTable
    Public TDrPayHeadTable As IVistaDBTable
    Public TVendorTable As IVistaDBTable
    Public TPayableTable As IVistaDBTable
    Public TPayCashTable As IVistaDBTable
    Public TAPTypeTable As IVistaDBTable
    Public TPayDetTable As IVistaDBTable
    Public TGrLayoutTable As IVistaDBTable
    Public TInvTypeTable As IVistaDBTable
    Public THourlyTable As IVistaDBTable
    Public THDetTable As IVistaDBTable
    Public TJobDetTable As IVistaDBTable
    Public TAddrTable As IVistaDBTable
    Public TBookingTable As IVistaDBTable
    Public TCityTable As IVistaDBTable
    Public TCellProvTable As IVistaDBTable
    Public TTxtMsgTable As IVistaDBTable
    Public TCInvDocTable As IVistaDBTable
#End Region

#Region "Database and connection"
    Public VDatabase As IVistaDBDatabase
    ' Created here because DBFOpen.ReturnConn sets the connection string on the object it is
    ' given; it is opened after log in and closed before any exclusive open.
    Public TCon As New VistaDBConnection
#End Region

#Region "Data file and user"
    ' The folder ends with the separator; the file name is joined to it directly.
    Public iDataFilePath As String = " "
    Public iDataFileName As String = " "
    ' Set by the log in (PASSWD LOGINID, USERNAME, EMAIL, PASSWORD).
    Public iUserId As String = ""
    Public iUserName As String = ""
    Public iUserEmail As String = ""
    Public iPassword As String = ""
    Public iLoginSuccess As Boolean = False
    ' Set by SysFunc.LoadDefaults from SYSVALUE.
    Public iClientName As String = ""
    Public iGstText As String = ""
    Public iPstText As String = ""
    ' Licence state: False runs the program as its demo.
    Public iLicense As Boolean = False
    Public iLicCode As String = ""
    Public dPostDate As Date = Now.Date
#End Region

#Region "Values handed back by look-ups and editors"
    Public iStrData As String = " "
    Public iRetVal As String = ""
    Public iRetData As String = ""
    Public iRetJobNo As String = ""
    Public iInvoiceNum As Long = 0
    Public iDrAmtNum As Long = 0
    Public iRetInvDetId As Long = 0
#End Region

End Module
