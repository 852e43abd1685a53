' Rebuilds the indexes of a VistaDB data file for the table groups ticked on the form, then packs
' the file unless lIndexAllNow is True. The click handler first closes the shared vDb connection
' and reopens the same file in exclusive read-write mode. For each checked box it works through
' one or more named tables in a fixed order. Each table is opened with OpenExcFile and checked
' with IndexExists, then gets a fixed list of CreateIndex calls on tTable, a Post, a Close and,
' for some tables, UpDateIndDate. lblMsg and PBar report progress while the work runs. vDb must be
' exclusive before the first table and closed again before the pack, because the pack is given the
' file path and not the handle.
Imports C1.Win.C1FlexGrid
Imports System.Windows.Forms
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports VistaDB.DDA
Imports VistaDB
Imports VistaDB.Diagnostic
Imports VistaDB.Engine
Imports VistaDB.Provider

Partial Public Class ReIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs entirely on the UI thread, so the form does not process input or paint on its own until
    ''' the handler returns. The sender and e it receives are passed on unchanged to btnExit_Click
    ''' at the end when lIndexAllNow is True.
    ''' </summary>
    Private Sub btnIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIndex.Click

        ' The wait cursor is set before any slow work starts. It is set again before the close and
        ' pack at the end of the method, so the pack also runs under a wait cursor.
        Cursor.Current = Cursors.WaitCursor
        ' Both buttons stay disabled while tables are opened in exclusive mode. This stops the
        ' handler from being started again and stops the form being left mid-run. They are enabled
        ' again after the completion message, or when the exclusive open below fails.
        Me.btnIndex.Enabled = False
        Me.btnExit.Enabled = False

        lblMsg.Text = "Packing Database - Please Wait...."
        ' Refresh paints the label straight away. The close and the exclusive reopen block the UI
        ' thread, so without it the new text would not show until the handler finished. Each later
        ' lblMsg.Refresh has the same purpose.
        lblMsg.Refresh()
        ' The form's existing vDb handle is released first, so the exclusive handle opened next is
        ' the only one this program holds on the file. Every table step below goes through that
        ' exclusive vDb, and it is closed again before the pack at the end.
        vDb.Close()
        Try
            ' The full path is built by joining iDataFilePath and iDataFileName with no separator
            ' in between, so iDataFilePath must already end with one: "D:\Data\" & "main.vdb"
            ' gives "D:\Data\main.vdb". The same joined path is used again for PackDatabase at the
            ' end.
            vDb = VistaDBEngine.Connections.OpenDDA.OpenDatabase(iDataFilePath.ToString & iDataFileName.ToString, VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
        Catch ex As VistaDBException
            ' ErrorId 117 is the only case that gets its own message, which tells the user to log
            ' the other users out. Only VistaDBException is caught by this block.
            If ex.ErrorId = 117 Then
                MsgBox("CANNOT Open Database in Exclusive Mode. Data file open by another user.  Please log all the users out of the LIMS System before proceeding.", MsgBoxStyle.Critical, "System Data File Access")
                lClosed = True
                Me.btnIndex.Enabled = True
                Me.btnExit.Enabled = True
                Exit Sub
            End If
            ' Any other VistaDBException shows the engine's own message text. Both failure
            ' branches do the same things: set lClosed, re-enable the two buttons and leave before
            ' any table is touched.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "System Data File Access")
            lClosed = True
            Me.btnIndex.Enabled = True
            Me.btnExit.Enabled = True
            Exit Sub
        End Try

        ' This checkbox covers two tables, PASSWD and then GRLAYOUT. Each has its own progress
        ' reset and its own OpenExcFile check, so if PASSWD fails to open, GRLAYOUT is still
        ' attempted.
        If ChkPassWd.Checked Then
            lblMsg.Text = "Packing User File"
            lblMsg.Refresh()
            ' Three PerformStep calls follow a successful open: after the open, after the first
            ' index and at the end. With a Step of 33 they take the bar from 0 to 33, 66 and 99.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "User File"
            ' OpenExcFile gates the whole block. When it does not return True, none of the index
            ' calls, Post, Close or UpDateIndDate run for this table, the bar stays at 0, and
            ' control moves on to the next table.
            If OpenExcFile("PASSWD") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing User Index File 1"
                lblMsg.Refresh()
                ' IndexExists is called as a statement with the same table name before the first
                ' CreateIndex, so any value it returns is discarded. The CreateIndex calls then
                ' work on tTable, which must refer to the table just opened by this point.
                IndexExists("PASSWD")
                ' Every CreateIndex in this method passes the index name, a key expression and the
                ' same pair of False flags. Only the name and the key change from call to call.
                tTable.CreateIndex("LOGINID", "LOGINID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing User Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("USERNAME", "USERNAME", False, False)
                ' Post runs once, after the last CreateIndex for the table and before Close. The
                ' same Post-then-Close order is used for the tables that follow.
                tTable.Post()
                tTable.Close()
                ' UpDateIndDate is called only after tTable has been closed, and it gets the same
                ' table name that was passed to OpenExcFile.
                UpDateIndDate("PASSWD")
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Layouts File"
            lblMsg.Refresh()
            ' Value is reset to 0 and Step is changed before each table, so the bar shows progress
            ' for one table at a time rather than across the whole run. With a single index, a
            ' Step of 100 makes one step fill the bar.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Grid Layout File"
            If OpenExcFile("GRLAYOUT") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Grid Layout Index File 1"
                lblMsg.Refresh()
                IndexExists("GRLAYOUT")
                ' Fields joined by ";" make one multi-column key. Here rows are ordered by USERID
                ' first and then by GRIDNAME within each user.
                tTable.CreateIndex("GRLAYOUT_USERGR", "USERID;GRIDNAME", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
        End If
        ' This checkbox covers BOOKING and then CITY. BOOKING has ten indexes and the longest run
        ' of CreateIndex calls in this group.
        If ChkBooking.Checked Then
            lblMsg.Text = "Packing Booking File"
            lblMsg.Refresh()
            PBar.Step = 14
            PBar.Value = 0
            PBar.Text = "Booking File"
            ' If BOOKING opens, all ten indexes are built in the order shown, each preceded by its
            ' own label update, and UpDateIndDate("BOOKING") runs only once the table is closed.
            If OpenExcFile("BOOKING") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 1"
                lblMsg.Refresh()
                IndexExists("BOOKING")
                tTable.CreateIndex("BOOKING_BOOKING", "BOOKING", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 2"
                lblMsg.Refresh()
                ' A three-part key: rows sort by CUTOFFDATE, then CUST_CODE within the same date,
                ' then BOOKING within the same customer. Two bookings for one customer on one
                ' cutoff date are therefore ordered by booking number.
                tTable.CreateIndex("BOOKING_CUTOFF", "CUTOFFDATE;CUST_CODE;BOOKING", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("BOOKING_CUSTCODE", "CUST_CODE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Receipt Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("BOOKING_DOCKCODE", "DOCKCODE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("BOOKING_SHIPPERID", "SHIPPERID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 6"
                lblMsg.Refresh()
                ' REFERENCE;BOOKING puts BOOKING after REFERENCE, so rows that share a reference
                ' value are ordered by booking number within that key.
                tTable.CreateIndex("BOOKING_MEMBERREF", "REFERENCE;BOOKING", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("BOOKING_CONTLOAD", "CONTAINERSLOADED;TOTALCONTAINERS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("BOOKING_ORIGCITY", "ORIGCITY", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 9"
                lblMsg.Refresh()
                tTable.CreateIndex("BOOKING_DESTCITY", "DESTCITY", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Booking Index File 10"
                lblMsg.Refresh()
                tTable.CreateIndex("BOOKING_PICKDOCK", "PICKDOCK", False, False)
                ' Post and Close come only after the tenth index, BOOKING_PICKDOCK, so all ten
                ' CreateIndex calls run against the same open tTable.
                tTable.Post()
                tTable.Close()
                UpDateIndDate("BOOKING")
                PBar.PerformStep()
            End If

            ' CITY is still inside the ChkBooking block, so it is rebuilt only when that box is
            ' ticked. It is handled separately from BOOKING and does not depend on BOOKING having
            ' opened.
            lblMsg.Text = "Packing Origin/Destination City File"
            lblMsg.Refresh()
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Origin/Destination City File"
            If OpenExcFile("CITY") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Origin/Destination City Index File 1"
                lblMsg.Refresh()
                IndexExists("CITY")
                tTable.CreateIndex("CITY_ID", "ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Origin/Destination City Index File 2"
                lblMsg.Refresh()
                ' ID follows CITYNAME in this key, so cities with the same name keep a fixed order
                ' by ID instead of sharing one undistinguished key value.
                tTable.CreateIndex("CITY_CITYNAME", "CITYNAME;ID", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
        End If
        ' A single table, CASH, with four indexes. Its Step of 25 is 100 divided by those four
        ' indexes.
        If ChkCash.Checked Then
            lblMsg.Text = "Packing A/R Transactions Receipt File"
            lblMsg.Refresh()
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "A/R Transactions Receipt"
            If OpenExcFile("CASH") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 1"
                lblMsg.Refresh()
                IndexExists("CASH")
                tTable.CreateIndex("CASH_CUSTCODE", "CUSTCODE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 2"
                lblMsg.Refresh()
                ' A four-field key: CUSTCODE, then TRANSDATE, then TRANSNO, then PAYTYPE. For one
                ' customer, the entries run by date, then by transaction number within that date.
                tTable.CreateIndex("CASH_CUSTPAY", "CUSTCODE;TRANSDATE;TRANSNO;PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("CASH_PAYTYPE", "PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("CASH_TRANSNO", "TRANSNO", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("CASH")
                PBar.PerformStep()
            End If
        End If
        ' CUSTOMER builds four indexes, each on one column, so its Step of 25 is again 100 / 4.
        ' UpDateIndDate("CUSTOMER") follows the Close.
        If chkCustomer.Checked Then
            lblMsg.Text = "Packing Customer File"
            lblMsg.Refresh()
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Customer File"
            If OpenExcFile("CUSTOMER") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 1"
                lblMsg.Refresh()
                IndexExists("CUSTOMER")
                tTable.CreateIndex("CUSTOMER_COMPANY", "COMPANY", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("CUSTOMER_CUSTCODE", "CUST_CODE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("CUSTOMER_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("CUSTOMER_SALESID", "SALESID", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("CUSTOMER")
                PBar.PerformStep()
            End If
        End If
        ' This checkbox covers DRIVER, CELLPROV and TXTMSG in that order. No "Packing" label is
        ' set before DRIVER opens, so lblMsg keeps whatever text was last written until the first
        ' DRIVER index label replaces it.
        If ChkDriver.Checked Then
            ' DRIVER has eight indexes, and 12 is 100 / 8 rounded down.
            PBar.Step = 12
            PBar.Value = 0
            PBar.Text = "Driver File"
            If OpenExcFile("DRIVER") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Index File 1"
                lblMsg.Refresh()
                IndexExists("DRIVER")
                ' DLEXPIRY;ID orders drivers by licence expiry value and, within one expiry value,
                ' by ID. DRIVER_NATABS, DRIVER_PUBABS and DRIVER_TDGABS below use the same
                ' pattern, with ID as the second field.
                tTable.CreateIndex("DRIVER_DLEXP", "DLEXPIRY;ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("DRIVER_ID", "ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("DRIVER_LASTFIRST", "LASTNAME;FIRSTNAME", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("DRIVER_NATABS", "NATABS;ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("DRIVER_PUBABS", "PUBABS;ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("DRIVER_TDGABS", "TDGABS;ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("DRIVER_STARTDATE", "STARTDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("DRIVER_CELLPROVIDER", "CELLPROVIDER", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("DRIVER")
                PBar.PerformStep()
            End If
            ' CELLPROV is reset to Value 0 with a Step of 100 for its single index, whatever state
            ' DRIVER left the bar in.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Cell Provider File"
            ' CELLPROV is closed right after its one index, and UpDateIndDate is not called for
            ' it.
            If OpenExcFile("CELLPROV") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Cell Provider Index File 1"
                lblMsg.Refresh()
                IndexExists("CELLPROV")
                tTable.CreateIndex("CELLPROV_CELLPROVIDER", "CELLPROVIDER", False, False)
                PBar.PerformStep()
                tTable.Close()
            End If
            ' TXTMSG has three indexes. The bar is reset before OpenExcFile, so if the open fails
            ' the bar stays at 0 with the "Text Messages File" text.
            PBar.Step = 14
            PBar.Value = 0
            PBar.Text = "Text Messages File"
            If OpenExcFile("TXTMSG") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Text Messages Index File 1"
                lblMsg.Refresh()
                IndexExists("TXTMSG")
                tTable.CreateIndex("TXTMSG_DRIVER", "DRIVERID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Text Messages Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("TXTMSG_MSGID", "MSGID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Text Messages Index File 3"
                lblMsg.Refresh()
                ' The key is USERID, then MSGDATE, then DRIVERID. For one user, messages sort by
                ' date, and messages with the same date sort by driver.
                tTable.CreateIndex("TXTMSG_MSGDATE", "USERID;MSGDATE;DRIVERID", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
        End If
        ' EQMAINT has six indexes, and 17 is 100 / 6 rounded up.
        If ChkEqMaint.Checked Then
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Equipment Maintenance"
            If OpenExcFile("EQMAINT") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment Maintenance Index File 1"
                lblMsg.Refresh()
                IndexExists("EQMAINT")
                tTable.CreateIndex("EQMAINT_EQMAINTID", "EQMAINTID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment Maintenance Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("EQMAINT_MAINTTYPE", "MAINTTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment Maintenance Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("EQMAINT_SERVICEDATE", "SERVICEDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment Maintenance Index File 4"
                lblMsg.Refresh()
                ' EQMAINT_UNITDATE adds SERVICEDATE after UNITNO. EQMAINT_UNITNO, built two calls
                ' later, keys on UNITNO alone, so both a unit-only index and a unit-then-date
                ' index exist for this table.
                tTable.CreateIndex("EQMAINT_UNITDATE", "UNITNO;SERVICEDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment Maintenance Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("EQMAINT_UNITNO", "UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment Maintenance Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("EQMAINT_VENDOR", "VENDOR", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("EQMAINT")
                PBar.PerformStep()
            End If
        End If
        ' This checkbox covers INVDET, JOBDET and ADDR. INVDET has nine indexes, and its Step of
        ' 11 is 100 / 9 rounded down.
        If ChkInvDet.Checked Then
            PBar.Step = 11
            PBar.Value = 0
            PBar.Text = "Invoice Detail"
            If OpenExcFile("INVDET") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 1"
                lblMsg.Refresh()
                IndexExists("INVDET")
                tTable.CreateIndex("INVDET_BOLNUM", "BOLNUMBER", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_JOBNO", "JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 3"
                lblMsg.Refresh()
                ' INVOICE;BOLDATE;JOBNO orders detail lines by invoice, then by BOLDATE within an
                ' invoice, then by JOBNO. INVDET_INVOICE below keys on INVOICE alone.
                tTable.CreateIndex("INVDET_INVBOL", "INVOICE;BOLDATE;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_INVOICE", "INVOICE", False, False)
                lblMsg.Text = "Indexing Invoice Detail Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_CUSTREF", "CUSTREF", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_BOOKING", "BOOKING", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_ID", "ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_INVDETID", "INVDETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail Index File 9"
                lblMsg.Refresh()
                tTable.CreateIndex("INVDET_INVTYPE", "INVTYPE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("INVDET")
                PBar.PerformStep()
            End If

            ' JOBDET has four single-column indexes, so a Step of 25 again matches 100 / 4.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Invoice Hourly Job Detail"
            If OpenExcFile("JOBDET") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Hourly Job Detail Index File 1"
                lblMsg.Refresh()
                IndexExists("JOBDET")
                tTable.CreateIndex("JOBDET_JOBNO", "JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Hourly Job Detail Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBDET_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Hourly Job Detail Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBDET_INVDETID", "INVDETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Hourly Job Detail Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBDET_JOBDETID", "JOBDETID", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
            ' ADDR has two indexes and a Step of 50. It is closed without a call to UpDateIndDate.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Pickup/Drop Address List"
            If OpenExcFile("ADDR") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Pickup/Drop Address Index File 1"
                lblMsg.Refresh()
                IndexExists("ADDR")
                tTable.CreateIndex("ADDR_NAME", "NAME", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Pickup/Drop Address Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("ADDR_LDID", "LDID", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
        End If
        ' This checkbox covers INVOICE and then CINVDOC. INVOICE has eight indexes, and 12 is 100
        ' / 8 rounded down.
        If ChkInvoice.Checked Then
            PBar.Step = 12
            PBar.Value = 0
            PBar.Text = "Invoice Header"
            If OpenExcFile("INVOICE") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 1"
                lblMsg.Refresh()
                IndexExists("INVOICE")
                tTable.CreateIndex("INVOICE_CUSTCODE", "CUST_CODE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 2"
                lblMsg.Refresh()
                ' INVDATE;CUST_CODE;INVOICE puts the date first. Invoices for one date are grouped
                ' by customer, and within that by invoice number.
                tTable.CreateIndex("INVOICE_INVDATE", "INVDATE;CUST_CODE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_SALESID", "SALESID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 5"
                lblMsg.Refresh()
                ' INVOICE_FROMBD and INVOICE_PAIDBD both start with BADDEBT and end with
                ' CUST_CODE;INVOICE. Only the second field differs, ASOFBD here and BDPAID in the
                ' next index.
                tTable.CreateIndex("INVOICE_FROMBD", "BADDEBT;ASOFBD;CUST_CODE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_PAIDBD", "BADDEBT;BDPAID;CUST_CODE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 7"
                lblMsg.Refresh()
                ' INVSTATUS leads this key, so within one status value invoices are grouped by
                ' customer and then ordered by invoice number.
                tTable.CreateIndex("INVOICE_INVSTATUS", "INVSTATUS;CUST_CODE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("INVOICE_CUSTINV", "CUST_CODE;INVOICE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("INVOICE")
                PBar.PerformStep()
            End If
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Invoice Documents List"
            ' CINVDOC has three indexes and a Step of 33. The CONTAINER;INVOICE key orders
            ' documents by container and then by invoice within a container.
            If OpenExcFile("CINVDOC") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Documents Index File 1"
                lblMsg.Refresh()
                IndexExists("CINVDOC")
                tTable.CreateIndex("CINVDOC_CONTAINER", "CONTAINER;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Pickup/Drop Address Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("CINVDOC_DOCID", "DOCID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Pickup/Drop Address Index File 3"
                lblMsg.Refresh()
                ' INVOICE;DOCDATE orders the documents of one invoice by DOCDATE.
                tTable.CreateIndex("CINVDOC_INVOICE", "INVOICE;DOCDATE", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
        End If
        ' MTYPE has a single index, so a Step of 100 fills the bar with one step.
        ' UpDateIndDate("MTYPE") runs after the Close.
        If ChkMtype.Checked Then
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Maintenance Type File"
            If OpenExcFile("MTYPE") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Maintenance Type Index File 1"
                lblMsg.Refresh()
                IndexExists("MTYPE")
                tTable.CreateIndex("MTYPE_MAINTTYPE", "MAINTTYPE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("MTYPE")
                PBar.PerformStep()
            End If
        End If

        ' OFFSET builds three single-column indexes with a Step of 33, which is 100 / 3 rounded
        ' down.
        If ChkOffSet.Checked Then
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Transactions Offset File"
            If OpenExcFile("OFFSET") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Offset Index File 1"
                lblMsg.Refresh()
                IndexExists("OFFSET")
                tTable.CreateIndex("OFFSET_CUSTCODE", "CUSTCODE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Offset Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("OFFSET_TRANSNO", "TRANSNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Offset Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("OFFSET_TRANSTYPE", "TRANSTYPE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("OFFSET")
                PBar.PerformStep()
            End If
        End If
        ' OTHEREQ has five indexes, and 20 is 100 / 5.
        If ChkOtherEq.Checked Then
            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "Other Equipment"
            If OpenExcFile("OTHEREQ") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Index File 1"
                lblMsg.Refresh()
                IndexExists("OTHEREQ")
                tTable.CreateIndex("OTHEREQ_PLATENO", "PLATENO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Index File 2"
                lblMsg.Refresh()
                ' REGNO;UNITNO orders units by registration value, then by unit number when two
                ' rows share a REGNO. The separate OTHEREQ_UNITNO index keys on UNITNO alone.
                tTable.CreateIndex("OTHEREQ_REGNO", "REGNO;UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("OTHEREQ_SIXID", "SIXID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("OTHEREQ_UNITNO", "UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("OTHEREQ_VIN", "VIN", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("OTHEREQ")
                PBar.PerformStep()
            End If
        End If
        ' OTHERMAINT mirrors EQMAINT but with five indexes, so its Step is 20 (100 / 5). The
        ' UNITNO;SERVICEDATE key again sits beside a unit-only index.
        If ChkOtherMaint.Checked Then
            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "Other Equipment Maintenance"
            If OpenExcFile("OTHERMAINT") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Maintenance Index File 1"
                lblMsg.Refresh()
                IndexExists("OTHERMAINT")
                tTable.CreateIndex("OTHERMAINT_MAINTTYPE", "MAINTTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Maintenance Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("OTHERMAINT_OTHERMAINTID", "OTHERMAINTID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Maintenance Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("OTHERMAINT_UNITNO", "UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Maintenance Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("OTHERMAINT_UNITDATE", "UNITNO;SERVICEDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Other Equipment Maintenance Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("OTHERMAINT_VENDOR", "VENDOR", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("OTHERMAINT")
                PBar.PerformStep()
            End If
        End If
        ' This checkbox covers PAYTYPE and then INVTYPE. Each has one index and a Step of 100.
        If ChkPaytype.Checked Then
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Payment Type"

            If OpenExcFile("PAYTYPE") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Payment Type Index File 1"
                lblMsg.Refresh()
                IndexExists("PAYTYPE")
                tTable.CreateIndex("PAYTYPE_PAYTYPE", "PAYTYPE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("PAYTYPE")
                PBar.PerformStep()
            End If
            ' The bar is reset again before INVTYPE. INVTYPE is closed without a call to
            ' UpDateIndDate, unlike PAYTYPE above.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Invoice Detail Type"

            If OpenExcFile("INVTYPE") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Detail Type Index File 1"
                lblMsg.Refresh()
                IndexExists("INVTYPE")
                tTable.CreateIndex("INVTYPE_INVTYPE", "INVTYPE", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
        End If
        ' SALESMAN has two indexes, and 50 is 100 / 2.
        If ChkSalesMan.Checked Then
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Salesman"
            If OpenExcFile("SALESMAN") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Salesman Index File 1"
                lblMsg.Refresh()
                IndexExists("SALESMAN")
                ' LASTNAME;FIRSTNAME orders people by last name, and by first name among those who
                ' share a last name. DRIVER_LASTFIRST uses the same two-field key.
                tTable.CreateIndex("SALESMAN_LASTFIRST", "LASTNAME;FIRSTNAME", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Salesman Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("SALESMAN_SALESID", "SALESID", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("SALESMAN")
                PBar.PerformStep()
            End If
        End If
        ' TRAILER builds five indexes with a Step of 20 (100 / 5), with the same key fields as
        ' OTHEREQ.
        If ChkTrailer.Checked Then
            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "Equipment (Trailer)"
            If OpenExcFile("TRAILER") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment (Trailer) Index File 1"
                lblMsg.Refresh()
                IndexExists("TRAILER")
                tTable.CreateIndex("TRAILER_PLATENO", "PLATENO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment (Trailer) Index File 1"
                lblMsg.Refresh()
                tTable.CreateIndex("TRAILER_REGNO", "REGNO;UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment (Trailer) Index File 1"
                lblMsg.Refresh()
                tTable.CreateIndex("TRAILER_SIXID", "SIXID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment (Trailer) Index File 1"
                lblMsg.Refresh()
                tTable.CreateIndex("TRAILER_UNITNO", "UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Equipment (Trailer) Index File 1"
                lblMsg.Refresh()
                tTable.CreateIndex("TRAILER_VIN", "VIN", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("TRAILER")
                PBar.PerformStep()
            End If
        End If
        ' TRANS has six indexes, and 17 is 100 / 6 rounded up.
        If ChkTrans.Checked Then
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Transaction Header"
            If OpenExcFile("TRANS") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 1"
                lblMsg.Refresh()
                IndexExists("TRANS")
                ' TRANS_CUSTCODE keys on CUSTCODE;INVOICE rather than CUSTCODE alone, so one
                ' customer's transactions are ordered by invoice.
                tTable.CreateIndex("TRANS_CUSTCODE", "CUSTCODE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_PAYTYPE", "PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_TRANSNO", "TRANSNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("TRANS_TRANSTYPE", "TRANSTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 6"
                lblMsg.Refresh()
                ' TRANSDATE;CUSTCODE;INVOICE groups transactions by date, then by customer within
                ' a date, then by invoice.
                tTable.CreateIndex("TRANS_TDATECUST", "TRANSDATE;CUSTCODE;INVOICE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("TRANS")
                PBar.PerformStep()
            End If
        End If
        ' TRMAINT has seven indexes, and its Step of 14 is 100 / 7 rounded down.
        If ChkTrMaint.Checked Then
            PBar.Step = 14
            PBar.Value = 0
            PBar.Text = "Truck Maintenance"
            If OpenExcFile("TRMAINT") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Index File 1"
                lblMsg.Refresh()
                IndexExists("TRMAINT")
                tTable.CreateIndex("TRMAINT_MAINTID", "MAINTID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("TRMAINT_MAINTTYPE", "MAINTTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Index File 3"
                lblMsg.Refresh()
                ' TRMAINT_MTYPE, TRMAINT_SERVICEDATE and TRMAINT_UNITMAINT cover the same three
                ' columns in different lead orders. This gives a key starting with maintenance
                ' type, with service date or with unit number.
                tTable.CreateIndex("TRMAINT_MTYPE", "MAINTTYPE;UNITNO;SERVICEDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("TRMAINT_SERVICEDATE", "SERVICEDATE;UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("TRMAINT_UNITNO", "UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("TRMAINT_UNITMAINT", "UNITNO;SERVICEDATE;MAINTTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("TRMAINT_VENDOR", "VENDOR", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("TRMAINT")
                PBar.PerformStep()
            End If
        End If
        ' TRUCK has nine indexes, and 11 is 100 / 9 rounded down.
        If ChkTruck.Checked Then
            PBar.Step = 11
            PBar.Value = 0
            PBar.Text = "Truck (Unit)"
            If OpenExcFile("TRUCK") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 1"
                lblMsg.Refresh()
                IndexExists("TRUCK")
                ' Several TRUCK keys append UNITNO after a leading field (INSTO, SAFETYTO, TRTYPE,
                ' OWNID), so trucks that share that value are ordered by unit number.
                tTable.CreateIndex("TRUCK_INSTO", "INSTO;UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_PLATENO", "PLATENO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_REGNO", "REGNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_SAFETYTO", "SAFETYTO;UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_SIXID", "SIXID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_TRTYPE", "TRTYPE;UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_UNITNO", "UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_VIN", "VIN", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck (Unit) Index File 9"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_OWNID", "OWNID;UNITNO", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("TRUCK")
                PBar.PerformStep()
            End If
        End If
        ' OWNER has two indexes and a Step of 50. UpDateIndDate("OWNER") runs after the Close.
        If ChkOwner.Checked Then

            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Truck Owners"

            If OpenExcFile("OWNER") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Owners Index File 1"
                lblMsg.Refresh()
                IndexExists("OWNER")
                tTable.CreateIndex("OWNER_OWNID", "OWNID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Owners Index File 2"
                lblMsg.Refresh()
                ' NAME;OWNID orders owners by name, and by OWNID when two owners share a name.
                tTable.CreateIndex("OWNER_NAME", "NAME;OWNID", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("OWNER")
                PBar.PerformStep()

            End If

        End If
        ' JOBNO has the most indexes in this method, sixteen, all built on one open tTable before
        ' the single Post and Close.
        If ChkJobNo.Checked Then
            PBar.Step = 7
            PBar.Value = 0
            PBar.Text = "Jobs File"
            If OpenExcFile("JOBNO") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 1"
                lblMsg.Refresh()
                IndexExists("JOBNO")
                tTable.CreateIndex("JOBNO_CONTAINER", "CONTAINER", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_REFNUM", "REFERENCENUM;CUST_CODE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_JOBNO", "JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 4"
                lblMsg.Refresh()
                ' A five-field key: CUST_CODE, JOBSTATUS, HOURLY, CURRENCY, then JOBNO. For one
                ' customer, jobs are grouped by status, then by HOURLY and CURRENCY, with the job
                ' number last.
                tTable.CreateIndex("JOBNO_CUSTID", "CUST_CODE;JOBSTATUS;HOURLY;CURRENCY;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_RETDOCK", "RETURNDOCK", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_ID", "ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_PICKDOCK", "PICKUPDOCK", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 8"
                lblMsg.Refresh()
                ' CUST_CODE;BOOKING;JOBSTATUS;JOBNO groups one customer's jobs by booking, then by
                ' status within a booking.
                tTable.CreateIndex("JOBNO_CUSTBOOK", "CUST_CODE;BOOKING;JOBSTATUS;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 9"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 10"
                lblMsg.Refresh()
                ' PICKUPDATE;PAYHOURLY orders jobs by pickup date, then by PAYHOURLY within a
                ' date.
                tTable.CreateIndex("JOBNO_PICKDATE", "PICKUPDATE;PAYHOURLY", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 11"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_BOOKING", "BOOKING", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 12"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_CONTAINER2", "CONTAINER2", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 13"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_DESTCITY", "DESTCITY", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 14"
                lblMsg.Refresh()
                tTable.CreateIndex("JOBNO_ORIGCITY", "ORIGCITY", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 15"
                lblMsg.Refresh()
                ' CUTOFFDATE;COMPLETE;INVOICE orders jobs by cutoff date, then by COMPLETE, then
                ' by invoice.
                tTable.CreateIndex("JOBNO_CUTOFFDATE", "CUTOFFDATE;COMPLETE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Jobs Index File 16"
                lblMsg.Refresh()
                ' JOBNO_JOBSTATUS uses the same four leading fields as JOBNO_CUSTID but with
                ' JOBSTATUS first and no JOBNO at the end.
                tTable.CreateIndex("JOBNO_JOBSTATUS", "JOBSTATUS;CUST_CODE;HOURLY;CURRENCY", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("JOBNO")
                PBar.PerformStep()
            End If

        End If
        ' TERMINAL has a single DOCKCODE index and a Step of 100. UpDateIndDate("TERMINAL") runs
        ' after the Close.
        If ChkTerminal.Checked Then
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Terminal Dock"
            If OpenExcFile("TERMINAL") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Terminal Dock Index File 1"
                lblMsg.Refresh()
                IndexExists("TERMINAL")
                tTable.CreateIndex("TERMINAL_DOCKCODE", "DOCKCODE", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("TERMINAL")
                PBar.PerformStep()
            End If
        End If

        ' This checkbox covers five tables in order: DRPAY, DRPAYHEAD, DRAMT, HOURLY and HDET.
        ' Each has its own bar reset and OpenExcFile check, so one table failing to open does not
        ' stop the rest.
        If ChkDrPay.Checked Then
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Driver Payments File"
            If OpenExcFile("DRPAY") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Payments Index File 1"
                lblMsg.Refresh()
                IndexExists("DRPAY")
                ' PAYDATE;PAIDTYPE;PAIDTO groups payments by date, then by PAIDTYPE, then by
                ' PAIDTO. DRPAY_PAIDTO keeps only the last two fields.
                tTable.CreateIndex("DRPAY_PAYDATE", "PAYDATE;PAIDTYPE;PAIDTO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Payments Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("DRPAY_PAIDTO", "PAIDTYPE;PAIDTO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Payments Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("DRPAY_DRPAYNUM", "DRPAYNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Payments Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("DRPAY_DRAMTNUM", "DRAMTNUM", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("DRPAY")
                PBar.PerformStep()
            End If
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Driver Payments Header File"
            If OpenExcFile("DRPAYHEAD") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Payments Header Index File 1"
                lblMsg.Refresh()
                IndexExists("DRPAYHEAD")
                ' DRPAYHEAD_PAYDATE extends the DRPAY date key with DRPAYNUM as a fourth field, so
                ' headers for the same date, PAIDTYPE and PAIDTO are ordered by payment number.
                tTable.CreateIndex("DRPAYHEAD_PAYDATE", "PAYDATE;PAIDTYPE;PAIDTO;DRPAYNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Payments Header Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("DRPAYHEAD_PAIDTO", "PAIDTYPE;PAIDTO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Payments Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("DRPAYHEAD_DRPAYNUM", "DRPAYNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Payments Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("DRPAYHEAD_PAYTYPE", "PAYTYPE;PAIDTYPE;PAIDTO", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
            ' DRAMT has ten indexes, and 10 is 100 / 10.
            PBar.Step = 10
            PBar.Value = 0
            PBar.Text = "Driver Amounts File"
            If OpenExcFile("DRAMT") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 1"
                lblMsg.Refresh()
                IndexExists("DRAMT")
                tTable.CreateIndex("DRAMT_JOBNO", "JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 2"
                lblMsg.Refresh()
                ' DRIVERID;DRSTATUS;JOBNO orders one driver's amounts by status, then by job. Most
                ' DRAMT keys end with JOBNO, so JOBNO is the last tie-breaker within each leading
                ' value.
                tTable.CreateIndex("DRAMT_DRIVERID", "DRIVERID;DRSTATUS;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("DRAMT_UNITNO", "UNITNO;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("DRAMT_TRUNITNO", "TRUNITNO;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("DRAMT_OWNID", "OWNID;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("DRAMT_DRDATE", "DRDATE;UNITNO;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("DRAMT_DRSTATUS", "DRSTATUS;UNITNO;JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("DRAMT_DRAMTNUM", "DRAMTNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 9"
                lblMsg.Refresh()
                tTable.CreateIndex("DRAMT_DRIDDATE", "DRIVERID;DRDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Amounts Index File 10"
                lblMsg.Refresh()
                ' DRPAYNUM;DRDATE orders the amounts in one payment run by DRDATE. This is the
                ' last of the ten DRAMT indexes before Post and Close.
                tTable.CreateIndex("DRAMT_DRPAYNUM", "DRPAYNUM;DRDATE", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If


            ' HOURLY has six indexes, and 17 is 100 / 6 rounded up.
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Driver Hourly Header File"
            If OpenExcFile("HOURLY") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 1"
                lblMsg.Refresh()
                IndexExists("HOURLY")
                tTable.CreateIndex("HOURLY_HOURLYID", "HOURLYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("HOURLY_DRIVERID", "DRIVERID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("HOURLY_UNITNO", "UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("HOURLY_TRUNITNO", "TRUNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("HOURLY_OWNID", "OWNID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Status Amounts Index File 6"
                lblMsg.Refresh()
                ' STATUS;HOURLYID;DRDATE groups hourly headers by status, then by HOURLYID, then
                ' by DRDATE.
                tTable.CreateIndex("HOURLY_STATUS", "STATUS;HOURLYID;DRDATE", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If

            ' HDET has four indexes, and 25 is 100 / 4. HOURLYID;JOBNO in the last index orders
            ' detail rows for one hourly header by job.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Driver Hourly Detail File"
            If OpenExcFile("HDET") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 1"
                lblMsg.Refresh()
                IndexExists("HDET")
                tTable.CreateIndex("HDET_HOURLYID", "HOURLYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("HDET_HDETID", "HDETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("HDET_JOBNO", "JOBNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Driver Hourly Amounts Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("HDET_HJOB", "HOURLYID;JOBNO", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If

        End If

        ' VENDOR has two indexes and a Step of 50. UpDateIndDate("VENDOR") runs after the Close.
        If ChkVendor.Checked Then

            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "A/P Vendor"

            If OpenExcFile("VENDOR") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Vendor Index File 1"
                lblMsg.Refresh()
                IndexExists("VENDOR")
                tTable.CreateIndex("VENDOR_VENDOR", "VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Vendor Inde Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("VENDOR_NAME", "NAME", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("VENDOR")
                PBar.PerformStep()

            End If

        End If
        ' This checkbox covers four tables in order: PAYABLE, PAYCASH, PAYDET and APTYPE. PAYABLE
        ' has five indexes, and its Step of 20 is 100 / 5.
        If ChkPayable.Checked Then

            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "A/P Payables"

            If OpenExcFile("PAYABLE") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 1"
                lblMsg.Refresh()
                IndexExists("PAYABLE")
                ' INVOICENUM;VENDOR;INVDATE puts the invoice number first, so the same number from
                ' different vendors sorts together and is told apart by VENDOR.
                tTable.CreateIndex("PAYABLE_INVOICE", "INVOICENUM;VENDOR;INVDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYABLE_VENDOR", "VENDOR;STATUS;INVOICENUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYABLE_PAYID", "PAYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYABLE_APCODE", "APCODE;INVDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 5"
                lblMsg.Refresh()
                ' VENDOR;DUEDATE;STATUS orders one vendor's payables by due date, then by status
                ' within a date.
                tTable.CreateIndex("PAYABLE_DUEDATE", "VENDOR;DUEDATE;STATUS", False, False)
                tTable.Post()
                tTable.Close()
                UpDateIndDate("PAYABLE")
                PBar.PerformStep()

            End If
            ' PAYCASH has four indexes, and 25 is 100 / 4. It is closed without a call to
            ' UpDateIndDate.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "A/P Payables Payment File"

            If OpenExcFile("PAYCASH") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payments Index File 1"
                lblMsg.Refresh()
                IndexExists("PAYCASH")
                tTable.CreateIndex("PAYCASH_PAYTRANS", "PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYCASH_VENDOR", "VENDOR;PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYCASH_PAYTYPE", "PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYCASH_PAYDATE", "PAYDATE;VENDOR", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()

            End If
            ' PAYDET has three indexes, and 33 is 100 / 3 rounded down.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "A/P Payables Payment Detail File"

            If OpenExcFile("PAYDET") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payments Detail Index File 1"
                lblMsg.Refresh()
                IndexExists("PAYDET")
                tTable.CreateIndex("PAYDET_PAYTRANS", "PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Detail Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYDET_PAYID", "PAYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Detail File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("PAYDET_INVOICE", "INVOICENUM", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()

            End If
            ' APTYPE has one index and a Step of 100. It is the last table handled before the pack
            ' stage.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "A/P Payables Type"
            If OpenExcFile("APTYPE") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Type Index File 1"
                lblMsg.Refresh()
                IndexExists("APTYPE")
                tTable.CreateIndex("APTYPE_APCODE", "APCODE", False, False)
                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If
        End If

        ' The wait cursor is set again before the final close and the pack.
        Cursor.Current = Cursors.WaitCursor
        ' vDb is closed here on every path that reaches this point. PackDatabase below is given
        ' the file path rather than a handle, so the pack runs with this program's exclusive
        ' handle already released.
        vDb.Close()
        ' The pack, the connection clear and the forced collection run only when lIndexAllNow is
        ' False. When it is True, the method goes straight to the completion message and then to
        ' btnExit_Click.
        If lIndexAllNow = False Then
            lblMsg.Text = "Packing Database - Please Wait...."
            lblMsg.Refresh()
            ' The pack uses the same joined path as the exclusive open. The two Nothing arguments
            ' and the False flag are passed as shown and do not depend on which boxes were ticked.
            VistaDBEngine.Connections.OpenDDA.PackDatabase(iDataFilePath.ToString & iDataFileName.ToString, Nothing, False, Nothing)
            ' Clearing the engine's connection list after the pack leaves no cached VistaDB
            ' connections behind before the completion message.
            VistaDBEngine.Connections.Clear()
            ' A forced collection of every generation, followed by a wait for pending finalizers,
            ' makes sure the objects released by the pack and the connection clear have been
            ' finalized before the method continues.
            GC.Collect(2, GCCollectionMode.Forced)
            GC.WaitForPendingFinalizers()
        End If
        ' The default cursor comes back before the modal completion message, so the user is not
        ' left with a wait cursor while the dialog is shown.
        Cursor.Current = Cursors.Default

        lblMsg.Text = "Re-Index Complete"
        lblMsg.Refresh()
        ' lClosed is set to True here as well as on both exclusive-open failure paths, so every
        ' path that leaves this handler normally sets it.
        lClosed = True
        ' MsgBox is modal, so the buttons below are re-enabled and btnExit_Click is called only
        ' after the user dismisses the message.
        MsgBox("LIMS System Re-Index Files Complete", MsgBoxStyle.OkOnly, "Re-Index LIMS System Data Files")
        Me.btnIndex.Enabled = True
        Me.btnExit.Enabled = True
        ' When lIndexAllNow is True, the handler ends by calling btnExit_Click directly with its
        ' own sender and e, so the exit logic runs without the user pressing that button.
        If lIndexAllNow = True Then btnExit_Click(sender, e)
    End Sub
End Class
