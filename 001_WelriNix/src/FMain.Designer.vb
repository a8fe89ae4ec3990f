<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
    Inherits Telerik.WinControls.UI.RadForm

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
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtOfficeLicenseKey = New Telerik.WinControls.UI.RadTextBox()
        Me.btnRegisterKey = New Telerik.WinControls.UI.RadButton()
        Me.lblKeyStatus = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.ddlPMS = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPMSPath = New Telerik.WinControls.UI.RadTextBox()
        Me.btnPMSPath = New Telerik.WinControls.UI.RadButton()
        Me.btnUpdatePMS = New Telerik.WinControls.UI.RadButton()
        Me.btnAdvanced = New Telerik.WinControls.UI.RadButton()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        Me.pnlConnDetails = New Telerik.WinControls.UI.RadPanel()
        Me.txtErrorDetails = New Telerik.WinControls.UI.RadTextBox()
        Me.fbdPMSDataPath = New System.Windows.Forms.FolderBrowserDialog()
        Me.Office2010BlackTheme1 = New Telerik.WinControls.Themes.Office2010BlackTheme()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOfficeLicenseKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRegisterKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblKeyStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlPMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPMSPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPMSPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpdatePMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdvanced, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlConnDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConnDetails.SuspendLayout()
        CType(Me.txtErrorDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.txtOfficeLicenseKey)
        Me.RadGroupBox1.Controls.Add(Me.btnRegisterKey)
        Me.RadGroupBox1.Controls.Add(Me.lblKeyStatus)
        Me.RadGroupBox1.HeaderText = "Office License"
        Me.RadGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(2, 18, 2, 2)
        Me.RadGroupBox1.Size = New System.Drawing.Size(400, 95)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Office License"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(10, 22)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(104, 18)
        Me.RadLabel2.TabIndex = 0
        Me.RadLabel2.Text = "Office License Key:"
        '
        'txtOfficeLicenseKey
        '
        Me.txtOfficeLicenseKey.Location = New System.Drawing.Point(10, 42)
        Me.txtOfficeLicenseKey.Name = "txtOfficeLicenseKey"
        Me.txtOfficeLicenseKey.Size = New System.Drawing.Size(270, 20)
        Me.txtOfficeLicenseKey.TabIndex = 1
        '
        'btnRegisterKey
        '
        Me.btnRegisterKey.Location = New System.Drawing.Point(290, 40)
        Me.btnRegisterKey.Name = "btnRegisterKey"
        Me.btnRegisterKey.Size = New System.Drawing.Size(100, 24)
        Me.btnRegisterKey.TabIndex = 2
        Me.btnRegisterKey.Text = "&Register Key"
        '
        'lblKeyStatus
        '
        Me.lblKeyStatus.Location = New System.Drawing.Point(10, 70)
        Me.lblKeyStatus.Name = "lblKeyStatus"
        Me.lblKeyStatus.Size = New System.Drawing.Size(150, 18)
        Me.lblKeyStatus.TabIndex = 3
        Me.lblKeyStatus.Text = "Office Key Is UnRegistered"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.RadGroupBox2.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox2.Controls.Add(Me.ddlPMS)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox2.Controls.Add(Me.txtPMSPath)
        Me.RadGroupBox2.Controls.Add(Me.btnPMSPath)
        Me.RadGroupBox2.Controls.Add(Me.btnUpdatePMS)
        Me.RadGroupBox2.Controls.Add(Me.btnAdvanced)
        Me.RadGroupBox2.HeaderText = "Practice Management System"
        Me.RadGroupBox2.Location = New System.Drawing.Point(12, 113)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Padding = New System.Windows.Forms.Padding(2, 18, 2, 2)
        Me.RadGroupBox2.Size = New System.Drawing.Size(400, 110)
        Me.RadGroupBox2.TabIndex = 1
        Me.RadGroupBox2.Text = "Practice Management System"
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(10, 24)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(82, 18)
        Me.RadLabel3.TabIndex = 0
        Me.RadLabel3.Text = "Dental System:"
        '
        'ddlPMS
        '
        Me.ddlPMS.Enabled = False
        Me.ddlPMS.Location = New System.Drawing.Point(130, 22)
        Me.ddlPMS.Name = "ddlPMS"
        Me.ddlPMS.Size = New System.Drawing.Size(180, 20)
        Me.ddlPMS.TabIndex = 1
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(10, 50)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(110, 18)
        Me.RadLabel4.TabIndex = 2
        Me.RadLabel4.Text = "Dental System Path:"
        '
        'txtPMSPath
        '
        Me.txtPMSPath.Enabled = False
        Me.txtPMSPath.Location = New System.Drawing.Point(130, 48)
        Me.txtPMSPath.Name = "txtPMSPath"
        Me.txtPMSPath.Size = New System.Drawing.Size(220, 20)
        Me.txtPMSPath.TabIndex = 3
        '
        'btnPMSPath
        '
        Me.btnPMSPath.Enabled = False
        Me.btnPMSPath.Location = New System.Drawing.Point(356, 46)
        Me.btnPMSPath.Name = "btnPMSPath"
        Me.btnPMSPath.Size = New System.Drawing.Size(34, 24)
        Me.btnPMSPath.TabIndex = 4
        Me.btnPMSPath.Text = "..."
        '
        'btnUpdatePMS
        '
        Me.btnUpdatePMS.Enabled = False
        Me.btnUpdatePMS.Location = New System.Drawing.Point(130, 78)
        Me.btnUpdatePMS.Name = "btnUpdatePMS"
        Me.btnUpdatePMS.Size = New System.Drawing.Size(110, 24)
        Me.btnUpdatePMS.TabIndex = 5
        Me.btnUpdatePMS.Text = "&Update PMS"
        '
        'btnAdvanced
        '
        Me.btnAdvanced.Enabled = False
        Me.btnAdvanced.Location = New System.Drawing.Point(250, 78)
        Me.btnAdvanced.Name = "btnAdvanced"
        Me.btnAdvanced.Size = New System.Drawing.Size(140, 24)
        Me.btnAdvanced.TabIndex = 6
        Me.btnAdvanced.Text = "&Advanced Settings"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(312, 230)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 24)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "&Close"
        '
        'pnlConnDetails
        '
        Me.pnlConnDetails.Controls.Add(Me.txtErrorDetails)
        Me.pnlConnDetails.Location = New System.Drawing.Point(12, 262)
        Me.pnlConnDetails.Name = "pnlConnDetails"
        Me.pnlConnDetails.Size = New System.Drawing.Size(400, 92)
        Me.pnlConnDetails.TabIndex = 3
        Me.pnlConnDetails.Visible = False
        '
        'txtErrorDetails
        '
        Me.txtErrorDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtErrorDetails.Multiline = True
        Me.txtErrorDetails.Name = "txtErrorDetails"
        Me.txtErrorDetails.ReadOnly = True
        Me.txtErrorDetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrorDetails.TabIndex = 0
        Me.txtErrorDetails.TabStop = False
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pnlConnDetails)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FMain"
        Me.RootElement.ApplyShapeToControl = True
        Me.Size = New System.Drawing.Size(440, 298)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOfficeLicenseKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRegisterKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblKeyStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlPMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPMSPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPMSPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpdatePMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdvanced, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlConnDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConnDetails.ResumeLayout(False)
        CType(Me.txtErrorDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ddlPMS As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnUpdatePMS As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtOfficeLicenseKey As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtPMSPath As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnPMSPath As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnRegisterKey As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents fbdPMSDataPath As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Office2010BlackTheme1 As Telerik.WinControls.Themes.Office2010BlackTheme
    Friend WithEvents btnAdvanced As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlConnDetails As Telerik.WinControls.UI.RadPanel
    Friend WithEvents lblKeyStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtErrorDetails As Telerik.WinControls.UI.RadTextBox

End Class
