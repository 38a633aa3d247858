Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCTDesign
#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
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
    Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSep3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuIndex As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSep4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuContact As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents opt4mil As System.Windows.Forms.RadioButton
    Public WithEvents opt2mil As System.Windows.Forms.RadioButton
    Public WithEvents opt1mil As System.Windows.Forms.RadioButton
    Public WithEvents frameThick As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdPrint As System.Windows.Forms.Button
    Public cmnDialog1Open As System.Windows.Forms.OpenFileDialog
    Public cmnDialog1Save As System.Windows.Forms.SaveFileDialog
    Public WithEvents txtResID As System.Windows.Forms.TextBox
    Public WithEvents txtCurDens As System.Windows.Forms.TextBox
    Public WithEvents txtVoltage As System.Windows.Forms.TextBox
    Public WithEvents txtFrequency As System.Windows.Forms.TextBox
    Public WithEvents txtPriCurrent As System.Windows.Forms.TextBox
    Public WithEvents txtDutyCyc As System.Windows.Forms.TextBox
    Public WithEvents txtRatio As System.Windows.Forms.TextBox
    Public WithEvents lblCurDens As System.Windows.Forms.Label
    Public WithEvents lblVout As System.Windows.Forms.Label
    Public WithEvents lblFrequency As System.Windows.Forms.Label
    Public WithEvents lblIpri As System.Windows.Forms.Label
    Public WithEvents lblDuty As System.Windows.Forms.Label
    Public WithEvents lblTurnsRatio As System.Windows.Forms.Label
    Public WithEvents frameInputs As System.Windows.Forms.GroupBox
    Public WithEvents txtAe As System.Windows.Forms.TextBox
    Public WithEvents txtle As System.Windows.Forms.TextBox
    Public WithEvents txtAL As System.Windows.Forms.TextBox
    Public WithEvents txtOD As System.Windows.Forms.TextBox
    Public WithEvents txtHt As System.Windows.Forms.TextBox
    Public WithEvents txtID As System.Windows.Forms.TextBox
    Public WithEvents txtPartNum As System.Windows.Forms.TextBox
    Public WithEvents optFperm As System.Windows.Forms.RadioButton
    Public WithEvents optJperm As System.Windows.Forms.RadioButton
    Public WithEvents optWperm As System.Windows.Forms.RadioButton
    Public WithEvents frameMatType As System.Windows.Forms.GroupBox
    Public WithEvents optTradCT As System.Windows.Forms.RadioButton
    Public WithEvents optHall As System.Windows.Forms.RadioButton
    Public WithEvents optSMPS As System.Windows.Forms.RadioButton
    Public WithEvents frameDesType As System.Windows.Forms.GroupBox
    Public WithEvents cmdCalculate As System.Windows.Forms.Button
    Public WithEvents txtActualL As System.Windows.Forms.TextBox
    Public WithEvents txtRequiredL As System.Windows.Forms.TextBox
    Public WithEvents txtCore As System.Windows.Forms.TextBox
    Public WithEvents txtWireSize As System.Windows.Forms.TextBox
    Public WithEvents lblResID As System.Windows.Forms.Label
    Public WithEvents lblActL As System.Windows.Forms.Label
    Public WithEvents lblReqL As System.Windows.Forms.Label
    Public WithEvents lblWireSize As System.Windows.Forms.Label
    Public WithEvents lblCore As System.Windows.Forms.Label
    Public WithEvents frameOuputs As System.Windows.Forms.GroupBox
    Public WithEvents lblID As System.Windows.Forms.Label
    Public WithEvents lblle As System.Windows.Forms.Label
    Public WithEvents lblAe As System.Windows.Forms.Label
    Public WithEvents lblAL As System.Windows.Forms.Label
    Public WithEvents lblHt As System.Windows.Forms.Label
    Public WithEvents lblOD As System.Windows.Forms.Label
    Public WithEvents lblPartNum As System.Windows.Forms.Label
    Public WithEvents frameCore As System.Windows.Forms.GroupBox
    Public WithEvents imgMagLogo As System.Windows.Forms.PictureBox
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCTDesign))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.lblCurDens = New System.Windows.Forms.Label
        Me.lblVout = New System.Windows.Forms.Label
        Me.lblFrequency = New System.Windows.Forms.Label
        Me.lblIpri = New System.Windows.Forms.Label
        Me.lblDuty = New System.Windows.Forms.Label
        Me.lblTurnsRatio = New System.Windows.Forms.Label
        Me.optTradCT = New System.Windows.Forms.RadioButton
        Me.optHall = New System.Windows.Forms.RadioButton
        Me.optSMPS = New System.Windows.Forms.RadioButton
        Me.cmdCalculate = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSep2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSep3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuContents = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuIndex = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSep4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuContact = New System.Windows.Forms.ToolStripMenuItem
        Me.opt4mil = New System.Windows.Forms.RadioButton
        Me.opt2mil = New System.Windows.Forms.RadioButton
        Me.opt1mil = New System.Windows.Forms.RadioButton
        Me.frameThick = New System.Windows.Forms.GroupBox
        Me.cmnDialog1Open = New System.Windows.Forms.OpenFileDialog
        Me.cmnDialog1Save = New System.Windows.Forms.SaveFileDialog
        Me.txtResID = New System.Windows.Forms.TextBox
        Me.frameInputs = New System.Windows.Forms.GroupBox
        Me.txtCurDens = New System.Windows.Forms.TextBox
        Me.txtVoltage = New System.Windows.Forms.TextBox
        Me.txtFrequency = New System.Windows.Forms.TextBox
        Me.txtPriCurrent = New System.Windows.Forms.TextBox
        Me.txtDutyCyc = New System.Windows.Forms.TextBox
        Me.txtRatio = New System.Windows.Forms.TextBox
        Me.txtAe = New System.Windows.Forms.TextBox
        Me.txtle = New System.Windows.Forms.TextBox
        Me.txtAL = New System.Windows.Forms.TextBox
        Me.txtOD = New System.Windows.Forms.TextBox
        Me.txtHt = New System.Windows.Forms.TextBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.txtPartNum = New System.Windows.Forms.TextBox
        Me.frameMatType = New System.Windows.Forms.GroupBox
        Me.optFperm = New System.Windows.Forms.RadioButton
        Me.optJperm = New System.Windows.Forms.RadioButton
        Me.optWperm = New System.Windows.Forms.RadioButton
        Me.frameDesType = New System.Windows.Forms.GroupBox
        Me.frameOuputs = New System.Windows.Forms.GroupBox
        Me.txtActualL = New System.Windows.Forms.TextBox
        Me.txtRequiredL = New System.Windows.Forms.TextBox
        Me.txtCore = New System.Windows.Forms.TextBox
        Me.txtWireSize = New System.Windows.Forms.TextBox
        Me.lblResID = New System.Windows.Forms.Label
        Me.lblActL = New System.Windows.Forms.Label
        Me.lblReqL = New System.Windows.Forms.Label
        Me.lblWireSize = New System.Windows.Forms.Label
        Me.lblCore = New System.Windows.Forms.Label
        Me.frameCore = New System.Windows.Forms.GroupBox
        Me.lblID = New System.Windows.Forms.Label
        Me.lblle = New System.Windows.Forms.Label
        Me.lblAe = New System.Windows.Forms.Label
        Me.lblAL = New System.Windows.Forms.Label
        Me.lblHt = New System.Windows.Forms.Label
        Me.lblOD = New System.Windows.Forms.Label
        Me.lblPartNum = New System.Windows.Forms.Label
        Me.imgMagLogo = New System.Windows.Forms.PictureBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MainMenu1.SuspendLayout()
        Me.frameInputs.SuspendLayout()
        Me.frameMatType.SuspendLayout()
        Me.frameDesType.SuspendLayout()
        Me.frameOuputs.SuspendLayout()
        Me.frameCore.SuspendLayout()
        CType(Me.imgMagLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(304, 456)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(81, 25)
        Me.cmdExit.TabIndex = 42
        Me.cmdExit.Text = "E&xit"
        Me.ToolTip1.SetToolTip(Me.cmdExit, "Exit program")
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(304, 416)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(81, 25)
        Me.cmdPrint.TabIndex = 41
        Me.cmdPrint.Text = "&Print"
        Me.ToolTip1.SetToolTip(Me.cmdPrint, "Print finished design")
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'lblCurDens
        '
        Me.lblCurDens.BackColor = System.Drawing.SystemColors.Control
        Me.lblCurDens.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCurDens.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurDens.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCurDens.Location = New System.Drawing.Point(8, 115)
        Me.lblCurDens.Name = "lblCurDens"
        Me.lblCurDens.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCurDens.Size = New System.Drawing.Size(105, 33)
        Me.lblCurDens.TabIndex = 13
        Me.lblCurDens.Text = "Current Density (A/sq cm)"
        Me.ToolTip1.SetToolTip(Me.lblCurDens, "Current density for the secondary")
        '
        'lblVout
        '
        Me.lblVout.BackColor = System.Drawing.SystemColors.Control
        Me.lblVout.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVout.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVout.Location = New System.Drawing.Point(8, 24)
        Me.lblVout.Name = "lblVout"
        Me.lblVout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVout.Size = New System.Drawing.Size(121, 17)
        Me.lblVout.TabIndex = 3
        Me.lblVout.Text = "Output Voltage (V)"
        Me.ToolTip1.SetToolTip(Me.lblVout, "Secondary voltage of the current transformer")
        '
        'lblFrequency
        '
        Me.lblFrequency.BackColor = System.Drawing.SystemColors.Control
        Me.lblFrequency.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFrequency.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrequency.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFrequency.Location = New System.Drawing.Point(8, 56)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFrequency.Size = New System.Drawing.Size(121, 17)
        Me.lblFrequency.TabIndex = 5
        Me.lblFrequency.Text = "Frequency (kHz)"
        Me.ToolTip1.SetToolTip(Me.lblFrequency, "Switching frequency of the SMPS")
        '
        'lblIpri
        '
        Me.lblIpri.BackColor = System.Drawing.SystemColors.Control
        Me.lblIpri.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIpri.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIpri.Location = New System.Drawing.Point(8, 88)
        Me.lblIpri.Name = "lblIpri"
        Me.lblIpri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIpri.Size = New System.Drawing.Size(113, 17)
        Me.lblIpri.TabIndex = 7
        Me.lblIpri.Text = "Primary Current (A)"
        Me.ToolTip1.SetToolTip(Me.lblIpri, "Primary current into the current transformer")
        '
        'lblDuty
        '
        Me.lblDuty.BackColor = System.Drawing.SystemColors.Control
        Me.lblDuty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDuty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDuty.Location = New System.Drawing.Point(8, 184)
        Me.lblDuty.Name = "lblDuty"
        Me.lblDuty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDuty.Size = New System.Drawing.Size(113, 25)
        Me.lblDuty.TabIndex = 9
        Me.lblDuty.Text = "Duty Cycle"
        Me.ToolTip1.SetToolTip(Me.lblDuty, "Duty cycle of the SMPS")
        '
        'lblTurnsRatio
        '
        Me.lblTurnsRatio.BackColor = System.Drawing.SystemColors.Control
        Me.lblTurnsRatio.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTurnsRatio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurnsRatio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTurnsRatio.Location = New System.Drawing.Point(8, 152)
        Me.lblTurnsRatio.Name = "lblTurnsRatio"
        Me.lblTurnsRatio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTurnsRatio.Size = New System.Drawing.Size(105, 17)
        Me.lblTurnsRatio.TabIndex = 12
        Me.lblTurnsRatio.Text = "Turns Ratio (1:xx)"
        Me.ToolTip1.SetToolTip(Me.lblTurnsRatio, "Number of Secondary Turns")
        '
        'optTradCT
        '
        Me.optTradCT.BackColor = System.Drawing.SystemColors.Control
        Me.optTradCT.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTradCT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTradCT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTradCT.Location = New System.Drawing.Point(16, 16)
        Me.optTradCT.Name = "optTradCT"
        Me.optTradCT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTradCT.Size = New System.Drawing.Size(89, 33)
        Me.optTradCT.TabIndex = 0
        Me.optTradCT.TabStop = True
        Me.optTradCT.Text = "Traditional"
        Me.ToolTip1.SetToolTip(Me.optTradCT, "Design standard or in-line CT")
        Me.optTradCT.UseVisualStyleBackColor = False
        '
        'optHall
        '
        Me.optHall.BackColor = System.Drawing.SystemColors.Control
        Me.optHall.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHall.Location = New System.Drawing.Point(16, 48)
        Me.optHall.Name = "optHall"
        Me.optHall.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHall.Size = New System.Drawing.Size(89, 33)
        Me.optHall.TabIndex = 1
        Me.optHall.TabStop = True
        Me.optHall.Text = "Hall Effect"
        Me.ToolTip1.SetToolTip(Me.optHall, "Design Hall Effect Transformer")
        Me.optHall.UseVisualStyleBackColor = False
        '
        'optSMPS
        '
        Me.optSMPS.BackColor = System.Drawing.SystemColors.Control
        Me.optSMPS.Checked = True
        Me.optSMPS.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSMPS.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSMPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSMPS.Location = New System.Drawing.Point(16, 80)
        Me.optSMPS.Name = "optSMPS"
        Me.optSMPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSMPS.Size = New System.Drawing.Size(89, 33)
        Me.optSMPS.TabIndex = 2
        Me.optSMPS.TabStop = True
        Me.optSMPS.Text = "SMPS"
        Me.ToolTip1.SetToolTip(Me.optSMPS, "Design CT for switching power supply")
        Me.optSMPS.UseVisualStyleBackColor = False
        '
        'cmdCalculate
        '
        Me.cmdCalculate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalculate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalculate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalculate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalculate.Location = New System.Drawing.Point(304, 376)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalculate.Size = New System.Drawing.Size(81, 25)
        Me.cmdCalculate.TabIndex = 23
        Me.cmdCalculate.Text = "&Calculate"
        Me.ToolTip1.SetToolTip(Me.cmdCalculate, "Calculate design")
        Me.cmdCalculate.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(659, 24)
        Me.MainMenu1.TabIndex = 49
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSaveAs, Me.mnuSep2, Me.mnuPrint, Me.mnuSep3, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuOpen.Size = New System.Drawing.Size(185, 22)
        Me.mnuOpen.Text = "Open Design"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(185, 22)
        Me.mnuSaveAs.Text = "Save &Design As..."
        '
        'mnuSep2
        '
        Me.mnuSep2.Name = "mnuSep2"
        Me.mnuSep2.Size = New System.Drawing.Size(182, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(185, 22)
        Me.mnuPrint.Text = "Print"
        '
        'mnuSep3
        '
        Me.mnuSep3.Name = "mnuSep3"
        Me.mnuSep3.Size = New System.Drawing.Size(182, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuExit.Size = New System.Drawing.Size(185, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContents, Me.mnuIndex, Me.mnuSep4, Me.mnuAbout, Me.mnuContact})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuContents
        '
        Me.mnuContents.Name = "mnuContents"
        Me.mnuContents.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuContents.Size = New System.Drawing.Size(173, 22)
        Me.mnuContents.Text = "Contents"
        '
        'mnuIndex
        '
        Me.mnuIndex.Name = "mnuIndex"
        Me.mnuIndex.Size = New System.Drawing.Size(173, 22)
        Me.mnuIndex.Text = "Index"
        '
        'mnuSep4
        '
        Me.mnuSep4.Name = "mnuSep4"
        Me.mnuSep4.Size = New System.Drawing.Size(170, 6)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(173, 22)
        Me.mnuAbout.Text = "&About"
        '
        'mnuContact
        '
        Me.mnuContact.Name = "mnuContact"
        Me.mnuContact.Size = New System.Drawing.Size(173, 22)
        Me.mnuContact.Text = "Contact Us"
        '
        'opt4mil
        '
        Me.opt4mil.BackColor = System.Drawing.SystemColors.Control
        Me.opt4mil.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt4mil.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt4mil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt4mil.Location = New System.Drawing.Point(464, 464)
        Me.opt4mil.Name = "opt4mil"
        Me.opt4mil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt4mil.Size = New System.Drawing.Size(113, 25)
        Me.opt4mil.TabIndex = 46
        Me.opt4mil.TabStop = True
        Me.opt4mil.Text = "4 mil (0.004"")"
        Me.opt4mil.UseVisualStyleBackColor = False
        Me.opt4mil.Visible = False
        '
        'opt2mil
        '
        Me.opt2mil.BackColor = System.Drawing.SystemColors.Control
        Me.opt2mil.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt2mil.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt2mil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt2mil.Location = New System.Drawing.Point(464, 440)
        Me.opt2mil.Name = "opt2mil"
        Me.opt2mil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt2mil.Size = New System.Drawing.Size(113, 25)
        Me.opt2mil.TabIndex = 45
        Me.opt2mil.TabStop = True
        Me.opt2mil.Text = "2 mil (0.002"")"
        Me.opt2mil.UseVisualStyleBackColor = False
        Me.opt2mil.Visible = False
        '
        'opt1mil
        '
        Me.opt1mil.BackColor = System.Drawing.SystemColors.Control
        Me.opt1mil.Checked = True
        Me.opt1mil.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt1mil.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt1mil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt1mil.Location = New System.Drawing.Point(464, 416)
        Me.opt1mil.Name = "opt1mil"
        Me.opt1mil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt1mil.Size = New System.Drawing.Size(113, 25)
        Me.opt1mil.TabIndex = 44
        Me.opt1mil.TabStop = True
        Me.opt1mil.Text = "1 mil (0.001"")"
        Me.opt1mil.UseVisualStyleBackColor = False
        Me.opt1mil.Visible = False
        '
        'frameThick
        '
        Me.frameThick.BackColor = System.Drawing.SystemColors.Control
        Me.frameThick.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameThick.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameThick.Location = New System.Drawing.Point(448, 400)
        Me.frameThick.Name = "frameThick"
        Me.frameThick.Padding = New System.Windows.Forms.Padding(0)
        Me.frameThick.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameThick.Size = New System.Drawing.Size(161, 97)
        Me.frameThick.TabIndex = 43
        Me.frameThick.TabStop = False
        Me.frameThick.Text = "Material Thickness"
        Me.frameThick.Visible = False
        '
        'cmnDialog1Open
        '
        '
        'cmnDialog1Save
        '
        '
        'txtResID
        '
        Me.txtResID.AcceptsReturn = True
        Me.txtResID.BackColor = System.Drawing.Color.White
        Me.txtResID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtResID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResID.ForeColor = System.Drawing.Color.Black
        Me.txtResID.Location = New System.Drawing.Point(360, 312)
        Me.txtResID.MaxLength = 0
        Me.txtResID.Name = "txtResID"
        Me.txtResID.ReadOnly = True
        Me.txtResID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtResID.Size = New System.Drawing.Size(49, 20)
        Me.txtResID.TabIndex = 40
        Me.txtResID.TabStop = False
        Me.txtResID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frameInputs
        '
        Me.frameInputs.BackColor = System.Drawing.SystemColors.Control
        Me.frameInputs.Controls.Add(Me.txtCurDens)
        Me.frameInputs.Controls.Add(Me.txtVoltage)
        Me.frameInputs.Controls.Add(Me.txtFrequency)
        Me.frameInputs.Controls.Add(Me.txtPriCurrent)
        Me.frameInputs.Controls.Add(Me.txtDutyCyc)
        Me.frameInputs.Controls.Add(Me.txtRatio)
        Me.frameInputs.Controls.Add(Me.lblCurDens)
        Me.frameInputs.Controls.Add(Me.lblVout)
        Me.frameInputs.Controls.Add(Me.lblFrequency)
        Me.frameInputs.Controls.Add(Me.lblIpri)
        Me.frameInputs.Controls.Add(Me.lblDuty)
        Me.frameInputs.Controls.Add(Me.lblTurnsRatio)
        Me.frameInputs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameInputs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameInputs.Location = New System.Drawing.Point(16, 152)
        Me.frameInputs.Name = "frameInputs"
        Me.frameInputs.Padding = New System.Windows.Forms.Padding(0)
        Me.frameInputs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameInputs.Size = New System.Drawing.Size(185, 225)
        Me.frameInputs.TabIndex = 34
        Me.frameInputs.TabStop = False
        Me.frameInputs.Text = "Design Inputs"
        '
        'txtCurDens
        '
        Me.txtCurDens.AcceptsReturn = True
        Me.txtCurDens.BackColor = System.Drawing.SystemColors.Window
        Me.txtCurDens.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCurDens.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurDens.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCurDens.Location = New System.Drawing.Point(128, 120)
        Me.txtCurDens.MaxLength = 0
        Me.txtCurDens.Name = "txtCurDens"
        Me.txtCurDens.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCurDens.Size = New System.Drawing.Size(41, 20)
        Me.txtCurDens.TabIndex = 10
        Me.txtCurDens.Text = "400"
        Me.txtCurDens.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVoltage
        '
        Me.txtVoltage.AcceptsReturn = True
        Me.txtVoltage.BackColor = System.Drawing.SystemColors.Window
        Me.txtVoltage.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVoltage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVoltage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVoltage.Location = New System.Drawing.Point(128, 24)
        Me.txtVoltage.MaxLength = 0
        Me.txtVoltage.Name = "txtVoltage"
        Me.txtVoltage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVoltage.Size = New System.Drawing.Size(41, 20)
        Me.txtVoltage.TabIndex = 4
        Me.txtVoltage.Text = "0.8"
        Me.txtVoltage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFrequency
        '
        Me.txtFrequency.AcceptsReturn = True
        Me.txtFrequency.BackColor = System.Drawing.SystemColors.Window
        Me.txtFrequency.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFrequency.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrequency.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFrequency.Location = New System.Drawing.Point(128, 56)
        Me.txtFrequency.MaxLength = 0
        Me.txtFrequency.Name = "txtFrequency"
        Me.txtFrequency.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFrequency.Size = New System.Drawing.Size(41, 20)
        Me.txtFrequency.TabIndex = 6
        Me.txtFrequency.Text = "50"
        Me.txtFrequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPriCurrent
        '
        Me.txtPriCurrent.AcceptsReturn = True
        Me.txtPriCurrent.BackColor = System.Drawing.SystemColors.Window
        Me.txtPriCurrent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPriCurrent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPriCurrent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPriCurrent.Location = New System.Drawing.Point(128, 88)
        Me.txtPriCurrent.MaxLength = 0
        Me.txtPriCurrent.Name = "txtPriCurrent"
        Me.txtPriCurrent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPriCurrent.Size = New System.Drawing.Size(41, 20)
        Me.txtPriCurrent.TabIndex = 8
        Me.txtPriCurrent.Text = "10"
        Me.txtPriCurrent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDutyCyc
        '
        Me.txtDutyCyc.AcceptsReturn = True
        Me.txtDutyCyc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDutyCyc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDutyCyc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDutyCyc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDutyCyc.Location = New System.Drawing.Point(128, 184)
        Me.txtDutyCyc.MaxLength = 0
        Me.txtDutyCyc.Name = "txtDutyCyc"
        Me.txtDutyCyc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDutyCyc.Size = New System.Drawing.Size(41, 20)
        Me.txtDutyCyc.TabIndex = 14
        Me.txtDutyCyc.Text = "0.5"
        Me.txtDutyCyc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRatio
        '
        Me.txtRatio.AcceptsReturn = True
        Me.txtRatio.BackColor = System.Drawing.SystemColors.Window
        Me.txtRatio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRatio.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRatio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRatio.Location = New System.Drawing.Point(128, 152)
        Me.txtRatio.MaxLength = 0
        Me.txtRatio.Name = "txtRatio"
        Me.txtRatio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRatio.Size = New System.Drawing.Size(41, 20)
        Me.txtRatio.TabIndex = 11
        Me.txtRatio.Text = "100"
        Me.txtRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAe
        '
        Me.txtAe.AcceptsReturn = True
        Me.txtAe.BackColor = System.Drawing.Color.White
        Me.txtAe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAe.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAe.ForeColor = System.Drawing.Color.Black
        Me.txtAe.Location = New System.Drawing.Point(592, 296)
        Me.txtAe.MaxLength = 0
        Me.txtAe.Name = "txtAe"
        Me.txtAe.ReadOnly = True
        Me.txtAe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAe.Size = New System.Drawing.Size(49, 20)
        Me.txtAe.TabIndex = 33
        Me.txtAe.TabStop = False
        Me.txtAe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtle
        '
        Me.txtle.AcceptsReturn = True
        Me.txtle.BackColor = System.Drawing.Color.White
        Me.txtle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtle.ForeColor = System.Drawing.Color.Black
        Me.txtle.Location = New System.Drawing.Point(592, 328)
        Me.txtle.MaxLength = 0
        Me.txtle.Name = "txtle"
        Me.txtle.ReadOnly = True
        Me.txtle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtle.Size = New System.Drawing.Size(49, 20)
        Me.txtle.TabIndex = 32
        Me.txtle.TabStop = False
        Me.txtle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAL
        '
        Me.txtAL.AcceptsReturn = True
        Me.txtAL.BackColor = System.Drawing.Color.White
        Me.txtAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAL.ForeColor = System.Drawing.Color.Black
        Me.txtAL.Location = New System.Drawing.Point(592, 360)
        Me.txtAL.MaxLength = 0
        Me.txtAL.Name = "txtAL"
        Me.txtAL.ReadOnly = True
        Me.txtAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAL.Size = New System.Drawing.Size(49, 20)
        Me.txtAL.TabIndex = 31
        Me.txtAL.TabStop = False
        Me.txtAL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOD
        '
        Me.txtOD.AcceptsReturn = True
        Me.txtOD.BackColor = System.Drawing.Color.White
        Me.txtOD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOD.ForeColor = System.Drawing.Color.Black
        Me.txtOD.Location = New System.Drawing.Point(592, 232)
        Me.txtOD.MaxLength = 0
        Me.txtOD.Name = "txtOD"
        Me.txtOD.ReadOnly = True
        Me.txtOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOD.Size = New System.Drawing.Size(49, 20)
        Me.txtOD.TabIndex = 30
        Me.txtOD.TabStop = False
        Me.txtOD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHt
        '
        Me.txtHt.AcceptsReturn = True
        Me.txtHt.BackColor = System.Drawing.Color.White
        Me.txtHt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHt.ForeColor = System.Drawing.Color.Black
        Me.txtHt.Location = New System.Drawing.Point(592, 264)
        Me.txtHt.MaxLength = 0
        Me.txtHt.Name = "txtHt"
        Me.txtHt.ReadOnly = True
        Me.txtHt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHt.Size = New System.Drawing.Size(49, 20)
        Me.txtHt.TabIndex = 29
        Me.txtHt.TabStop = False
        Me.txtHt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtID
        '
        Me.txtID.AcceptsReturn = True
        Me.txtID.BackColor = System.Drawing.Color.White
        Me.txtID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.Color.Black
        Me.txtID.Location = New System.Drawing.Point(592, 200)
        Me.txtID.MaxLength = 0
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtID.Size = New System.Drawing.Size(49, 20)
        Me.txtID.TabIndex = 28
        Me.txtID.TabStop = False
        Me.txtID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPartNum
        '
        Me.txtPartNum.AcceptsReturn = True
        Me.txtPartNum.BackColor = System.Drawing.Color.White
        Me.txtPartNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPartNum.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartNum.ForeColor = System.Drawing.Color.Black
        Me.txtPartNum.Location = New System.Drawing.Point(560, 168)
        Me.txtPartNum.MaxLength = 11
        Me.txtPartNum.Name = "txtPartNum"
        Me.txtPartNum.ReadOnly = True
        Me.txtPartNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPartNum.Size = New System.Drawing.Size(81, 20)
        Me.txtPartNum.TabIndex = 27
        Me.txtPartNum.TabStop = False
        Me.txtPartNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frameMatType
        '
        Me.frameMatType.BackColor = System.Drawing.SystemColors.Control
        Me.frameMatType.Controls.Add(Me.optFperm)
        Me.frameMatType.Controls.Add(Me.optJperm)
        Me.frameMatType.Controls.Add(Me.optWperm)
        Me.frameMatType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameMatType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameMatType.Location = New System.Drawing.Point(16, 392)
        Me.frameMatType.Name = "frameMatType"
        Me.frameMatType.Padding = New System.Windows.Forms.Padding(0)
        Me.frameMatType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameMatType.Size = New System.Drawing.Size(185, 105)
        Me.frameMatType.TabIndex = 26
        Me.frameMatType.TabStop = False
        Me.frameMatType.Text = "Material"
        '
        'optFperm
        '
        Me.optFperm.BackColor = System.Drawing.SystemColors.Control
        Me.optFperm.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFperm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFperm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFperm.Location = New System.Drawing.Point(16, 16)
        Me.optFperm.Name = "optFperm"
        Me.optFperm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFperm.Size = New System.Drawing.Size(161, 33)
        Me.optFperm.TabIndex = 15
        Me.optFperm.TabStop = True
        Me.optFperm.Text = "F (3K)"
        Me.optFperm.UseVisualStyleBackColor = False
        '
        'optJperm
        '
        Me.optJperm.BackColor = System.Drawing.SystemColors.Control
        Me.optJperm.Checked = True
        Me.optJperm.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJperm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJperm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJperm.Location = New System.Drawing.Point(16, 40)
        Me.optJperm.Name = "optJperm"
        Me.optJperm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJperm.Size = New System.Drawing.Size(145, 33)
        Me.optJperm.TabIndex = 16
        Me.optJperm.TabStop = True
        Me.optJperm.Text = "J (5K)"
        Me.optJperm.UseVisualStyleBackColor = False
        '
        'optWperm
        '
        Me.optWperm.BackColor = System.Drawing.SystemColors.Control
        Me.optWperm.Cursor = System.Windows.Forms.Cursors.Default
        Me.optWperm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWperm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optWperm.Location = New System.Drawing.Point(16, 64)
        Me.optWperm.Name = "optWperm"
        Me.optWperm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optWperm.Size = New System.Drawing.Size(161, 33)
        Me.optWperm.TabIndex = 17
        Me.optWperm.TabStop = True
        Me.optWperm.Text = "W (10K)"
        Me.optWperm.UseVisualStyleBackColor = False
        '
        'frameDesType
        '
        Me.frameDesType.BackColor = System.Drawing.SystemColors.Control
        Me.frameDesType.Controls.Add(Me.optTradCT)
        Me.frameDesType.Controls.Add(Me.optHall)
        Me.frameDesType.Controls.Add(Me.optSMPS)
        Me.frameDesType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameDesType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameDesType.Location = New System.Drawing.Point(528, 32)
        Me.frameDesType.Name = "frameDesType"
        Me.frameDesType.Padding = New System.Windows.Forms.Padding(0)
        Me.frameDesType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameDesType.Size = New System.Drawing.Size(113, 121)
        Me.frameDesType.TabIndex = 25
        Me.frameDesType.TabStop = False
        Me.frameDesType.Text = "CT Type"
        '
        'frameOuputs
        '
        Me.frameOuputs.BackColor = System.Drawing.SystemColors.Control
        Me.frameOuputs.Controls.Add(Me.txtActualL)
        Me.frameOuputs.Controls.Add(Me.txtRequiredL)
        Me.frameOuputs.Controls.Add(Me.txtCore)
        Me.frameOuputs.Controls.Add(Me.txtWireSize)
        Me.frameOuputs.Controls.Add(Me.lblResID)
        Me.frameOuputs.Controls.Add(Me.lblActL)
        Me.frameOuputs.Controls.Add(Me.lblReqL)
        Me.frameOuputs.Controls.Add(Me.lblWireSize)
        Me.frameOuputs.Controls.Add(Me.lblCore)
        Me.frameOuputs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameOuputs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameOuputs.Location = New System.Drawing.Point(216, 152)
        Me.frameOuputs.Name = "frameOuputs"
        Me.frameOuputs.Padding = New System.Windows.Forms.Padding(0)
        Me.frameOuputs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameOuputs.Size = New System.Drawing.Size(217, 201)
        Me.frameOuputs.TabIndex = 35
        Me.frameOuputs.TabStop = False
        Me.frameOuputs.Text = "Design Outputs"
        '
        'txtActualL
        '
        Me.txtActualL.AcceptsReturn = True
        Me.txtActualL.BackColor = System.Drawing.Color.White
        Me.txtActualL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtActualL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActualL.ForeColor = System.Drawing.Color.Black
        Me.txtActualL.Location = New System.Drawing.Point(144, 120)
        Me.txtActualL.MaxLength = 0
        Me.txtActualL.Name = "txtActualL"
        Me.txtActualL.ReadOnly = True
        Me.txtActualL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtActualL.Size = New System.Drawing.Size(49, 20)
        Me.txtActualL.TabIndex = 39
        Me.txtActualL.TabStop = False
        Me.txtActualL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRequiredL
        '
        Me.txtRequiredL.AcceptsReturn = True
        Me.txtRequiredL.BackColor = System.Drawing.Color.White
        Me.txtRequiredL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRequiredL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRequiredL.ForeColor = System.Drawing.Color.Black
        Me.txtRequiredL.Location = New System.Drawing.Point(144, 24)
        Me.txtRequiredL.MaxLength = 0
        Me.txtRequiredL.Name = "txtRequiredL"
        Me.txtRequiredL.ReadOnly = True
        Me.txtRequiredL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRequiredL.Size = New System.Drawing.Size(49, 20)
        Me.txtRequiredL.TabIndex = 38
        Me.txtRequiredL.TabStop = False
        Me.txtRequiredL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCore
        '
        Me.txtCore.AcceptsReturn = True
        Me.txtCore.BackColor = System.Drawing.Color.White
        Me.txtCore.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCore.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCore.ForeColor = System.Drawing.Color.Black
        Me.txtCore.Location = New System.Drawing.Point(112, 88)
        Me.txtCore.MaxLength = 11
        Me.txtCore.Name = "txtCore"
        Me.txtCore.ReadOnly = True
        Me.txtCore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCore.Size = New System.Drawing.Size(81, 20)
        Me.txtCore.TabIndex = 37
        Me.txtCore.TabStop = False
        Me.txtCore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWireSize
        '
        Me.txtWireSize.AcceptsReturn = True
        Me.txtWireSize.BackColor = System.Drawing.Color.White
        Me.txtWireSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWireSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWireSize.ForeColor = System.Drawing.Color.Black
        Me.txtWireSize.Location = New System.Drawing.Point(144, 56)
        Me.txtWireSize.MaxLength = 0
        Me.txtWireSize.Name = "txtWireSize"
        Me.txtWireSize.ReadOnly = True
        Me.txtWireSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWireSize.Size = New System.Drawing.Size(49, 20)
        Me.txtWireSize.TabIndex = 36
        Me.txtWireSize.TabStop = False
        Me.txtWireSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblResID
        '
        Me.lblResID.BackColor = System.Drawing.SystemColors.Control
        Me.lblResID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblResID.Location = New System.Drawing.Point(16, 159)
        Me.lblResID.Name = "lblResID"
        Me.lblResID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResID.Size = New System.Drawing.Size(113, 17)
        Me.lblResID.TabIndex = 22
        Me.lblResID.Text = "Residual ID (in)"
        '
        'lblActL
        '
        Me.lblActL.BackColor = System.Drawing.SystemColors.Control
        Me.lblActL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblActL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblActL.Location = New System.Drawing.Point(16, 121)
        Me.lblActL.Name = "lblActL"
        Me.lblActL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblActL.Size = New System.Drawing.Size(121, 25)
        Me.lblActL.TabIndex = 21
        Me.lblActL.Text = "Actual L (mH)"
        '
        'lblReqL
        '
        Me.lblReqL.BackColor = System.Drawing.SystemColors.Control
        Me.lblReqL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReqL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReqL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReqL.Location = New System.Drawing.Point(16, 27)
        Me.lblReqL.Name = "lblReqL"
        Me.lblReqL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReqL.Size = New System.Drawing.Size(121, 17)
        Me.lblReqL.TabIndex = 18
        Me.lblReqL.Text = "Required Min L (mH)"
        '
        'lblWireSize
        '
        Me.lblWireSize.BackColor = System.Drawing.SystemColors.Control
        Me.lblWireSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWireSize.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWireSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWireSize.Location = New System.Drawing.Point(16, 58)
        Me.lblWireSize.Name = "lblWireSize"
        Me.lblWireSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWireSize.Size = New System.Drawing.Size(129, 17)
        Me.lblWireSize.TabIndex = 19
        Me.lblWireSize.Text = "Wire Size (AWG)"
        '
        'lblCore
        '
        Me.lblCore.BackColor = System.Drawing.SystemColors.Control
        Me.lblCore.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCore.Location = New System.Drawing.Point(16, 90)
        Me.lblCore.Name = "lblCore"
        Me.lblCore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCore.Size = New System.Drawing.Size(81, 17)
        Me.lblCore.TabIndex = 20
        Me.lblCore.Text = "Core P/N"
        '
        'frameCore
        '
        Me.frameCore.BackColor = System.Drawing.SystemColors.Control
        Me.frameCore.Controls.Add(Me.lblID)
        Me.frameCore.Controls.Add(Me.lblle)
        Me.frameCore.Controls.Add(Me.lblAe)
        Me.frameCore.Controls.Add(Me.lblAL)
        Me.frameCore.Controls.Add(Me.lblHt)
        Me.frameCore.Controls.Add(Me.lblOD)
        Me.frameCore.Controls.Add(Me.lblPartNum)
        Me.frameCore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameCore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameCore.Location = New System.Drawing.Point(448, 152)
        Me.frameCore.Name = "frameCore"
        Me.frameCore.Padding = New System.Windows.Forms.Padding(0)
        Me.frameCore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameCore.Size = New System.Drawing.Size(201, 241)
        Me.frameCore.TabIndex = 47
        Me.frameCore.TabStop = False
        Me.frameCore.Text = "Core Information"
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.SystemColors.Control
        Me.lblID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(8, 48)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID.Size = New System.Drawing.Size(113, 17)
        Me.lblID.TabIndex = 54
        Me.lblID.Text = "ID (in, nominal)"
        '
        'lblle
        '
        Me.lblle.BackColor = System.Drawing.SystemColors.Control
        Me.lblle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblle.Location = New System.Drawing.Point(8, 176)
        Me.lblle.Name = "lblle"
        Me.lblle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblle.Size = New System.Drawing.Size(113, 17)
        Me.lblle.TabIndex = 53
        Me.lblle.Text = "Path Length (cm)"
        '
        'lblAe
        '
        Me.lblAe.BackColor = System.Drawing.SystemColors.Control
        Me.lblAe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAe.Location = New System.Drawing.Point(8, 144)
        Me.lblAe.Name = "lblAe"
        Me.lblAe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAe.Size = New System.Drawing.Size(113, 17)
        Me.lblAe.TabIndex = 52
        Me.lblAe.Text = "Core Area (sq cm)"
        '
        'lblAL
        '
        Me.lblAL.BackColor = System.Drawing.SystemColors.Control
        Me.lblAL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAL.Location = New System.Drawing.Point(8, 202)
        Me.lblAL.Name = "lblAL"
        Me.lblAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAL.Size = New System.Drawing.Size(121, 25)
        Me.lblAL.TabIndex = 51
        Me.lblAL.Text = "AL (mH/1000T, nominal)"
        '
        'lblHt
        '
        Me.lblHt.BackColor = System.Drawing.SystemColors.Control
        Me.lblHt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHt.Location = New System.Drawing.Point(8, 112)
        Me.lblHt.Name = "lblHt"
        Me.lblHt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHt.Size = New System.Drawing.Size(113, 17)
        Me.lblHt.TabIndex = 50
        Me.lblHt.Text = "Ht (in, nominal)"
        '
        'lblOD
        '
        Me.lblOD.BackColor = System.Drawing.SystemColors.Control
        Me.lblOD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOD.Location = New System.Drawing.Point(8, 80)
        Me.lblOD.Name = "lblOD"
        Me.lblOD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOD.Size = New System.Drawing.Size(113, 17)
        Me.lblOD.TabIndex = 49
        Me.lblOD.Text = "OD (in, nominal)"
        '
        'lblPartNum
        '
        Me.lblPartNum.BackColor = System.Drawing.SystemColors.Control
        Me.lblPartNum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPartNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPartNum.Location = New System.Drawing.Point(8, 19)
        Me.lblPartNum.Name = "lblPartNum"
        Me.lblPartNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPartNum.Size = New System.Drawing.Size(97, 17)
        Me.lblPartNum.TabIndex = 48
        Me.lblPartNum.Text = "Part Number"
        '
        'imgMagLogo
        '
        Me.imgMagLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgMagLogo.Image = CType(resources.GetObject("imgMagLogo.Image"), System.Drawing.Image)
        Me.imgMagLogo.Location = New System.Drawing.Point(8, 40)
        Me.imgMagLogo.Name = "imgMagLogo"
        Me.imgMagLogo.Size = New System.Drawing.Size(177, 105)
        Me.imgMagLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMagLogo.TabIndex = 48
        Me.imgMagLogo.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(208, 48)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(321, 81)
        Me.lblTitle.TabIndex = 24
        Me.lblTitle.Text = "Fabrikam Current Transformer Design"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmCTDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(659, 511)
        Me.Controls.Add(Me.opt4mil)
        Me.Controls.Add(Me.opt2mil)
        Me.Controls.Add(Me.opt1mil)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.txtResID)
        Me.Controls.Add(Me.frameInputs)
        Me.Controls.Add(Me.txtAe)
        Me.Controls.Add(Me.txtle)
        Me.Controls.Add(Me.txtAL)
        Me.Controls.Add(Me.txtOD)
        Me.Controls.Add(Me.txtHt)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.txtPartNum)
        Me.Controls.Add(Me.frameMatType)
        Me.Controls.Add(Me.frameDesType)
        Me.Controls.Add(Me.cmdCalculate)
        Me.Controls.Add(Me.frameOuputs)
        Me.Controls.Add(Me.frameCore)
        Me.Controls.Add(Me.imgMagLogo)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.frameThick)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(157, 149)
        Me.Name = "frmCTDesign"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fabrikam Current Transformer Design Program"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.frameInputs.ResumeLayout(False)
        Me.frameInputs.PerformLayout()
        Me.frameMatType.ResumeLayout(False)
        Me.frameDesType.ResumeLayout(False)
        Me.frameOuputs.ResumeLayout(False)
        Me.frameOuputs.PerformLayout()
        Me.frameCore.ResumeLayout(False)
        CType(Me.imgMagLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
