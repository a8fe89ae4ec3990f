<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAdvancedSettings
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
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblServiceStatus = New Telerik.WinControls.UI.RadLabel()
        Me.btnRestartService = New Telerik.WinControls.UI.RadButton()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        Me.rpvAdvancedSettings = New Telerik.WinControls.UI.RadPageView()
        Me.pvpGeneral = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtCoreSettings = New Telerik.WinControls.UI.RadTextBox()
        Me.btnCommonData = New Telerik.WinControls.UI.RadButton()
        Me.pvpDPP = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.dtpSunday = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.lblSunday = New Telerik.WinControls.UI.RadLabel()
        Me.dtpSaturday = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.lblSaturday = New Telerik.WinControls.UI.RadLabel()
        Me.dtpFriday = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.lblFriday = New Telerik.WinControls.UI.RadLabel()
        Me.dtpThursday = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.lblThursday = New Telerik.WinControls.UI.RadLabel()
        Me.dtpWednesday = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.lblWednesday = New Telerik.WinControls.UI.RadLabel()
        Me.dtpTuesday = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.lblTuesday = New Telerik.WinControls.UI.RadLabel()
        Me.dtpMonday = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.lblMonday = New Telerik.WinControls.UI.RadLabel()
        Me.btnDPPSave = New Telerik.WinControls.UI.RadButton()
        Me.pnlBottom = New Telerik.WinControls.UI.RadPanel()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.lblServiceStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRestartService, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rpvAdvancedSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rpvAdvancedSettings.SuspendLayout()
        Me.pvpGeneral.SuspendLayout()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.txtCoreSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCommonData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pvpDPP.SuspendLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.dtpSunday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSunday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpSaturday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSaturday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpFriday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFriday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpThursday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblThursday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpWednesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWednesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpTuesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTuesday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtpMonday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMonday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDPPSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.RadGroupBox3.Controls.Add(Me.lblServiceStatus)
        Me.RadGroupBox3.Controls.Add(Me.btnRestartService)
        Me.RadGroupBox3.FooterImageIndex = -1
        Me.RadGroupBox3.FooterImageKey = ""
        Me.RadGroupBox3.HeaderImageIndex = -1
        Me.RadGroupBox3.HeaderImageKey = ""
        Me.RadGroupBox3.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.RadGroupBox3.HeaderText = "BRIRAVAN Data Service"
        Me.RadGroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Padding = New System.Windows.Forms.Padding(2, 18, 2, 2)
        Me.RadGroupBox3.RootElement.Padding = New System.Windows.Forms.Padding(2, 18, 2, 2)
        Me.RadGroupBox3.Size = New System.Drawing.Size(565, 74)
        Me.RadGroupBox3.TabIndex = 20
        Me.RadGroupBox3.Text = "BRIRAVAN Data Service"
        '
        'lblServiceStatus
        '
        Me.lblServiceStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceStatus.Location = New System.Drawing.Point(13, 21)
        Me.lblServiceStatus.Name = "lblServiceStatus"
        Me.lblServiceStatus.Size = New System.Drawing.Size(39, 18)
        Me.lblServiceStatus.TabIndex = 19
        Me.lblServiceStatus.Text = "Status:"
        '
        'btnRestartService
        '
        Me.btnRestartService.Location = New System.Drawing.Point(13, 45)
        Me.btnRestartService.Name = "btnRestartService"
        Me.btnRestartService.Size = New System.Drawing.Size(98, 24)
        Me.btnRestartService.TabIndex = 18
        Me.btnRestartService.Text = "R&estart Service"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(491, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(98, 24)
        Me.btnClose.TabIndex = 22
        Me.btnClose.Text = "&Close"
        '
        'rpvAdvancedSettings
        '
        Me.rpvAdvancedSettings.Controls.Add(Me.pvpGeneral)
        Me.rpvAdvancedSettings.Controls.Add(Me.pvpDPP)
        Me.rpvAdvancedSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rpvAdvancedSettings.Location = New System.Drawing.Point(0, 0)
        Me.rpvAdvancedSettings.Name = "rpvAdvancedSettings"
        Me.rpvAdvancedSettings.SelectedPage = Me.pvpGeneral
        Me.rpvAdvancedSettings.Size = New System.Drawing.Size(592, 330)
        Me.rpvAdvancedSettings.TabIndex = 23
        CType(Me.rpvAdvancedSettings.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = CType(-1, Telerik.WinControls.UI.StripViewButtons)
        '
        'pvpGeneral
        '
        Me.pvpGeneral.Controls.Add(Me.RadGroupBox2)
        Me.pvpGeneral.Controls.Add(Me.RadGroupBox3)
        Me.pvpGeneral.Location = New System.Drawing.Point(10, 37)
        Me.pvpGeneral.Name = "pvpGeneral"
        Me.pvpGeneral.Size = New System.Drawing.Size(571, 282)
        Me.pvpGeneral.Text = "General"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.RadGroupBox2.Controls.Add(Me.txtCoreSettings)
        Me.RadGroupBox2.Controls.Add(Me.btnCommonData)
        Me.RadGroupBox2.FooterImageIndex = -1
        Me.RadGroupBox2.FooterImageKey = ""
        Me.RadGroupBox2.HeaderImageIndex = -1
        Me.RadGroupBox2.HeaderImageKey = ""
        Me.RadGroupBox2.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.RadGroupBox2.HeaderText = "Application Settings"
        Me.RadGroupBox2.Location = New System.Drawing.Point(3, 83)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Padding = New System.Windows.Forms.Padding(2, 18, 2, 2)
        Me.RadGroupBox2.RootElement.Padding = New System.Windows.Forms.Padding(2, 18, 2, 2)
        Me.RadGroupBox2.Size = New System.Drawing.Size(565, 191)
        Me.RadGroupBox2.TabIndex = 22
        Me.RadGroupBox2.Text = "Application Settings"
        '
        'txtCoreSettings
        '
        Me.txtCoreSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtCoreSettings.Location = New System.Drawing.Point(5, 21)
        Me.txtCoreSettings.Multiline = True
        Me.txtCoreSettings.Name = "txtCoreSettings"
        Me.txtCoreSettings.ReadOnly = True
        Me.txtCoreSettings.RootElement.StretchVertically = True
        Me.txtCoreSettings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCoreSettings.Size = New System.Drawing.Size(555, 135)
        Me.txtCoreSettings.TabIndex = 23
        Me.txtCoreSettings.TabStop = False
        '
        'btnCommonData
        '
        Me.btnCommonData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCommonData.Location = New System.Drawing.Point(13, 162)
        Me.btnCommonData.Name = "btnCommonData"
        Me.btnCommonData.Size = New System.Drawing.Size(194, 24)
        Me.btnCommonData.TabIndex = 21
        Me.btnCommonData.Text = "Open Application Settings Folder"
        '
        'pvpDPP
        '
        Me.pvpDPP.Controls.Add(Me.RadGroupBox1)
        Me.pvpDPP.Location = New System.Drawing.Point(10, 37)
        Me.pvpDPP.Name = "pvpDPP"
        Me.pvpDPP.Size = New System.Drawing.Size(571, 282)
        Me.pvpDPP.Text = "Dental Practice Pro"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.RadGroupBox1.Controls.Add(Me.dtpSunday)
        Me.RadGroupBox1.Controls.Add(Me.lblSunday)
        Me.RadGroupBox1.Controls.Add(Me.dtpSaturday)
        Me.RadGroupBox1.Controls.Add(Me.lblSaturday)
        Me.RadGroupBox1.Controls.Add(Me.dtpFriday)
        Me.RadGroupBox1.Controls.Add(Me.lblFriday)
        Me.RadGroupBox1.Controls.Add(Me.dtpThursday)
        Me.RadGroupBox1.Controls.Add(Me.lblThursday)
        Me.RadGroupBox1.Controls.Add(Me.dtpWednesday)
        Me.RadGroupBox1.Controls.Add(Me.lblWednesday)
        Me.RadGroupBox1.Controls.Add(Me.dtpTuesday)
        Me.RadGroupBox1.Controls.Add(Me.lblTuesday)
        Me.RadGroupBox1.Controls.Add(Me.dtpMonday)
        Me.RadGroupBox1.Controls.Add(Me.lblMonday)
        Me.RadGroupBox1.Controls.Add(Me.btnDPPSave)
        Me.RadGroupBox1.FooterImageIndex = -1
        Me.RadGroupBox1.FooterImageKey = ""
        Me.RadGroupBox1.HeaderImageIndex = -1
        Me.RadGroupBox1.HeaderImageKey = ""
        Me.RadGroupBox1.HeaderMargin = New System.Windows.Forms.Padding(0)
        Me.RadGroupBox1.HeaderText = "BRIRAVAN Data Service"
        Me.RadGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(2, 18, 2, 2)
        Me.RadGroupBox1.RootElement.Padding = New System.Windows.Forms.Padding(2, 18, 2, 2)
        Me.RadGroupBox1.Size = New System.Drawing.Size(329, 228)
        Me.RadGroupBox1.TabIndex = 23
        Me.RadGroupBox1.Text = "BRIRAVAN Data Service"
        '
        'dtpSunday
        '
        Me.dtpSunday.Format = System.Windows.Forms.DateTimePickerFormat.[Time]
        Me.dtpSunday.Location = New System.Drawing.Point(81, 165)
        Me.dtpSunday.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpSunday.MinDate = New Date(CType(0, Long))
        Me.dtpSunday.Name = "dtpSunday"
        Me.dtpSunday.NullableValue = New Date(2017, 3, 14, 0, 0, 0, 0)
        Me.dtpSunday.NullDate = New Date(CType(0, Long))
        Me.dtpSunday.ShowUpDown = True
        Me.dtpSunday.Size = New System.Drawing.Size(97, 20)
        Me.dtpSunday.TabIndex = 33
        Me.dtpSunday.TabStop = False
        Me.dtpSunday.Text = "12:00:00 AM"
        Me.dtpSunday.Value = New Date(2017, 3, 14, 0, 0, 0, 0)
        '
        'lblSunday
        '
        Me.lblSunday.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSunday.Location = New System.Drawing.Point(13, 165)
        Me.lblSunday.Name = "lblSunday"
        Me.lblSunday.Size = New System.Drawing.Size(45, 18)
        Me.lblSunday.TabIndex = 32
        Me.lblSunday.Text = "Sunday:"
        '
        'dtpSaturday
        '
        Me.dtpSaturday.Format = System.Windows.Forms.DateTimePickerFormat.[Time]
        Me.dtpSaturday.Location = New System.Drawing.Point(81, 141)
        Me.dtpSaturday.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpSaturday.MinDate = New Date(CType(0, Long))
        Me.dtpSaturday.Name = "dtpSaturday"
        Me.dtpSaturday.NullableValue = New Date(2017, 3, 14, 0, 0, 0, 0)
        Me.dtpSaturday.NullDate = New Date(CType(0, Long))
        Me.dtpSaturday.ShowUpDown = True
        Me.dtpSaturday.Size = New System.Drawing.Size(97, 20)
        Me.dtpSaturday.TabIndex = 31
        Me.dtpSaturday.TabStop = False
        Me.dtpSaturday.Text = "12:00:00 AM"
        Me.dtpSaturday.Value = New Date(2017, 3, 14, 0, 0, 0, 0)
        '
        'lblSaturday
        '
        Me.lblSaturday.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaturday.Location = New System.Drawing.Point(13, 141)
        Me.lblSaturday.Name = "lblSaturday"
        Me.lblSaturday.Size = New System.Drawing.Size(53, 18)
        Me.lblSaturday.TabIndex = 30
        Me.lblSaturday.Text = "Saturday:"
        '
        'dtpFriday
        '
        Me.dtpFriday.Format = System.Windows.Forms.DateTimePickerFormat.[Time]
        Me.dtpFriday.Location = New System.Drawing.Point(81, 117)
        Me.dtpFriday.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpFriday.MinDate = New Date(CType(0, Long))
        Me.dtpFriday.Name = "dtpFriday"
        Me.dtpFriday.NullableValue = New Date(2017, 3, 14, 0, 0, 0, 0)
        Me.dtpFriday.NullDate = New Date(CType(0, Long))
        Me.dtpFriday.ShowUpDown = True
        Me.dtpFriday.Size = New System.Drawing.Size(97, 20)
        Me.dtpFriday.TabIndex = 29
        Me.dtpFriday.TabStop = False
        Me.dtpFriday.Text = "12:00:00 AM"
        Me.dtpFriday.Value = New Date(2017, 3, 14, 0, 0, 0, 0)
        '
        'lblFriday
        '
        Me.lblFriday.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFriday.Location = New System.Drawing.Point(13, 117)
        Me.lblFriday.Name = "lblFriday"
        Me.lblFriday.Size = New System.Drawing.Size(39, 18)
        Me.lblFriday.TabIndex = 28
        Me.lblFriday.Text = "Friday:"
        '
        'dtpThursday
        '
        Me.dtpThursday.Format = System.Windows.Forms.DateTimePickerFormat.[Time]
        Me.dtpThursday.Location = New System.Drawing.Point(81, 93)
        Me.dtpThursday.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpThursday.MinDate = New Date(CType(0, Long))
        Me.dtpThursday.Name = "dtpThursday"
        Me.dtpThursday.NullableValue = New Date(2017, 3, 14, 0, 0, 0, 0)
        Me.dtpThursday.NullDate = New Date(CType(0, Long))
        Me.dtpThursday.ShowUpDown = True
        Me.dtpThursday.Size = New System.Drawing.Size(97, 20)
        Me.dtpThursday.TabIndex = 27
        Me.dtpThursday.TabStop = False
        Me.dtpThursday.Text = "12:00:00 AM"
        Me.dtpThursday.Value = New Date(2017, 3, 14, 0, 0, 0, 0)
        '
        'lblThursday
        '
        Me.lblThursday.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThursday.Location = New System.Drawing.Point(13, 93)
        Me.lblThursday.Name = "lblThursday"
        Me.lblThursday.Size = New System.Drawing.Size(54, 18)
        Me.lblThursday.TabIndex = 26
        Me.lblThursday.Text = "Thursday:"
        '
        'dtpWednesday
        '
        Me.dtpWednesday.Format = System.Windows.Forms.DateTimePickerFormat.[Time]
        Me.dtpWednesday.Location = New System.Drawing.Point(81, 69)
        Me.dtpWednesday.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpWednesday.MinDate = New Date(CType(0, Long))
        Me.dtpWednesday.Name = "dtpWednesday"
        Me.dtpWednesday.NullableValue = New Date(2017, 3, 14, 0, 0, 0, 0)
        Me.dtpWednesday.NullDate = New Date(CType(0, Long))
        Me.dtpWednesday.ShowUpDown = True
        Me.dtpWednesday.Size = New System.Drawing.Size(97, 20)
        Me.dtpWednesday.TabIndex = 25
        Me.dtpWednesday.TabStop = False
        Me.dtpWednesday.Text = "12:00:00 AM"
        Me.dtpWednesday.Value = New Date(2017, 3, 14, 0, 0, 0, 0)
        '
        'lblWednesday
        '
        Me.lblWednesday.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWednesday.Location = New System.Drawing.Point(13, 69)
        Me.lblWednesday.Name = "lblWednesday"
        Me.lblWednesday.Size = New System.Drawing.Size(67, 18)
        Me.lblWednesday.TabIndex = 24
        Me.lblWednesday.Text = "Wednesday:"
        '
        'dtpTuesday
        '
        Me.dtpTuesday.Format = System.Windows.Forms.DateTimePickerFormat.[Time]
        Me.dtpTuesday.Location = New System.Drawing.Point(81, 45)
        Me.dtpTuesday.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpTuesday.MinDate = New Date(CType(0, Long))
        Me.dtpTuesday.Name = "dtpTuesday"
        Me.dtpTuesday.NullableValue = New Date(2017, 3, 14, 0, 0, 0, 0)
        Me.dtpTuesday.NullDate = New Date(CType(0, Long))
        Me.dtpTuesday.ShowUpDown = True
        Me.dtpTuesday.Size = New System.Drawing.Size(97, 20)
        Me.dtpTuesday.TabIndex = 23
        Me.dtpTuesday.TabStop = False
        Me.dtpTuesday.Text = "12:00:00 AM"
        Me.dtpTuesday.Value = New Date(2017, 3, 14, 0, 0, 0, 0)
        '
        'lblTuesday
        '
        Me.lblTuesday.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTuesday.Location = New System.Drawing.Point(13, 45)
        Me.lblTuesday.Name = "lblTuesday"
        Me.lblTuesday.Size = New System.Drawing.Size(50, 18)
        Me.lblTuesday.TabIndex = 22
        Me.lblTuesday.Text = "Tuesday:"
        '
        'dtpMonday
        '
        Me.dtpMonday.Format = System.Windows.Forms.DateTimePickerFormat.[Time]
        Me.dtpMonday.Location = New System.Drawing.Point(81, 21)
        Me.dtpMonday.MaxDate = New Date(9998, 12, 31, 0, 0, 0, 0)
        Me.dtpMonday.MinDate = New Date(CType(0, Long))
        Me.dtpMonday.Name = "dtpMonday"
        Me.dtpMonday.NullableValue = New Date(2017, 3, 14, 0, 0, 0, 0)
        Me.dtpMonday.NullDate = New Date(CType(0, Long))
        Me.dtpMonday.ShowUpDown = True
        Me.dtpMonday.Size = New System.Drawing.Size(97, 20)
        Me.dtpMonday.TabIndex = 21
        Me.dtpMonday.TabStop = False
        Me.dtpMonday.Text = "12:00:00 AM"
        Me.dtpMonday.Value = New Date(2017, 3, 14, 0, 0, 0, 0)
        '
        'lblMonday
        '
        Me.lblMonday.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonday.Location = New System.Drawing.Point(13, 21)
        Me.lblMonday.Name = "lblMonday"
        Me.lblMonday.Size = New System.Drawing.Size(50, 18)
        Me.lblMonday.TabIndex = 20
        Me.lblMonday.Text = "Monday:"
        '
        'btnDPPSave
        '
        Me.btnDPPSave.Enabled = False
        Me.btnDPPSave.Location = New System.Drawing.Point(13, 195)
        Me.btnDPPSave.Name = "btnDPPSave"
        Me.btnDPPSave.Size = New System.Drawing.Size(98, 24)
        Me.btnDPPSave.TabIndex = 18
        Me.btnDPPSave.Text = "&Save Schedule"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnClose)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 330)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(592, 29)
        Me.pnlBottom.TabIndex = 24
        '
        'FAdvancedSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 359)
        Me.Controls.Add(Me.rpvAdvancedSettings)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FAdvancedSettings"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Settings"
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.lblServiceStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRestartService, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rpvAdvancedSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rpvAdvancedSettings.ResumeLayout(False)
        Me.pvpGeneral.ResumeLayout(False)
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.txtCoreSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCommonData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pvpDPP.ResumeLayout(False)
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.dtpSunday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSunday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpSaturday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSaturday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpFriday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFriday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpThursday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblThursday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpWednesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWednesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpTuesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTuesday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtpMonday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMonday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDPPSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lblServiceStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnRestartService As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents rpvAdvancedSettings As Telerik.WinControls.UI.RadPageView
    Friend WithEvents pvpGeneral As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents pnlBottom As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pvpDPP As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents dtpSunday As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents lblSunday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtpSaturday As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents lblSaturday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtpFriday As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents lblFriday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtpThursday As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents lblThursday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtpWednesday As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents lblWednesday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtpTuesday As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents lblTuesday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtpMonday As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents lblMonday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnDPPSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCommonData As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtCoreSettings As Telerik.WinControls.UI.RadTextBox
End Class
