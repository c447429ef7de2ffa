<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class UpdateForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UpdateForm))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtModel = New System.Windows.Forms.TextBox()
        Me.frmSetup = New System.Windows.Forms.GroupBox()
        Me.cmdLdFlash = New System.Windows.Forms.Button()
        Me.cmdReboot = New System.Windows.Forms.Button()
        Me.frm8065 = New System.Windows.Forms.GroupBox()
        Me.txtSvrResp = New System.Windows.Forms.TextBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.cdbHelpOpen = New System.Windows.Forms.OpenFileDialog()
        Me.cdbHelpSave = New System.Windows.Forms.SaveFileDialog()
        Me.cdbHelpFont = New System.Windows.Forms.FontDialog()
        Me.cdbHelpColor = New System.Windows.Forms.ColorDialog()
        Me.cdbHelpPrint = New System.Windows.Forms.PrintDialog()
        Me.frmCtlrAddr = New System.Windows.Forms.GroupBox()
        Me.cmdFindSrvrs = New System.Windows.Forms.Button()
        Me.combSrvrs = New System.Windows.Forms.ComboBox()
        Me.cmdLink = New System.Windows.Forms.Button()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.cmdRdID = New System.Windows.Forms.Button()
        Me.txtRev = New System.Windows.Forms.TextBox()
        Me.txtError = New System.Windows.Forms.TextBox()
        Me.frmResults = New System.Windows.Forms.GroupBox()
        Me.txtResults = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.ImageLogo = New System.Windows.Forms.PictureBox()
        Me.frmSetup.SuspendLayout()
        Me.frm8065.SuspendLayout()
        Me.frmCtlrAddr.SuspendLayout()
        Me.frmResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'UpdateForm
        '
        Me.Text = "N4865A Update Program"
        Me.ClientSize = New System.Drawing.Size(570, 434)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Icon = CType(resources.GetObject("frm1.Icon"), System.Drawing.Icon)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "UpdateForm"
        '
        'txtModel
        '
        Me.txtModel.AutoSize = False
        Me.txtModel.BackColor = System.Drawing.SystemColors.Menu
        Me.txtModel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtModel.Size = New System.Drawing.Size(329, 25)
        Me.txtModel.Location = New System.Drawing.Point(96, 0)
        Me.txtModel.TabIndex = 14
        Me.txtModel.AcceptsReturn = True
        Me.txtModel.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtModel.CausesValidation = True
        Me.txtModel.Enabled = True
        Me.txtModel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtModel.HideSelection = True
        Me.txtModel.ReadOnly = False
        Me.txtModel.Maxlength = 0
        Me.txtModel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtModel.MultiLine = False
        Me.txtModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtModel.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtModel.TabStop = True
        Me.txtModel.Visible = True
        Me.txtModel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtModel.Name = "txtModel"
        '
        'frmSetup
        '
        Me.frmSetup.Text = "    Setup"
        Me.frmSetup.Size = New System.Drawing.Size(81, 129)
        Me.frmSetup.Location = New System.Drawing.Point(392, 200)
        Me.frmSetup.TabIndex = 11
        Me.frmSetup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmSetup.BackColor = System.Drawing.SystemColors.Control
        Me.frmSetup.Enabled = True
        Me.frmSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSetup.Visible = True
        Me.frmSetup.Name = "frmSetup"
        '
        'cmdLdFlash
        '
        Me.cmdLdFlash.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdLdFlash.Text = "Prgm  Flash"
        Me.cmdLdFlash.Size = New System.Drawing.Size(49, 33)
        Me.cmdLdFlash.Location = New System.Drawing.Point(16, 32)
        Me.cmdLdFlash.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdLdFlash, "Loads file into User Flash area")
        Me.cmdLdFlash.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLdFlash.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLdFlash.CausesValidation = True
        Me.cmdLdFlash.Enabled = True
        Me.cmdLdFlash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLdFlash.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLdFlash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLdFlash.TabStop = True
        Me.cmdLdFlash.Name = "cmdLdFlash"
        '
        'cmdReboot
        '
        Me.cmdReboot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdReboot.Text = "Save +  Reboot"
        Me.cmdReboot.Size = New System.Drawing.Size(49, 33)
        Me.cmdReboot.Location = New System.Drawing.Point(16, 80)
        Me.cmdReboot.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.cmdReboot, "Commits program to flash")
        Me.cmdReboot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReboot.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReboot.CausesValidation = True
        Me.cmdReboot.Enabled = True
        Me.cmdReboot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReboot.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReboot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReboot.TabStop = True
        Me.cmdReboot.Name = "cmdReboot"
        '
        'frm8065
        '
        Me.frm8065.Text = "4865 Response"
        Me.frm8065.Size = New System.Drawing.Size(361, 65)
        Me.frm8065.Location = New System.Drawing.Point(16, 136)
        Me.frm8065.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.frm8065, "Displays ")
        Me.frm8065.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frm8065.BackColor = System.Drawing.SystemColors.Control
        Me.frm8065.Enabled = True
        Me.frm8065.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frm8065.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frm8065.Visible = True
        Me.frm8065.Name = "frm8065"
        '
        'txtSvrResp
        '
        Me.txtSvrResp.AutoSize = False
        Me.txtSvrResp.Size = New System.Drawing.Size(329, 43)
        Me.txtSvrResp.Location = New System.Drawing.Point(16, 16)
        Me.txtSvrResp.Multiline = True
        Me.txtSvrResp.TabIndex = 10
        Me.txtSvrResp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSvrResp.AcceptsReturn = True
        Me.txtSvrResp.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtSvrResp.BackColor = System.Drawing.SystemColors.Window
        Me.txtSvrResp.CausesValidation = True
        Me.txtSvrResp.Enabled = True
        Me.txtSvrResp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSvrResp.HideSelection = True
        Me.txtSvrResp.ReadOnly = False
        Me.txtSvrResp.Maxlength = 0
        Me.txtSvrResp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSvrResp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSvrResp.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSvrResp.TabStop = True
        Me.txtSvrResp.Visible = True
        Me.txtSvrResp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtSvrResp.Name = "txtSvrResp"
        '
        'Timer2
        '
        Me.Timer2.Interval = 64000
        Me.Timer2.Enabled = True
        '
        'cdbHelpOpen
        '
        Me.cdbHelpOpen.FileName = "GPIBkybd2.htm"
        '
        'frmCtlrAddr
        '
        Me.frmCtlrAddr.Text = "4865 IP Address"
        Me.frmCtlrAddr.Size = New System.Drawing.Size(393, 61)
        Me.frmCtlrAddr.Location = New System.Drawing.Point(16, 64)
        Me.frmCtlrAddr.TabIndex = 6
        Me.frmCtlrAddr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmCtlrAddr.BackColor = System.Drawing.SystemColors.Control
        Me.frmCtlrAddr.Enabled = True
        Me.frmCtlrAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmCtlrAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmCtlrAddr.Visible = True
        Me.frmCtlrAddr.Name = "frmCtlrAddr"
        '
        'cmdFindSrvrs
        '
        Me.cmdFindSrvrs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFindSrvrs.Text = "Find Servers"
        Me.cmdFindSrvrs.Size = New System.Drawing.Size(81, 33)
        Me.cmdFindSrvrs.Location = New System.Drawing.Point(8, 16)
        Me.cmdFindSrvrs.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.cmdFindSrvrs, "Looks for VXI-11 servers")
        Me.cmdFindSrvrs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFindSrvrs.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFindSrvrs.CausesValidation = True
        Me.cmdFindSrvrs.Enabled = True
        Me.cmdFindSrvrs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFindSrvrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFindSrvrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFindSrvrs.TabStop = True
        Me.cmdFindSrvrs.Name = "cmdFindSrvrs"
        '
        'combSrvrs
        '
        Me.combSrvrs.Size = New System.Drawing.Size(193, 21)
        Me.combSrvrs.Location = New System.Drawing.Point(96, 24)
        Me.combSrvrs.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.combSrvrs, "Select a found server or enter a server name before creating server link")
        Me.combSrvrs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combSrvrs.BackColor = System.Drawing.SystemColors.Window
        Me.combSrvrs.CausesValidation = True
        Me.combSrvrs.Enabled = True
        Me.combSrvrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.combSrvrs.IntegralHeight = True
        Me.combSrvrs.Cursor = System.Windows.Forms.Cursors.Default
        Me.combSrvrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.combSrvrs.Sorted = False
        Me.combSrvrs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.combSrvrs.TabStop = True
        Me.combSrvrs.Visible = True
        Me.combSrvrs.Name = "combSrvrs"
        '
        'cmdLink
        '
        Me.cmdLink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdLink.Text = "Select and Create Link"
        Me.cmdLink.Size = New System.Drawing.Size(81, 33)
        Me.cmdLink.Location = New System.Drawing.Point(296, 16)
        Me.cmdLink.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmdLink, "Creates VXI-11 link to selected server")
        Me.cmdLink.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLink.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLink.CausesValidation = True
        Me.cmdLink.Enabled = True
        Me.cmdLink.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLink.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLink.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLink.TabStop = True
        Me.cmdLink.Name = "cmdLink"
        '
        'cmdHelp
        '
        Me.cmdHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.Size = New System.Drawing.Size(92, 25)
        Me.cmdHelp.Location = New System.Drawing.Point(456, 88)
        Me.cmdHelp.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmdHelp, "Displays help file")
        Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.CausesValidation = True
        Me.cmdHelp.Enabled = True
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelp.TabStop = True
        Me.cmdHelp.Name = "cmdHelp"
        '
        'cmdRdID
        '
        Me.cmdRdID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdRdID.Text = "Read ID"
        Me.cmdRdID.Size = New System.Drawing.Size(92, 25)
        Me.cmdRdID.Location = New System.Drawing.Point(456, 120)
        Me.cmdRdID.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.cmdRdID, "Reads the ID string of the linked server")
        Me.cmdRdID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRdID.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRdID.CausesValidation = True
        Me.cmdRdID.Enabled = True
        Me.cmdRdID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRdID.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRdID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRdID.TabStop = True
        Me.cmdRdID.Name = "cmdRdID"
        '
        'txtRev
        '
        Me.txtRev.AutoSize = False
        Me.txtRev.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.txtRev.Size = New System.Drawing.Size(137, 16)
        Me.txtRev.Location = New System.Drawing.Point(280, 400)
        Me.txtRev.TabIndex = 4
        Me.txtRev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRev.AcceptsReturn = True
        Me.txtRev.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtRev.CausesValidation = True
        Me.txtRev.Enabled = True
        Me.txtRev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRev.HideSelection = True
        Me.txtRev.ReadOnly = False
        Me.txtRev.Maxlength = 0
        Me.txtRev.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRev.MultiLine = False
        Me.txtRev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRev.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRev.TabStop = True
        Me.txtRev.Visible = True
        Me.txtRev.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRev.Name = "txtRev"
        '
        'txtError
        '
        Me.txtError.AutoSize = False
        Me.txtError.Size = New System.Drawing.Size(537, 25)
        Me.txtError.Location = New System.Drawing.Point(16, 24)
        Me.txtError.TabIndex = 3
        Me.txtError.Visible = False
        Me.txtError.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtError.AcceptsReturn = True
        Me.txtError.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtError.BackColor = System.Drawing.SystemColors.Window
        Me.txtError.CausesValidation = True
        Me.txtError.Enabled = True
        Me.txtError.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtError.HideSelection = True
        Me.txtError.ReadOnly = False
        Me.txtError.Maxlength = 0
        Me.txtError.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtError.MultiLine = False
        Me.txtError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtError.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtError.TabStop = True
        Me.txtError.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtError.Name = "txtError"
        '
        'frmResults
        '
        Me.frmResults.Text = "Progress Window"
        Me.frmResults.Size = New System.Drawing.Size(361, 129)
        Me.frmResults.Location = New System.Drawing.Point(16, 216)
        Me.frmResults.TabIndex = 1
        Me.frmResults.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmResults.BackColor = System.Drawing.SystemColors.Control
        Me.frmResults.Enabled = True
        Me.frmResults.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmResults.Visible = True
        Me.frmResults.Name = "frmResults"
        '
        'txtResults
        '
        Me.txtResults.AutoSize = False
        Me.txtResults.Size = New System.Drawing.Size(329, 89)
        Me.txtResults.Location = New System.Drawing.Point(16, 32)
        Me.txtResults.Multiline = True
        Me.txtResults.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtResults, "Displays command and device responses.")
        Me.txtResults.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResults.AcceptsReturn = True
        Me.txtResults.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtResults.BackColor = System.Drawing.SystemColors.Window
        Me.txtResults.CausesValidation = True
        Me.txtResults.Enabled = True
        Me.txtResults.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResults.HideSelection = True
        Me.txtResults.ReadOnly = False
        Me.txtResults.Maxlength = 0
        Me.txtResults.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtResults.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtResults.TabStop = True
        Me.txtResults.Visible = True
        Me.txtResults.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtResults.Name = "txtResults"
        '
        'cmdExit
        '
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.Size = New System.Drawing.Size(94, 25)
        Me.cmdExit.Location = New System.Drawing.Point(456, 392)
        Me.cmdExit.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmdExit, "Exits the program")
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.CausesValidation = True
        Me.cmdExit.Enabled = True
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.TabStop = True
        Me.cmdExit.Name = "cmdExit"
        '
        'ImageLogo
        '
        Me.ImageLogo.Size = New System.Drawing.Size(156, 51)
        Me.ImageLogo.Location = New System.Drawing.Point(392, 328)
        Me.ImageLogo.Image = CType(resources.GetObject("ImageICS.Image"), System.Drawing.Image)
        Me.ImageLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImageLogo.Enabled = True
        Me.ImageLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImageLogo.Visible = True
        Me.ImageLogo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ImageLogo.Name = "ImageLogo"
        Me.Controls.Add(txtModel)
        Me.Controls.Add(frmSetup)
        Me.Controls.Add(frm8065)
        Me.Controls.Add(frmCtlrAddr)
        Me.Controls.Add(cmdHelp)
        Me.Controls.Add(cmdRdID)
        Me.Controls.Add(txtRev)
        Me.Controls.Add(txtError)
        Me.Controls.Add(frmResults)
        Me.Controls.Add(cmdExit)
        Me.Controls.Add(ImageLogo)
        Me.frmSetup.Controls.Add(cmdLdFlash)
        Me.frmSetup.Controls.Add(cmdReboot)
        Me.frm8065.Controls.Add(txtSvrResp)
        Me.frmCtlrAddr.Controls.Add(cmdFindSrvrs)
        Me.frmCtlrAddr.Controls.Add(combSrvrs)
        Me.frmCtlrAddr.Controls.Add(cmdLink)
        Me.frmResults.Controls.Add(txtResults)
        Me.frmSetup.ResumeLayout(False)
        Me.frm8065.ResumeLayout(False)
        Me.frmCtlrAddr.ResumeLayout(False)
        Me.frmResults.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Public WithEvents txtModel As System.Windows.Forms.TextBox
    Public WithEvents cmdLdFlash As System.Windows.Forms.Button
    Public WithEvents cmdReboot As System.Windows.Forms.Button
    Public WithEvents frmSetup As System.Windows.Forms.GroupBox
    Public WithEvents txtSvrResp As System.Windows.Forms.TextBox
    Public WithEvents frm8065 As System.Windows.Forms.GroupBox
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public cdbHelpOpen As System.Windows.Forms.OpenFileDialog
    Public cdbHelpSave As System.Windows.Forms.SaveFileDialog
    Public cdbHelpFont As System.Windows.Forms.FontDialog
    Public cdbHelpColor As System.Windows.Forms.ColorDialog
    Public cdbHelpPrint As System.Windows.Forms.PrintDialog
    Public WithEvents cmdFindSrvrs As System.Windows.Forms.Button
    Public WithEvents combSrvrs As System.Windows.Forms.ComboBox
    Public WithEvents cmdLink As System.Windows.Forms.Button
    Public WithEvents frmCtlrAddr As System.Windows.Forms.GroupBox
    Public WithEvents cmdHelp As System.Windows.Forms.Button
    Public WithEvents cmdRdID As System.Windows.Forms.Button
    Public WithEvents txtRev As System.Windows.Forms.TextBox
    Public WithEvents txtError As System.Windows.Forms.TextBox
    Public WithEvents txtResults As System.Windows.Forms.TextBox
    Public WithEvents frmResults As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents ImageLogo As System.Windows.Forms.PictureBox
#End Region
End Class
