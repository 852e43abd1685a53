<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChgTrUnitNo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChgTrUnitNo))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.C1SL = New C1.Win.C1Sizer.C1SizerLight(Me.components)
        Me.lblTrailer = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTrUnitNo = New System.Windows.Forms.TextBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnChg = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.gbHorvRule = New System.Windows.Forms.GroupBox()
        Me.txtToUnitNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CNetHelpProvider = New System.Windows.Forms.HelpProvider()
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTrailer
        '
        Me.lblTrailer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTrailer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblTrailer, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_lblTrailer")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblTrailer, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblTrailer.Location = New System.Drawing.Point(302, 12)
        Me.lblTrailer.Name = "lblTrailer"
        Me.CNetHelpProvider.SetShowHelp(Me.lblTrailer, True)
        Me.lblTrailer.Size = New System.Drawing.Size(480, 21)
        Me.lblTrailer.TabIndex = 212
        Me.lblTrailer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label10, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_Label10")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label10, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label10.Location = New System.Drawing.Point(22, 12)
        Me.Label10.Name = "Label10"
        Me.CNetHelpProvider.SetShowHelp(Me.Label10, True)
        Me.Label10.Size = New System.Drawing.Size(124, 18)
        Me.Label10.TabIndex = 211
        Me.Label10.Text = "Trailer (Unit #):"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTrUnitNo
        '
        Me.txtTrUnitNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTrUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtTrUnitNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtTrUnitNo, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_txtTrUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtTrUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTrUnitNo.Location = New System.Drawing.Point(147, 12)
        Me.txtTrUnitNo.MaxLength = 12
        Me.txtTrUnitNo.Name = "txtTrUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtTrUnitNo, True)
        Me.txtTrUnitNo.Size = New System.Drawing.Size(147, 21)
        Me.txtTrUnitNo.TabIndex = 0
        Me.txtTrUnitNo.Tag = "TRUNITNO"
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.LightGray
        Me.lblMsg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.CNetHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_lblMsg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(302, 36)
        Me.lblMsg.Name = "lblMsg"
        Me.CNetHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(358, 24)
        Me.lblMsg.TabIndex = 255
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'btnChg
        '
        Me.btnChg.AccessibleDescription = ""
        Me.btnChg.AccessibleName = ""
        Me.btnChg.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnChg, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_btnChg")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnChg, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnChg.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnChg.Location = New System.Drawing.Point(204, 79)
        Me.btnChg.Name = "btnChg"
        Me.CNetHelpProvider.SetShowHelp(Me.btnChg, True)
        Me.btnChg.Size = New System.Drawing.Size(110, 27)
        Me.btnChg.TabIndex = 2
        Me.btnChg.Text = "&Change Unit #"
        Me.btnChg.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CNetHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_btnExit")
        Me.CNetHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(468, 79)
        Me.btnExit.Name = "btnExit"
        Me.CNetHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(110, 27)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.CNetHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_gbHorvRule")
        Me.CNetHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 71)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.CNetHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(797, 2)
        Me.gbHorvRule.TabIndex = 254
        Me.gbHorvRule.TabStop = False
        '
        'txtToUnitNo
        '
        Me.txtToUnitNo.BackColor = System.Drawing.Color.White
        Me.txtToUnitNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtToUnitNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNetHelpProvider.SetHelpKeyword(Me.txtToUnitNo, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_txtToUnitNo")
        Me.CNetHelpProvider.SetHelpNavigator(Me.txtToUnitNo, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtToUnitNo.Location = New System.Drawing.Point(147, 39)
        Me.txtToUnitNo.MaxLength = 12
        Me.txtToUnitNo.Name = "txtToUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me.txtToUnitNo, True)
        Me.txtToUnitNo.Size = New System.Drawing.Size(147, 21)
        Me.txtToUnitNo.TabIndex = 1
        Me.txtToUnitNo.Tag = ""
        '
        'Label1
        '
        Me.CNetHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_ChgTrUnitNo.htm#ChgTrUnitNo_Label1")
        Me.CNetHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(13, 39)
        Me.Label1.Name = "Label1"
        Me.CNetHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(133, 18)
        Me.Label1.TabIndex = 253
        Me.Label1.Text = "Change To Unit #:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CNetHelpProvider
        '
        Me.CNetHelpProvider.HelpNamespace = "AR.chm"
        '
        'ChgTrUnitNo
        '
        Me.C1SL.SetAutoResize(Me, True)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(793, 115)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnChg)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.txtToUnitNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTrailer)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTrUnitNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.CNetHelpProvider.SetHelpKeyword(Me, "AR_Form_ChgTrUnitNo.htm")
        Me.CNetHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChgTrUnitNo"
        Me.CNetHelpProvider.SetShowHelp(Me, True)
        Me.Text = "Change Trailer Unit Number"
        CType(Me.C1SL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents C1SL As C1.Win.C1Sizer.C1SizerLight
    Friend WithEvents lblTrailer As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTrUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnChg As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents txtToUnitNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CNetHelpProvider As System.Windows.Forms.HelpProvider
End Class
