Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Backup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents gbHorvRule As System.Windows.Forms.GroupBox
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents FDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblMsg As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Backup))
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.btnBackup = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.gbHorvRule = New System.Windows.Forms.GroupBox
        Me.FDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblMsg = New System.Windows.Forms.Label
        Me.SyraLioHelpProvider = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'btnBrowse
        '
        Me.btnBrowse.AccessibleDescription = ""
        Me.btnBrowse.AccessibleName = ""
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnBrowse, "AR_Form_Backup.htm#Backup_btnBrowse")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnBrowse, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBrowse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBrowse.Location = New System.Drawing.Point(704, 40)
        Me.btnBrowse.Name = "btnBrowse"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnBrowse, True)
        Me.btnBrowse.Size = New System.Drawing.Size(85, 23)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.Label1, "AR_Form_Backup.htm#Backup_Label1")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.Label1, System.Windows.Forms.HelpNavigator.Topic)
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.SyraLioHelpProvider.SetShowHelp(Me.Label1, True)
        Me.Label1.Size = New System.Drawing.Size(176, 16)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Backup To Drive / Folder:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPath
        '
        Me.txtPath.BackColor = System.Drawing.Color.White
        Me.txtPath.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.txtPath, "AR_Form_Backup.htm#Backup_txtPath")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.txtPath, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtPath.Location = New System.Drawing.Point(184, 40)
        Me.txtPath.MaxLength = 80
        Me.txtPath.Name = "txtPath"
        Me.SyraLioHelpProvider.SetShowHelp(Me.txtPath, True)
        Me.txtPath.Size = New System.Drawing.Size(504, 21)
        Me.txtPath.TabIndex = 0
        '
        'btnBackup
        '
        Me.btnBackup.AccessibleDescription = ""
        Me.btnBackup.AccessibleName = ""
        Me.btnBackup.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnBackup, "AR_Form_Backup.htm#Backup_btnBackup")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnBackup, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnBackup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBackup.Location = New System.Drawing.Point(264, 88)
        Me.btnBackup.Name = "btnBackup"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnBackup, True)
        Me.btnBackup.Size = New System.Drawing.Size(85, 27)
        Me.btnBackup.TabIndex = 1
        Me.btnBackup.Text = "&Backup"
        Me.btnBackup.UseVisualStyleBackColor = False
        '
        'btnExit
        '
        Me.btnExit.AccessibleDescription = ""
        Me.btnExit.AccessibleName = ""
        Me.btnExit.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.btnExit, "AR_Form_Backup.htm#Backup_btnExit")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.btnExit, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExit.Location = New System.Drawing.Point(448, 88)
        Me.btnExit.Name = "btnExit"
        Me.SyraLioHelpProvider.SetShowHelp(Me.btnExit, True)
        Me.btnExit.Size = New System.Drawing.Size(85, 27)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'gbHorvRule
        '
        Me.gbHorvRule.BackColor = System.Drawing.Color.Gray
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.gbHorvRule, "AR_Form_Backup.htm#Backup_gbHorvRule")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.gbHorvRule, System.Windows.Forms.HelpNavigator.Topic)
        Me.gbHorvRule.Location = New System.Drawing.Point(0, 72)
        Me.gbHorvRule.Name = "gbHorvRule"
        Me.SyraLioHelpProvider.SetShowHelp(Me.gbHorvRule, True)
        Me.gbHorvRule.Size = New System.Drawing.Size(799, 2)
        Me.gbHorvRule.TabIndex = 49
        Me.gbHorvRule.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.SyraLioHelpProvider.SetHelpKeyword(Me.lblMsg, "AR_Form_Backup.htm#Backup_lblMsg")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me.lblMsg, System.Windows.Forms.HelpNavigator.Topic)
        Me.lblMsg.Location = New System.Drawing.Point(240, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.SyraLioHelpProvider.SetShowHelp(Me.lblMsg, True)
        Me.lblMsg.Size = New System.Drawing.Size(336, 24)
        Me.lblMsg.TabIndex = 50
        Me.lblMsg.Text = "Backing up Data Base file. Please wait....."
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMsg.Visible = False
        '
        'SyraLioHelpProvider
        '
        Me.SyraLioHelpProvider.HelpNamespace = "AR.chm"
        '
        'Backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 122)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.gbHorvRule)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPath)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.SyraLioHelpProvider.SetHelpKeyword(Me, "AR_Form_Backup.htm")
        Me.SyraLioHelpProvider.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Backup"
        Me.SyraLioHelpProvider.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Backup Database"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
End Class
