<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditBook
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditBook))
        Me.txtBooking = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCust_Code = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.txtReference = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtOrderNumber = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVoyage = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtVesselName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDockCode = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDestination = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtShipperId = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblShipper = New System.Windows.Forms.Label()
        Me.CmbContSize1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbContSize2 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.C1NContainers1 = New C1.Win.C1Input.C1NumericEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.C1NContainers2 = New C1.Win.C1Input.C1NumericEdit()
        Me.txtCustPO = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.C1NTotalContainers = New C1.Win.C1Input.C1NumericEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.C1NContainersLoaded = New C1.Win.C1Input.C1NumericEdit()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.C1DSailDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.C1DCutOffDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.C1DEtaDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.C1DDocCutOff = New C1.Win.C1Input.C1DateEdit()
        Me.txtShipperRef = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtStuffing = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.Label24 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblDockCode = New System.Windows.Forms.Label()
        Me.txtShippingLine = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtShipMentID = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtPickPostal = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtPickProv = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtPickCity = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtPickAddr = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtPickFrom = New System.Windows.Forms.TextBox()
        Me.C1DPickupDate = New C1.Win.C1Input.C1DateEdit()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.C1DDropDate = New C1.Win.C1Input.C1DateEdit()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ChkHourly = New System.Windows.Forms.CheckBox()
        Me.ChkPayHourly = New System.Windows.Forms.CheckBox()
        Me.txtPickDock = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        CType(Me.C1NContainers1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NContainers2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NTotalContainers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1NContainersLoaded, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DSailDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DCutOffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DEtaDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDocCutOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DPickupDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1DDropDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtBooking
        '
        Me.txtBooking.BackColor = System.Drawing.Color.White
        Me.txtBooking.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBooking.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBooking.Location = New System.Drawing.Point(190, 12)
        Me.txtBooking.MaxLength = 20
        Me.txtBooking.Name = "txtBooking"
        Me.txtBooking.Size = New System.Drawing.Size(201, 21)
        Me.txtBooking.TabIndex = 0
        Me.txtBooking.Tag = "BOOKING"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(36, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(153, 18)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = "Booking Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCust_Code
        '
        Me.txtCust_Code.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCust_Code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCust_Code.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCust_Code.Location = New System.Drawing.Point(190, 39)
        Me.txtCust_Code.MaxLength = 20
        Me.txtCust_Code.Name = "txtCust_Code"
        Me.txtCust_Code.Size = New System.Drawing.Size(201, 21)
        Me.txtCust_Code.TabIndex = 1
        Me.txtCust_Code.Tag = "CUST_CODE"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(36, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 18)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "Customer Code:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCustName
        '
        Me.lblCustName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCustName.Location = New System.Drawing.Point(397, 38)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.Size = New System.Drawing.Size(431, 19)
        Me.lblCustName.TabIndex = 130
        '
        'txtReference
        '
        Me.txtReference.BackColor = System.Drawing.Color.White
        Me.txtReference.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtReference.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReference.Location = New System.Drawing.Point(190, 66)
        Me.txtReference.MaxLength = 20
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(201, 21)
        Me.txtReference.TabIndex = 2
        Me.txtReference.Tag = "REFERENCE"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 18)
        Me.Label3.TabIndex = 132
        Me.Label3.Text = "Customer Reference Number:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOrderNumber
        '
        Me.txtOrderNumber.BackColor = System.Drawing.Color.White
        Me.txtOrderNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtOrderNumber.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNumber.Location = New System.Drawing.Point(190, 93)
        Me.txtOrderNumber.MaxLength = 20
        Me.txtOrderNumber.Name = "txtOrderNumber"
        Me.txtOrderNumber.Size = New System.Drawing.Size(201, 21)
        Me.txtOrderNumber.TabIndex = 4
        Me.txtOrderNumber.Tag = "ORDERNUMBER"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 18)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "Order Number:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVoyage
        '
        Me.txtVoyage.BackColor = System.Drawing.Color.White
        Me.txtVoyage.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVoyage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoyage.Location = New System.Drawing.Point(190, 120)
        Me.txtVoyage.MaxLength = 15
        Me.txtVoyage.Name = "txtVoyage"
        Me.txtVoyage.Size = New System.Drawing.Size(153, 21)
        Me.txtVoyage.TabIndex = 5
        Me.txtVoyage.Tag = "VOYAGE"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(36, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(153, 18)
        Me.Label5.TabIndex = 136
        Me.Label5.Text = "Voyage:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVesselName
        '
        Me.txtVesselName.BackColor = System.Drawing.Color.White
        Me.txtVesselName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVesselName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVesselName.Location = New System.Drawing.Point(190, 147)
        Me.txtVesselName.MaxLength = 20
        Me.txtVesselName.Name = "txtVesselName"
        Me.txtVesselName.Size = New System.Drawing.Size(329, 21)
        Me.txtVesselName.TabIndex = 6
        Me.txtVesselName.Tag = "VESSELNAME"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(36, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(153, 18)
        Me.Label6.TabIndex = 138
        Me.Label6.Text = "Vessel Name:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDockCode
        '
        Me.txtDockCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtDockCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDockCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDockCode.Location = New System.Drawing.Point(190, 519)
        Me.txtDockCode.MaxLength = 10
        Me.txtDockCode.Name = "txtDockCode"
        Me.txtDockCode.Size = New System.Drawing.Size(141, 21)
        Me.txtDockCode.TabIndex = 26
        Me.txtDockCode.Tag = "DOCKCODE"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(36, 519)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(153, 18)
        Me.Label7.TabIndex = 140
        Me.Label7.Text = "To Terminal (Dock) Code:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDestination
        '
        Me.txtDestination.BackColor = System.Drawing.Color.White
        Me.txtDestination.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDestination.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDestination.Location = New System.Drawing.Point(190, 174)
        Me.txtDestination.MaxLength = 50
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.Size = New System.Drawing.Size(424, 21)
        Me.txtDestination.TabIndex = 7
        Me.txtDestination.Tag = "DESTINATION"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(36, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(153, 18)
        Me.Label8.TabIndex = 142
        Me.Label8.Text = "Final Destination:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShipperId
        '
        Me.txtShipperId.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtShipperId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShipperId.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipperId.Location = New System.Drawing.Point(190, 231)
        Me.txtShipperId.MaxLength = 20
        Me.txtShipperId.Name = "txtShipperId"
        Me.txtShipperId.Size = New System.Drawing.Size(201, 21)
        Me.txtShipperId.TabIndex = 9
        Me.txtShipperId.Tag = "SHIPPERID"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(36, 231)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(153, 18)
        Me.Label9.TabIndex = 144
        Me.Label9.Text = "Shipper ID:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblShipper
        '
        Me.lblShipper.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShipper.Location = New System.Drawing.Point(397, 231)
        Me.lblShipper.Name = "lblShipper"
        Me.lblShipper.Size = New System.Drawing.Size(431, 19)
        Me.lblShipper.TabIndex = 145
        '
        'CmbContSize1
        '
        Me.CmbContSize1.BackColor = System.Drawing.Color.White
        Me.CmbContSize1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbContSize1.Items.AddRange(New Object() {"", "20'", "40'", "45'", "53'"})
        Me.CmbContSize1.Location = New System.Drawing.Point(190, 294)
        Me.CmbContSize1.Name = "CmbContSize1"
        Me.CmbContSize1.Size = New System.Drawing.Size(79, 21)
        Me.CmbContSize1.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 294)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(168, 18)
        Me.Label10.TabIndex = 161
        Me.Label10.Text = "Container Size 1:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbContSize2
        '
        Me.CmbContSize2.BackColor = System.Drawing.Color.White
        Me.CmbContSize2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbContSize2.Items.AddRange(New Object() {"", "20'", "40'", "45'", "53'"})
        Me.CmbContSize2.Location = New System.Drawing.Point(190, 321)
        Me.CmbContSize2.Name = "CmbContSize2"
        Me.CmbContSize2.Size = New System.Drawing.Size(79, 21)
        Me.CmbContSize2.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(21, 321)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(168, 18)
        Me.Label11.TabIndex = 163
        Me.Label11.Text = "Container Size 2:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(296, 293)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(172, 18)
        Me.Label12.TabIndex = 176
        Me.Label12.Text = "Number of Containers:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NContainers1
        '
        Me.C1NContainers1.BackColor = System.Drawing.Color.White
        Me.C1NContainers1.DataType = GetType(Long)
        Me.C1NContainers1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NContainers1.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.C1NContainers1.Location = New System.Drawing.Point(469, 293)
        Me.C1NContainers1.Name = "C1NContainers1"
        Me.C1NContainers1.Size = New System.Drawing.Size(145, 21)
        Me.C1NContainers1.TabIndex = 13
        Me.C1NContainers1.Tag = "CONTAINERS1"
        Me.C1NContainers1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NContainers1.Value = CType(0, Long)
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(296, 321)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(172, 18)
        Me.Label13.TabIndex = 178
        Me.Label13.Text = "Number of Containers:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NContainers2
        '
        Me.C1NContainers2.BackColor = System.Drawing.Color.White
        Me.C1NContainers2.DataType = GetType(Long)
        Me.C1NContainers2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NContainers2.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.C1NContainers2.Location = New System.Drawing.Point(469, 321)
        Me.C1NContainers2.Name = "C1NContainers2"
        Me.C1NContainers2.Size = New System.Drawing.Size(145, 21)
        Me.C1NContainers2.TabIndex = 15
        Me.C1NContainers2.Tag = "CONTAINERS2"
        Me.C1NContainers2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NContainers2.Value = CType(0, Long)
        '
        'txtCustPO
        '
        Me.txtCustPO.BackColor = System.Drawing.Color.White
        Me.txtCustPO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCustPO.Location = New System.Drawing.Point(627, 66)
        Me.txtCustPO.MaxLength = 20
        Me.txtCustPO.Name = "txtCustPO"
        Me.txtCustPO.Size = New System.Drawing.Size(201, 21)
        Me.txtCustPO.TabIndex = 3
        Me.txtCustPO.Tag = "CUSTPO"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(449, 66)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(177, 18)
        Me.Label14.TabIndex = 180
        Me.Label14.Text = "Customer P.O #:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(652, 294)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(172, 18)
        Me.Label15.TabIndex = 182
        Me.Label15.Text = "Total Containers:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NTotalContainers
        '
        Me.C1NTotalContainers.BackColor = System.Drawing.Color.White
        Me.C1NTotalContainers.DataType = GetType(Long)
        Me.C1NTotalContainers.DisabledForeColor = System.Drawing.Color.Black
        Me.C1NTotalContainers.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NTotalContainers.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.C1NTotalContainers.Location = New System.Drawing.Point(825, 294)
        Me.C1NTotalContainers.Name = "C1NTotalContainers"
        Me.C1NTotalContainers.Size = New System.Drawing.Size(145, 21)
        Me.C1NTotalContainers.TabIndex = 16
        Me.C1NTotalContainers.Tag = "TOTALCONTAINERS"
        Me.C1NTotalContainers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NTotalContainers.Value = CType(0, Long)
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(652, 321)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(172, 18)
        Me.Label16.TabIndex = 184
        Me.Label16.Text = "Total Containers Loaded:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1NContainersLoaded
        '
        Me.C1NContainersLoaded.BackColor = System.Drawing.Color.White
        Me.C1NContainersLoaded.DataType = GetType(Long)
        Me.C1NContainersLoaded.DisabledForeColor = System.Drawing.Color.Black
        Me.C1NContainersLoaded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1NContainersLoaded.FormatType = C1.Win.C1Input.FormatTypeEnum.GeneralNumber
        Me.C1NContainersLoaded.Location = New System.Drawing.Point(825, 321)
        Me.C1NContainersLoaded.Name = "C1NContainersLoaded"
        Me.C1NContainersLoaded.Size = New System.Drawing.Size(145, 21)
        Me.C1NContainersLoaded.TabIndex = 17
        Me.C1NContainersLoaded.Tag = "CONTAINERSLOADED"
        Me.C1NContainersLoaded.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.C1NContainersLoaded.Value = CType(0, Long)
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 285)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1002, 2)
        Me.GroupBox1.TabIndex = 185
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Gray
        Me.GroupBox2.Location = New System.Drawing.Point(0, 546)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1002, 2)
        Me.GroupBox2.TabIndex = 186
        Me.GroupBox2.TabStop = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(77, 565)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 18)
        Me.Label17.TabIndex = 188
        Me.Label17.Text = "Sail Date:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DSailDate
        '
        Me.C1DSailDate.BackColor = System.Drawing.Color.White
        Me.C1DSailDate.Calendar.DayNameLength = 1
        Me.C1DSailDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DSailDate.EmptyAsNull = True
        Me.C1DSailDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DSailDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DSailDate.Location = New System.Drawing.Point(190, 565)
        Me.C1DSailDate.Name = "C1DSailDate"
        Me.C1DSailDate.Size = New System.Drawing.Size(143, 21)
        Me.C1DSailDate.TabIndex = 27
        Me.C1DSailDate.Tag = "SAILDATE"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(356, 565)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 18)
        Me.Label18.TabIndex = 190
        Me.Label18.Text = "Cut-Off-Date:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DCutOffDate
        '
        Me.C1DCutOffDate.BackColor = System.Drawing.Color.White
        Me.C1DCutOffDate.Calendar.DayNameLength = 1
        Me.C1DCutOffDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DCutOffDate.EmptyAsNull = True
        Me.C1DCutOffDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DCutOffDate.FormatType = C1.Win.C1Input.FormatTypeEnum.DateDayPlusMonth
        Me.C1DCutOffDate.Location = New System.Drawing.Point(469, 565)
        Me.C1DCutOffDate.Name = "C1DCutOffDate"
        Me.C1DCutOffDate.Size = New System.Drawing.Size(231, 21)
        Me.C1DCutOffDate.TabIndex = 28
        Me.C1DCutOffDate.Tag = "CUTOFFDATE"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(714, 562)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(112, 18)
        Me.Label19.TabIndex = 192
        Me.Label19.Text = "E.T.A Date:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DEtaDate
        '
        Me.C1DEtaDate.BackColor = System.Drawing.Color.White
        Me.C1DEtaDate.Calendar.DayNameLength = 1
        Me.C1DEtaDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DEtaDate.EmptyAsNull = True
        Me.C1DEtaDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DEtaDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DEtaDate.Location = New System.Drawing.Point(827, 562)
        Me.C1DEtaDate.Name = "C1DEtaDate"
        Me.C1DEtaDate.Size = New System.Drawing.Size(143, 21)
        Me.C1DEtaDate.TabIndex = 29
        Me.C1DEtaDate.Tag = "ETADATE"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(24, 592)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(165, 18)
        Me.Label20.TabIndex = 194
        Me.Label20.Text = "Document Cut-Off-Date:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDocCutOff
        '
        Me.C1DDocCutOff.BackColor = System.Drawing.Color.White
        Me.C1DDocCutOff.Calendar.DayNameLength = 1
        Me.C1DDocCutOff.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDocCutOff.EmptyAsNull = True
        Me.C1DDocCutOff.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDocCutOff.FormatType = C1.Win.C1Input.FormatTypeEnum.DateDayPlusMonth
        Me.C1DDocCutOff.Location = New System.Drawing.Point(190, 592)
        Me.C1DDocCutOff.Name = "C1DDocCutOff"
        Me.C1DDocCutOff.Size = New System.Drawing.Size(219, 21)
        Me.C1DDocCutOff.TabIndex = 30
        Me.C1DDocCutOff.Tag = "DOCCUTOFF"
        '
        'txtShipperRef
        '
        Me.txtShipperRef.BackColor = System.Drawing.Color.White
        Me.txtShipperRef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShipperRef.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipperRef.Location = New System.Drawing.Point(190, 255)
        Me.txtShipperRef.MaxLength = 20
        Me.txtShipperRef.Name = "txtShipperRef"
        Me.txtShipperRef.Size = New System.Drawing.Size(201, 21)
        Me.txtShipperRef.TabIndex = 10
        Me.txtShipperRef.Tag = "ORDERNUMBER"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 255)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(186, 18)
        Me.Label21.TabIndex = 196
        Me.Label21.Text = "Shipper Reference Number:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStuffing
        '
        Me.txtStuffing.BackColor = System.Drawing.Color.White
        Me.txtStuffing.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStuffing.Location = New System.Drawing.Point(190, 629)
        Me.txtStuffing.MaxLength = 50
        Me.txtStuffing.Name = "txtStuffing"
        Me.txtStuffing.Size = New System.Drawing.Size(424, 21)
        Me.txtStuffing.TabIndex = 31
        Me.txtStuffing.Tag = "STUFFING"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(36, 629)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(153, 18)
        Me.Label22.TabIndex = 198
        Me.Label22.Text = "Stuffing At:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtComments
        '
        Me.txtComments.BackColor = System.Drawing.Color.White
        Me.txtComments.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(190, 656)
        Me.txtComments.MaxLength = 100
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(710, 21)
        Me.txtComments.TabIndex = 34
        Me.txtComments.Tag = "COMMENTS"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(36, 656)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(153, 18)
        Me.Label23.TabIndex = 200
        Me.Label23.Text = "Comments:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Gray
        Me.GroupBox3.Location = New System.Drawing.Point(0, 683)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1002, 2)
        Me.GroupBox3.TabIndex = 201
        Me.GroupBox3.TabStop = False
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(638, 693)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(228, 25)
        Me.Label24.TabIndex = 204
        Me.Label24.Text = "Press F8 to print this window"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleDescription = ""
        Me.btnCancel.AccessibleName = ""
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(485, 691)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 27)
        Me.btnCancel.TabIndex = 36
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = ""
        Me.btnSave.AccessibleName = ""
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(337, 691)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 27)
        Me.btnSave.TabIndex = 35
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblDockCode
        '
        Me.lblDockCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDockCode.Location = New System.Drawing.Point(337, 518)
        Me.lblDockCode.Name = "lblDockCode"
        Me.lblDockCode.Size = New System.Drawing.Size(548, 19)
        Me.lblDockCode.TabIndex = 205
        '
        'txtShippingLine
        '
        Me.txtShippingLine.BackColor = System.Drawing.Color.White
        Me.txtShippingLine.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShippingLine.Location = New System.Drawing.Point(190, 201)
        Me.txtShippingLine.MaxLength = 40
        Me.txtShippingLine.Name = "txtShippingLine"
        Me.txtShippingLine.Size = New System.Drawing.Size(380, 21)
        Me.txtShippingLine.TabIndex = 8
        Me.txtShippingLine.Tag = "SHIPPINGLINE"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(36, 201)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(153, 18)
        Me.Label25.TabIndex = 207
        Me.Label25.Text = "Shipping Line:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtShipMentID
        '
        Me.txtShipMentID.BackColor = System.Drawing.Color.White
        Me.txtShipMentID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtShipMentID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShipMentID.Location = New System.Drawing.Point(627, 255)
        Me.txtShipMentID.MaxLength = 15
        Me.txtShipMentID.Name = "txtShipMentID"
        Me.txtShipMentID.Size = New System.Drawing.Size(201, 21)
        Me.txtShipMentID.TabIndex = 11
        Me.txtShipMentID.Tag = "SHIPMENTID"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(440, 255)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(186, 18)
        Me.Label26.TabIndex = 209
        Me.Label26.Text = "Shipper ID:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Gray
        Me.GroupBox4.Location = New System.Drawing.Point(0, 348)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1002, 2)
        Me.GroupBox4.TabIndex = 210
        Me.GroupBox4.TabStop = False
        '
        'txtPickPostal
        '
        Me.txtPickPostal.BackColor = System.Drawing.Color.White
        Me.txtPickPostal.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPickPostal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickPostal.Location = New System.Drawing.Point(825, 443)
        Me.txtPickPostal.MaxLength = 11
        Me.txtPickPostal.Name = "txtPickPostal"
        Me.txtPickPostal.Size = New System.Drawing.Size(112, 21)
        Me.txtPickPostal.TabIndex = 24
        Me.txtPickPostal.Tag = "PICKPOSTAL"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(664, 443)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(160, 18)
        Me.Label27.TabIndex = 222
        Me.Label27.Text = "Pickup - Postal/ZIP Code:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickProv
        '
        Me.txtPickProv.BackColor = System.Drawing.Color.White
        Me.txtPickProv.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPickProv.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickProv.Location = New System.Drawing.Point(606, 443)
        Me.txtPickProv.MaxLength = 2
        Me.txtPickProv.Name = "txtPickProv"
        Me.txtPickProv.Size = New System.Drawing.Size(41, 21)
        Me.txtPickProv.TabIndex = 23
        Me.txtPickProv.Tag = "PICKPROV"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(455, 443)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 18)
        Me.Label28.TabIndex = 221
        Me.Label28.Text = "Pickup - Province/State:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickCity
        '
        Me.txtPickCity.BackColor = System.Drawing.Color.White
        Me.txtPickCity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickCity.Location = New System.Drawing.Point(190, 443)
        Me.txtPickCity.MaxLength = 25
        Me.txtPickCity.Name = "txtPickCity"
        Me.txtPickCity.Size = New System.Drawing.Size(240, 21)
        Me.txtPickCity.TabIndex = 22
        Me.txtPickCity.Tag = "PICKCITY"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(20, 443)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(170, 18)
        Me.Label29.TabIndex = 220
        Me.Label29.Text = "Pickup - City:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickAddr
        '
        Me.txtPickAddr.BackColor = System.Drawing.Color.White
        Me.txtPickAddr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickAddr.Location = New System.Drawing.Point(190, 419)
        Me.txtPickAddr.MaxLength = 60
        Me.txtPickAddr.Name = "txtPickAddr"
        Me.txtPickAddr.Size = New System.Drawing.Size(570, 21)
        Me.txtPickAddr.TabIndex = 21
        Me.txtPickAddr.Tag = "PICKADDR"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(20, 419)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(170, 18)
        Me.Label30.TabIndex = 219
        Me.Label30.Text = "Pickup Address:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(77, 367)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(112, 18)
        Me.Label31.TabIndex = 218
        Me.Label31.Text = "Pickup Date:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(20, 394)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(170, 18)
        Me.Label32.TabIndex = 217
        Me.Label32.Text = "Pickup From:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPickFrom
        '
        Me.txtPickFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPickFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickFrom.Location = New System.Drawing.Point(190, 394)
        Me.txtPickFrom.MaxLength = 50
        Me.txtPickFrom.Name = "txtPickFrom"
        Me.txtPickFrom.Size = New System.Drawing.Size(482, 21)
        Me.txtPickFrom.TabIndex = 20
        Me.txtPickFrom.Tag = "PICKFROM"
        '
        'C1DPickupDate
        '
        Me.C1DPickupDate.BackColor = System.Drawing.Color.White
        Me.C1DPickupDate.Calendar.DayNameLength = 1
        Me.C1DPickupDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DPickupDate.EmptyAsNull = True
        Me.C1DPickupDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DPickupDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DPickupDate.Location = New System.Drawing.Point(190, 367)
        Me.C1DPickupDate.Name = "C1DPickupDate"
        Me.C1DPickupDate.Size = New System.Drawing.Size(143, 21)
        Me.C1DPickupDate.TabIndex = 18
        Me.C1DPickupDate.Tag = "PICKUPDATE"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(116, 489)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(73, 18)
        Me.Label33.TabIndex = 224
        Me.Label33.Text = "Drop Date:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1DDropDate
        '
        Me.C1DDropDate.BackColor = System.Drawing.Color.White
        Me.C1DDropDate.Calendar.DayNameLength = 1
        Me.C1DDropDate.Calendar.MinDate = New Date(1980, 1, 1, 0, 0, 0, 0)
        Me.C1DDropDate.EmptyAsNull = True
        Me.C1DDropDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1DDropDate.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
        Me.C1DDropDate.Location = New System.Drawing.Point(190, 489)
        Me.C1DDropDate.Name = "C1DDropDate"
        Me.C1DDropDate.Size = New System.Drawing.Size(143, 21)
        Me.C1DDropDate.TabIndex = 25
        Me.C1DDropDate.Tag = "DROPDATE"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Gray
        Me.GroupBox5.Location = New System.Drawing.Point(0, 470)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1002, 2)
        Me.GroupBox5.TabIndex = 225
        Me.GroupBox5.TabStop = False
        '
        'ChkHourly
        '
        Me.ChkHourly.AutoSize = True
        Me.ChkHourly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkHourly.Location = New System.Drawing.Point(739, 604)
        Me.ChkHourly.Name = "ChkHourly"
        Me.ChkHourly.Size = New System.Drawing.Size(175, 19)
        Me.ChkHourly.TabIndex = 32
        Me.ChkHourly.Text = "Invoice on Hourly Basis"
        Me.ChkHourly.UseVisualStyleBackColor = True
        '
        'ChkPayHourly
        '
        Me.ChkPayHourly.AutoSize = True
        Me.ChkPayHourly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPayHourly.Location = New System.Drawing.Point(739, 631)
        Me.ChkPayHourly.Name = "ChkPayHourly"
        Me.ChkPayHourly.Size = New System.Drawing.Size(240, 19)
        Me.ChkPayHourly.TabIndex = 33
        Me.ChkPayHourly.Text = "Pay Driver/Owner on Hourly Basis"
        Me.ChkPayHourly.UseVisualStyleBackColor = True
        '
        'txtPickDock
        '
        Me.txtPickDock.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPickDock.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPickDock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickDock.Location = New System.Drawing.Point(517, 367)
        Me.txtPickDock.MaxLength = 10
        Me.txtPickDock.Name = "txtPickDock"
        Me.txtPickDock.Size = New System.Drawing.Size(141, 21)
        Me.txtPickDock.TabIndex = 19
        Me.txtPickDock.Tag = "PICKDOCK"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(339, 367)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(177, 18)
        Me.Label34.TabIndex = 227
        Me.Label34.Text = "Pickup From (Dock) Code:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'C1SL
        '
        Me.C1SL.SetAutoResize(Me, True)
        '
        'EditBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1001, 736)
        Me.Controls.Add(Me.txtPickDock)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.ChkPayHourly)
        Me.Controls.Add(Me.ChkHourly)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.C1DDropDate)
        Me.Controls.Add(Me.txtPickPostal)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtPickProv)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtPickCity)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtPickAddr)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtPickFrom)
        Me.Controls.Add(Me.C1DPickupDate)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.txtShipMentID)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtShippingLine)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.lblDockCode)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtStuffing)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtShipperRef)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.C1DDocCutOff)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.C1DEtaDate)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.C1DCutOffDate)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.C1DSailDate)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.C1NContainersLoaded)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.C1NTotalContainers)
        Me.Controls.Add(Me.txtCustPO)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.C1NContainers2)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.C1NContainers1)
        Me.Controls.Add(Me.CmbContSize2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CmbContSize1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblShipper)
        Me.Controls.Add(Me.txtShipperId)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDestination)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDockCode)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtVesselName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtVoyage)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtOrderNumber)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtReference)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.txtCust_Code)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtBooking)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditBook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Booking Detail"
        CType(Me.C1NContainers1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NContainers2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NTotalContainers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1NContainersLoaded, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DSailDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DCutOffDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DEtaDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDocCutOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DPickupDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1DDropDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBooking As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCust_Code As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtOrderNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVoyage As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtVesselName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDockCode As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDestination As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtShipperId As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblShipper As System.Windows.Forms.Label
    Friend WithEvents CmbContSize1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbContSize2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents C1NContainers1 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents C1NContainers2 As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtCustPO As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents C1NTotalContainers As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents C1NContainersLoaded As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents C1DSailDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents C1DCutOffDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents C1DEtaDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents C1DDocCutOff As C1.Win.C1Input.C1DateEdit
    Friend WithEvents txtShipperRef As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtStuffing As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblDockCode As System.Windows.Forms.Label
    Friend WithEvents txtShippingLine As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtShipMentID As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPickPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtPickProv As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtPickCity As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtPickAddr As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtPickFrom As System.Windows.Forms.TextBox
    Friend WithEvents C1DPickupDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents C1DDropDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkHourly As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPayHourly As System.Windows.Forms.CheckBox
    Friend WithEvents txtPickDock As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
End Class
