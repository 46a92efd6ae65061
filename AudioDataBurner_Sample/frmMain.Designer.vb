Partial Class frmMain
#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdRegistration As System.Windows.Forms.Button
    Public WithEvents cAudioDataBurner1 As AxAudio_Data_Burner_AX.AxcAudioDataBurner
    Public WithEvents cmdAbout As System.Windows.Forms.Button
    Public WithEvents dlg As AxMSComDlg.AxCommonDialog
    Public WithEvents lblTitleName As System.Windows.Forms.Label
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents Picture1 As System.Windows.Forms.Panel
    Public WithEvents cmdDiskSize As System.Windows.Forms.Button
    Public WithEvents prg As AxMSComctlLib.AxProgressBar
    Public WithEvents frmPrg As System.Windows.Forms.GroupBox
    Public WithEvents cboSpeed As System.Windows.Forms.ComboBox
    Public WithEvents cboDrv As System.Windows.Forms.ComboBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOpenCloseDoor As System.Windows.Forms.Button
    Public WithEvents cmdRemFile As System.Windows.Forms.Button
    Public WithEvents cmdAddFile As System.Windows.Forms.Button
    Public WithEvents cmdBurn As System.Windows.Forms.Button
    Public WithEvents cmdOpenCD As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdIsEmpty As System.Windows.Forms.Button
    Public WithEvents lstFiles As AxMSComctlLib.AxListView
    Public WithEvents sbar As AxMSComctlLib.AxStatusBar
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1.Active = True
        Me.cmdRegistration = New System.Windows.Forms.Button
        Me.cAudioDataBurner1 = New AxAudio_Data_Burner_AX.AxcAudioDataBurner
        Me.cmdAbout = New System.Windows.Forms.Button
        Me.dlg = New AxMSComDlg.AxCommonDialog
        Me.Picture1 = New System.Windows.Forms.Panel
        Me.lblTitleName = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.cmdDiskSize = New System.Windows.Forms.Button
        Me.frmPrg = New System.Windows.Forms.GroupBox
        Me.prg = New AxMSComctlLib.AxProgressBar
        Me.cboSpeed = New System.Windows.Forms.ComboBox
        Me.cboDrv = New System.Windows.Forms.ComboBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOpenCloseDoor = New System.Windows.Forms.Button
        Me.cmdRemFile = New System.Windows.Forms.Button
        Me.cmdAddFile = New System.Windows.Forms.Button
        Me.cmdBurn = New System.Windows.Forms.Button
        Me.cmdOpenCD = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdIsEmpty = New System.Windows.Forms.Button
        Me.lstFiles = New AxMSComctlLib.AxListView
        Me.sbar = New AxMSComctlLib.AxStatusBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.cAudioDataBurner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dlg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.prg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Text = "Audio Data Burner ActiveX"
        Me.ClientSize = New System.Drawing.Size(488, 545)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmMain"
        Me.cmdRegistration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdRegistration.Text = "Registration >>"
        Me.cmdRegistration.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdRegistration.Size = New System.Drawing.Size(121, 33)
        Me.cmdRegistration.Location = New System.Drawing.Point(88, 488)
        Me.cmdRegistration.TabIndex = 21
        Me.cmdRegistration.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRegistration.CausesValidation = True
        Me.cmdRegistration.Enabled = True
        Me.cmdRegistration.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRegistration.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRegistration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRegistration.TabStop = True
        Me.cmdRegistration.Name = "cmdRegistration"
        Me.cAudioDataBurner1.OcxState = CType(resources.GetObject("cAudioDataBurner1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.cAudioDataBurner1.Location = New System.Drawing.Point(280, 144)
        Me.cAudioDataBurner1.Name = "cAudioDataBurner1"
        Me.cmdAbout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAbout.Text = "About"
        Me.cmdAbout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdAbout.Size = New System.Drawing.Size(65, 33)
        Me.cmdAbout.Location = New System.Drawing.Point(16, 488)
        Me.cmdAbout.TabIndex = 20
        Me.cmdAbout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAbout.CausesValidation = True
        Me.cmdAbout.Enabled = True
        Me.cmdAbout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAbout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAbout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAbout.TabStop = True
        Me.cmdAbout.Name = "cmdAbout"
        Me.dlg.OcxState = CType(resources.GetObject("dlg.OcxState"), System.Windows.Forms.AxHost.State)
        Me.dlg.Location = New System.Drawing.Point(416, 120)
        Me.dlg.Name = "dlg"
        Me.Picture1.BackColor = System.Drawing.Color.FromArgb(63, 63, 63)
        Me.Picture1.ForeColor = System.Drawing.SystemColors.InactiveBorder
        Me.Picture1.Size = New System.Drawing.Size(657, 57)
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.TabIndex = 17
        Me.Picture1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.None
        Me.Picture1.CausesValidation = True
        Me.Picture1.Enabled = True
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.TabStop = True
        Me.Picture1.Visible = True
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Name = "Picture1"
        Me.lblTitleName.Text = "Audio Data Burner AX"
        Me.lblTitleName.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lblTitleName.ForeColor = System.Drawing.Color.White
        Me.lblTitleName.Size = New System.Drawing.Size(179, 19)
        Me.lblTitleName.Location = New System.Drawing.Point(8, 8)
        Me.lblTitleName.TabIndex = 19
        Me.lblTitleName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitleName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitleName.Enabled = True
        Me.lblTitleName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitleName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitleName.UseMnemonic = True
        Me.lblTitleName.Visible = True
        Me.lblTitleName.AutoSize = True
        Me.lblTitleName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTitleName.Name = "lblTitleName"
        Me.lblTitle.Text = "Burn audio data CDs (such MP3/WMA CDs) from MP3, WAV, WMA, OGG and APE audio fil" & _
        "es."
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Size = New System.Drawing.Size(442, 13)
        Me.lblTitle.Location = New System.Drawing.Point(8, 32)
        Me.lblTitle.TabIndex = 18
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Enabled = True
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.UseMnemonic = True
        Me.lblTitle.Visible = True
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblTitle.Name = "lblTitle"
        Me.cmdDiskSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdDiskSize.Text = "Disk Size"
        Me.cmdDiskSize.Size = New System.Drawing.Size(73, 25)
        Me.cmdDiskSize.Location = New System.Drawing.Point(288, 104)
        Me.cmdDiskSize.TabIndex = 16
        Me.cmdDiskSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDiskSize.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDiskSize.CausesValidation = True
        Me.cmdDiskSize.Enabled = True
        Me.cmdDiskSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDiskSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDiskSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDiskSize.TabStop = True
        Me.cmdDiskSize.Name = "cmdDiskSize"
        Me.frmPrg.Text = "Progress"
        Me.frmPrg.Size = New System.Drawing.Size(456, 46)
        Me.frmPrg.Location = New System.Drawing.Point(16, 432)
        Me.frmPrg.TabIndex = 13
        Me.frmPrg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPrg.BackColor = System.Drawing.SystemColors.Control
        Me.frmPrg.Enabled = True
        Me.frmPrg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmPrg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPrg.Visible = True
        Me.frmPrg.Name = "frmPrg"
        Me.prg.OcxState = CType(resources.GetObject("prg.OcxState"), System.Windows.Forms.AxHost.State)
        Me.prg.Size = New System.Drawing.Size(436, 16)
        Me.prg.Location = New System.Drawing.Point(8, 24)
        Me.prg.TabIndex = 14
        Me.prg.Name = "prg"
        Me.cboSpeed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSpeed.Size = New System.Drawing.Size(126, 21)
        Me.cboSpeed.Location = New System.Drawing.Point(18, 128)
        Me.cboSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpeed.TabIndex = 9
        Me.cboSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.cboSpeed.CausesValidation = True
        Me.cboSpeed.Enabled = True
        Me.cboSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpeed.IntegralHeight = True
        Me.cboSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSpeed.Sorted = False
        Me.cboSpeed.TabStop = True
        Me.cboSpeed.Visible = True
        Me.cboSpeed.Name = "cboSpeed"
        Me.cboDrv.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDrv.Size = New System.Drawing.Size(271, 21)
        Me.cboDrv.Location = New System.Drawing.Point(16, 80)
        Me.cboDrv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDrv.TabIndex = 8
        Me.cboDrv.BackColor = System.Drawing.SystemColors.Window
        Me.cboDrv.CausesValidation = True
        Me.cboDrv.Enabled = True
        Me.cboDrv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDrv.IntegralHeight = True
        Me.cboDrv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDrv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDrv.Sorted = False
        Me.cboDrv.TabStop = True
        Me.cboDrv.Visible = True
        Me.cboDrv.Name = "cboDrv"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.Size = New System.Drawing.Size(65, 29)
        Me.cmdCancel.Location = New System.Drawing.Point(402, 160)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.CausesValidation = True
        Me.cmdCancel.Enabled = True
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.TabStop = True
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdOpenCloseDoor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOpenCloseDoor.Text = "..."
        Me.cmdOpenCloseDoor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.cmdOpenCloseDoor.Size = New System.Drawing.Size(25, 21)
        Me.cmdOpenCloseDoor.Location = New System.Drawing.Point(290, 80)
        Me.cmdOpenCloseDoor.TabIndex = 6
        Me.cmdOpenCloseDoor.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenCloseDoor.CausesValidation = True
        Me.cmdOpenCloseDoor.Enabled = True
        Me.cmdOpenCloseDoor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenCloseDoor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenCloseDoor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenCloseDoor.TabStop = True
        Me.cmdOpenCloseDoor.Name = "cmdOpenCloseDoor"
        Me.cmdRemFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdRemFile.Text = "Remove file"
        Me.cmdRemFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemFile.Size = New System.Drawing.Size(71, 29)
        Me.cmdRemFile.Location = New System.Drawing.Point(90, 160)
        Me.cmdRemFile.TabIndex = 5
        Me.cmdRemFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRemFile.CausesValidation = True
        Me.cmdRemFile.Enabled = True
        Me.cmdRemFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRemFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemFile.TabStop = True
        Me.cmdRemFile.Name = "cmdRemFile"
        Me.cmdAddFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdAddFile.Text = "Add files"
        Me.cmdAddFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddFile.Size = New System.Drawing.Size(71, 29)
        Me.cmdAddFile.Location = New System.Drawing.Point(18, 160)
        Me.cmdAddFile.TabIndex = 4
        Me.cmdAddFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddFile.CausesValidation = True
        Me.cmdAddFile.Enabled = True
        Me.cmdAddFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddFile.TabStop = True
        Me.cmdAddFile.Name = "cmdAddFile"
        Me.cmdBurn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBurn.Text = "Burn disk"
        Me.cmdBurn.Size = New System.Drawing.Size(71, 29)
        Me.cmdBurn.Location = New System.Drawing.Point(330, 160)
        Me.cmdBurn.TabIndex = 3
        Me.cmdBurn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBurn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBurn.CausesValidation = True
        Me.cmdBurn.Enabled = True
        Me.cmdBurn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBurn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBurn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBurn.TabStop = True
        Me.cmdBurn.Name = "cmdBurn"
        Me.cmdOpenCD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOpenCD.Text = "Open CD"
        Me.cmdOpenCD.Size = New System.Drawing.Size(65, 21)
        Me.cmdOpenCD.Location = New System.Drawing.Point(322, 80)
        Me.cmdOpenCD.TabIndex = 2
        Me.cmdOpenCD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpenCD.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpenCD.CausesValidation = True
        Me.cmdOpenCD.Enabled = True
        Me.cmdOpenCD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpenCD.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOpenCD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOpenCD.TabStop = True
        Me.cmdOpenCD.Name = "cmdOpenCD"
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdClose.Text = "Close CD"
        Me.cmdClose.Size = New System.Drawing.Size(65, 21)
        Me.cmdClose.Location = New System.Drawing.Point(394, 80)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.CausesValidation = True
        Me.cmdClose.Enabled = True
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.TabStop = True
        Me.cmdClose.Name = "cmdClose"
        Me.cmdIsEmpty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdIsEmpty.Text = "Is Empty?"
        Me.cmdIsEmpty.Size = New System.Drawing.Size(81, 25)
        Me.cmdIsEmpty.Location = New System.Drawing.Point(202, 104)
        Me.cmdIsEmpty.TabIndex = 0
        Me.cmdIsEmpty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIsEmpty.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIsEmpty.CausesValidation = True
        Me.cmdIsEmpty.Enabled = True
        Me.cmdIsEmpty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIsEmpty.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIsEmpty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIsEmpty.TabStop = True
        Me.cmdIsEmpty.Name = "cmdIsEmpty"
        Me.lstFiles.OcxState = CType(resources.GetObject("lstFiles.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lstFiles.Size = New System.Drawing.Size(456, 231)
        Me.lstFiles.Location = New System.Drawing.Point(16, 192)
        Me.lstFiles.TabIndex = 12
        Me.lstFiles.Name = "lstFiles"
        Me.sbar.OcxState = CType(resources.GetObject("sbar.OcxState"), System.Windows.Forms.AxHost.State)
        Me.sbar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.sbar.Size = New System.Drawing.Size(488, 16)
        Me.sbar.Location = New System.Drawing.Point(0, 529)
        Me.sbar.TabIndex = 15
        Me.sbar.Name = "sbar"
        Me.Label1.Text = "CDs:"
        Me.Label1.Size = New System.Drawing.Size(23, 13)
        Me.Label1.Location = New System.Drawing.Point(18, 64)
        Me.Label1.TabIndex = 11
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        Me.Label2.Text = "Speeds:"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.Location = New System.Drawing.Point(18, 112)
        Me.Label2.TabIndex = 10
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Enabled = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.UseMnemonic = True
        Me.Label2.Visible = True
        Me.Label2.AutoSize = True
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label2.Name = "Label2"
        Me.Controls.Add(cmdRegistration)
        Me.Controls.Add(cAudioDataBurner1)
        Me.Controls.Add(cmdAbout)
        Me.Controls.Add(dlg)
        Me.Controls.Add(Picture1)
        Me.Controls.Add(cmdDiskSize)
        Me.Controls.Add(frmPrg)
        Me.Controls.Add(cboSpeed)
        Me.Controls.Add(cboDrv)
        Me.Controls.Add(cmdCancel)
        Me.Controls.Add(cmdOpenCloseDoor)
        Me.Controls.Add(cmdRemFile)
        Me.Controls.Add(cmdAddFile)
        Me.Controls.Add(cmdBurn)
        Me.Controls.Add(cmdOpenCD)
        Me.Controls.Add(cmdClose)
        Me.Controls.Add(cmdIsEmpty)
        Me.Controls.Add(lstFiles)
        Me.Controls.Add(sbar)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Picture1.Controls.Add(lblTitleName)
        Me.Picture1.Controls.Add(lblTitle)
        Me.frmPrg.Controls.Add(prg)
        CType(Me.sbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.prg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dlg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cAudioDataBurner1, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region 
End Class
