<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnRoll = New System.Windows.Forms.Button()
        Me.grpHistory = New System.Windows.Forms.GroupBox()
        Me.rtxtHistory = New System.Windows.Forms.RichTextBox()
        Me.grpTarget1 = New System.Windows.Forms.GroupBox()
        Me.txtTarget1 = New System.Windows.Forms.TextBox()
        Me.grpTestType = New System.Windows.Forms.GroupBox()
        Me.rdoDamage = New System.Windows.Forms.RadioButton()
        Me.rdoTask = New System.Windows.Forms.RadioButton()
        Me.rdoOpposed = New System.Windows.Forms.RadioButton()
        Me.rdoMargin = New System.Windows.Forms.RadioButton()
        Me.rdoSimple = New System.Windows.Forms.RadioButton()
        Me.rdoNormal = New System.Windows.Forms.RadioButton()
        Me.mnustrpMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlOpposed = New System.Windows.Forms.Panel()
        Me.lblVersus = New System.Windows.Forms.Label()
        Me.grpTarget2 = New System.Windows.Forms.GroupBox()
        Me.txtTarget2 = New System.Windows.Forms.TextBox()
        Me.grpMOS = New System.Windows.Forms.GroupBox()
        Me.txtMOS = New System.Windows.Forms.TextBox()
        Me.grpTaskTimeframe = New System.Windows.Forms.GroupBox()
        Me.cmbxTimeframe = New System.Windows.Forms.ComboBox()
        Me.txtTimeframe = New System.Windows.Forms.TextBox()
        Me.grpMoxieInvert = New System.Windows.Forms.GroupBox()
        Me.btnMoxBoth = New System.Windows.Forms.Button()
        Me.btnMox2 = New System.Windows.Forms.Button()
        Me.btnMox1 = New System.Windows.Forms.Button()
        Me.grpDamage = New System.Windows.Forms.GroupBox()
        Me.txtArmor = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAP = New System.Windows.Forms.TextBox()
        Me.txtDamageBonus = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbldamage = New System.Windows.Forms.Label()
        Me.txtDamageDice = New System.Windows.Forms.TextBox()
        Me.ClearHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpHistory.SuspendLayout()
        Me.grpTarget1.SuspendLayout()
        Me.grpTestType.SuspendLayout()
        Me.mnustrpMain.SuspendLayout()
        Me.pnlOpposed.SuspendLayout()
        Me.grpTarget2.SuspendLayout()
        Me.grpMOS.SuspendLayout()
        Me.grpTaskTimeframe.SuspendLayout()
        Me.grpMoxieInvert.SuspendLayout()
        Me.grpDamage.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnRoll
        '
        Me.btnRoll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRoll.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRoll.Location = New System.Drawing.Point(205, 320)
        Me.btnRoll.Name = "btnRoll"
        Me.btnRoll.Size = New System.Drawing.Size(75, 45)
        Me.btnRoll.TabIndex = 10
        Me.btnRoll.Text = "Roll"
        Me.ttip.SetToolTip(Me.btnRoll, "Rolls using current settings")
        Me.btnRoll.UseVisualStyleBackColor = True
        '
        'grpHistory
        '
        Me.grpHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpHistory.Controls.Add(Me.rtxtHistory)
        Me.grpHistory.Location = New System.Drawing.Point(3, 162)
        Me.grpHistory.Name = "grpHistory"
        Me.grpHistory.Size = New System.Drawing.Size(277, 152)
        Me.grpHistory.TabIndex = 8
        Me.grpHistory.TabStop = False
        Me.grpHistory.Text = "Roll Results and History"
        Me.ttip.SetToolTip(Me.grpHistory, "A history of rolls")
        '
        'rtxtHistory
        '
        Me.rtxtHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtxtHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtxtHistory.Location = New System.Drawing.Point(3, 16)
        Me.rtxtHistory.Name = "rtxtHistory"
        Me.rtxtHistory.ReadOnly = True
        Me.rtxtHistory.Size = New System.Drawing.Size(271, 133)
        Me.rtxtHistory.TabIndex = 9
        Me.rtxtHistory.Text = ""
        Me.ttip.SetToolTip(Me.rtxtHistory, "A history of rolls")
        '
        'grpTarget1
        '
        Me.grpTarget1.Controls.Add(Me.txtTarget1)
        Me.grpTarget1.Location = New System.Drawing.Point(3, 30)
        Me.grpTarget1.Name = "grpTarget1"
        Me.grpTarget1.Size = New System.Drawing.Size(101, 48)
        Me.grpTarget1.TabIndex = 0
        Me.grpTarget1.TabStop = False
        Me.grpTarget1.Text = "Char1 Target #"
        Me.ttip.SetToolTip(Me.grpTarget1, "TN for char1 roll")
        '
        'txtTarget1
        '
        Me.txtTarget1.Location = New System.Drawing.Point(6, 19)
        Me.txtTarget1.Name = "txtTarget1"
        Me.txtTarget1.Size = New System.Drawing.Size(89, 20)
        Me.txtTarget1.TabIndex = 1
        Me.txtTarget1.Text = "50"
        Me.ttip.SetToolTip(Me.txtTarget1, "TN for char1 roll")
        '
        'grpTestType
        '
        Me.grpTestType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTestType.Controls.Add(Me.rdoDamage)
        Me.grpTestType.Controls.Add(Me.rdoTask)
        Me.grpTestType.Controls.Add(Me.rdoOpposed)
        Me.grpTestType.Controls.Add(Me.rdoMargin)
        Me.grpTestType.Controls.Add(Me.rdoSimple)
        Me.grpTestType.Controls.Add(Me.rdoNormal)
        Me.grpTestType.Location = New System.Drawing.Point(3, 84)
        Me.grpTestType.Name = "grpTestType"
        Me.grpTestType.Size = New System.Drawing.Size(277, 72)
        Me.grpTestType.TabIndex = 2
        Me.grpTestType.TabStop = False
        Me.grpTestType.Text = "Test Type"
        Me.ttip.SetToolTip(Me.grpTestType, "Type of roll")
        '
        'rdoDamage
        '
        Me.rdoDamage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoDamage.AutoSize = True
        Me.rdoDamage.Location = New System.Drawing.Point(206, 43)
        Me.rdoDamage.Name = "rdoDamage"
        Me.rdoDamage.Size = New System.Drawing.Size(65, 17)
        Me.rdoDamage.TabIndex = 8
        Me.rdoDamage.TabStop = True
        Me.rdoDamage.Text = "Damage"
        Me.ttip.SetToolTip(Me.rdoDamage, "A damage roll")
        Me.rdoDamage.UseVisualStyleBackColor = True
        '
        'rdoTask
        '
        Me.rdoTask.AutoSize = True
        Me.rdoTask.Location = New System.Drawing.Point(10, 43)
        Me.rdoTask.Name = "rdoTask"
        Me.rdoTask.Size = New System.Drawing.Size(49, 17)
        Me.rdoTask.TabIndex = 7
        Me.rdoTask.TabStop = True
        Me.rdoTask.Text = "Task"
        Me.ttip.SetToolTip(Me.rdoTask, "Task roll with base timeframe")
        Me.rdoTask.UseVisualStyleBackColor = True
        '
        'rdoOpposed
        '
        Me.rdoOpposed.AutoSize = True
        Me.rdoOpposed.Location = New System.Drawing.Point(93, 43)
        Me.rdoOpposed.Name = "rdoOpposed"
        Me.rdoOpposed.Size = New System.Drawing.Size(68, 17)
        Me.rdoOpposed.TabIndex = 6
        Me.rdoOpposed.TabStop = True
        Me.rdoOpposed.Text = "Opposed"
        Me.ttip.SetToolTip(Me.rdoOpposed, "Opposed roll between two chars")
        Me.rdoOpposed.UseVisualStyleBackColor = True
        '
        'rdoMargin
        '
        Me.rdoMargin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoMargin.AutoSize = True
        Me.rdoMargin.Location = New System.Drawing.Point(206, 20)
        Me.rdoMargin.Name = "rdoMargin"
        Me.rdoMargin.Size = New System.Drawing.Size(57, 17)
        Me.rdoMargin.TabIndex = 5
        Me.rdoMargin.TabStop = True
        Me.rdoMargin.Text = "Margin"
        Me.ttip.SetToolTip(Me.rdoMargin, "Margin roll with minimum MOS")
        Me.rdoMargin.UseVisualStyleBackColor = True
        '
        'rdoSimple
        '
        Me.rdoSimple.AutoSize = True
        Me.rdoSimple.Location = New System.Drawing.Point(93, 20)
        Me.rdoSimple.Name = "rdoSimple"
        Me.rdoSimple.Size = New System.Drawing.Size(100, 17)
        Me.rdoSimple.TabIndex = 4
        Me.rdoSimple.TabStop = True
        Me.rdoSimple.Text = "Simple Success"
        Me.ttip.SetToolTip(Me.rdoSimple, "Simple success roll with strong/weak sucess")
        Me.rdoSimple.UseVisualStyleBackColor = True
        '
        'rdoNormal
        '
        Me.rdoNormal.AutoSize = True
        Me.rdoNormal.Checked = True
        Me.rdoNormal.Location = New System.Drawing.Point(10, 20)
        Me.rdoNormal.Name = "rdoNormal"
        Me.rdoNormal.Size = New System.Drawing.Size(58, 17)
        Me.rdoNormal.TabIndex = 3
        Me.rdoNormal.TabStop = True
        Me.rdoNormal.Text = "Normal"
        Me.ttip.SetToolTip(Me.rdoNormal, "Normal roll vs TN")
        Me.rdoNormal.UseVisualStyleBackColor = True
        '
        'mnustrpMain
        '
        Me.mnustrpMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileToolStripMenuItem, Me.mnuHelpToolStripMenuItem})
        Me.mnustrpMain.Location = New System.Drawing.Point(0, 0)
        Me.mnustrpMain.Name = "mnustrpMain"
        Me.mnustrpMain.Size = New System.Drawing.Size(283, 24)
        Me.mnustrpMain.TabIndex = 5
        Me.mnustrpMain.Text = "MenuStrip1"
        '
        'mnuFileToolStripMenuItem
        '
        Me.mnuFileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClearHistoryToolStripMenuItem, Me.mnuExitToolStripMenuItem})
        Me.mnuFileToolStripMenuItem.Name = "mnuFileToolStripMenuItem"
        Me.mnuFileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileToolStripMenuItem.Text = "File"
        '
        'mnuExitToolStripMenuItem
        '
        Me.mnuExitToolStripMenuItem.Name = "mnuExitToolStripMenuItem"
        Me.mnuExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.mnuExitToolStripMenuItem.Text = "Exit"
        '
        'mnuHelpToolStripMenuItem
        '
        Me.mnuHelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAboutToolStripMenuItem})
        Me.mnuHelpToolStripMenuItem.Name = "mnuHelpToolStripMenuItem"
        Me.mnuHelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpToolStripMenuItem.Text = "Help"
        '
        'mnuAboutToolStripMenuItem
        '
        Me.mnuAboutToolStripMenuItem.Name = "mnuAboutToolStripMenuItem"
        Me.mnuAboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.mnuAboutToolStripMenuItem.Text = "About"
        '
        'pnlOpposed
        '
        Me.pnlOpposed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlOpposed.Controls.Add(Me.lblVersus)
        Me.pnlOpposed.Controls.Add(Me.grpTarget2)
        Me.pnlOpposed.Location = New System.Drawing.Point(110, 27)
        Me.pnlOpposed.Name = "pnlOpposed"
        Me.pnlOpposed.Size = New System.Drawing.Size(173, 55)
        Me.pnlOpposed.TabIndex = 14
        Me.ttip.SetToolTip(Me.pnlOpposed, "Opposed char")
        Me.pnlOpposed.Visible = False
        '
        'lblVersus
        '
        Me.lblVersus.AutoSize = True
        Me.lblVersus.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersus.Location = New System.Drawing.Point(6, 11)
        Me.lblVersus.Name = "lblVersus"
        Me.lblVersus.Size = New System.Drawing.Size(50, 31)
        Me.lblVersus.TabIndex = 15
        Me.lblVersus.Text = "VS"
        '
        'grpTarget2
        '
        Me.grpTarget2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTarget2.Controls.Add(Me.txtTarget2)
        Me.grpTarget2.Location = New System.Drawing.Point(69, 3)
        Me.grpTarget2.Name = "grpTarget2"
        Me.grpTarget2.Size = New System.Drawing.Size(101, 48)
        Me.grpTarget2.TabIndex = 14
        Me.grpTarget2.TabStop = False
        Me.grpTarget2.Text = "Char2 Target #"
        Me.ttip.SetToolTip(Me.grpTarget2, "Opposed char base TN")
        '
        'txtTarget2
        '
        Me.txtTarget2.Location = New System.Drawing.Point(6, 19)
        Me.txtTarget2.Name = "txtTarget2"
        Me.txtTarget2.Size = New System.Drawing.Size(89, 20)
        Me.txtTarget2.TabIndex = 1
        Me.txtTarget2.Text = "50"
        Me.ttip.SetToolTip(Me.txtTarget2, "Opposed char base TN")
        '
        'grpMOS
        '
        Me.grpMOS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMOS.Controls.Add(Me.txtMOS)
        Me.grpMOS.Location = New System.Drawing.Point(179, 30)
        Me.grpMOS.Name = "grpMOS"
        Me.grpMOS.Size = New System.Drawing.Size(101, 48)
        Me.grpMOS.TabIndex = 15
        Me.grpMOS.TabStop = False
        Me.grpMOS.Text = "MOS Minimum"
        Me.ttip.SetToolTip(Me.grpMOS, "Margin of Success minmum. Set to 0 for no required MOS.")
        Me.grpMOS.Visible = False
        '
        'txtMOS
        '
        Me.txtMOS.Location = New System.Drawing.Point(7, 19)
        Me.txtMOS.Name = "txtMOS"
        Me.txtMOS.Size = New System.Drawing.Size(88, 20)
        Me.txtMOS.TabIndex = 1
        Me.txtMOS.Text = "0"
        Me.ttip.SetToolTip(Me.txtMOS, "Margin of Success minmum. Set to 0 for no required MOS.")
        '
        'grpTaskTimeframe
        '
        Me.grpTaskTimeframe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTaskTimeframe.Controls.Add(Me.cmbxTimeframe)
        Me.grpTaskTimeframe.Controls.Add(Me.txtTimeframe)
        Me.grpTaskTimeframe.Location = New System.Drawing.Point(122, 30)
        Me.grpTaskTimeframe.Name = "grpTaskTimeframe"
        Me.grpTaskTimeframe.Size = New System.Drawing.Size(158, 48)
        Me.grpTaskTimeframe.TabIndex = 16
        Me.grpTaskTimeframe.TabStop = False
        Me.grpTaskTimeframe.Text = "Task Base Timeframe"
        Me.ttip.SetToolTip(Me.grpTaskTimeframe, "Base timeframe of task")
        '
        'cmbxTimeframe
        '
        Me.cmbxTimeframe.FormattingEnabled = True
        Me.cmbxTimeframe.Items.AddRange(New Object() {"Minute(s)", "Hour(s)", "Day(s)", "Month(s)", "Year(s)"})
        Me.cmbxTimeframe.Location = New System.Drawing.Point(64, 19)
        Me.cmbxTimeframe.Name = "cmbxTimeframe"
        Me.cmbxTimeframe.Size = New System.Drawing.Size(88, 21)
        Me.cmbxTimeframe.TabIndex = 2
        Me.cmbxTimeframe.Text = "Minute(s)"
        Me.ttip.SetToolTip(Me.cmbxTimeframe, "Units of timeframe. May type your own in as well")
        '
        'txtTimeframe
        '
        Me.txtTimeframe.Location = New System.Drawing.Point(6, 19)
        Me.txtTimeframe.Name = "txtTimeframe"
        Me.txtTimeframe.Size = New System.Drawing.Size(51, 20)
        Me.txtTimeframe.TabIndex = 1
        Me.txtTimeframe.Text = "1"
        Me.ttip.SetToolTip(Me.txtTimeframe, "Base length of timeframe")
        '
        'grpMoxieInvert
        '
        Me.grpMoxieInvert.Controls.Add(Me.btnMoxBoth)
        Me.grpMoxieInvert.Controls.Add(Me.btnMox2)
        Me.grpMoxieInvert.Controls.Add(Me.btnMox1)
        Me.grpMoxieInvert.Location = New System.Drawing.Point(0, 320)
        Me.grpMoxieInvert.Name = "grpMoxieInvert"
        Me.grpMoxieInvert.Size = New System.Drawing.Size(200, 45)
        Me.grpMoxieInvert.TabIndex = 17
        Me.grpMoxieInvert.TabStop = False
        Me.grpMoxieInvert.Text = "Moxie Invert Last Roll"
        Me.ttip.SetToolTip(Me.grpMoxieInvert, "Use to invert the last roll")
        '
        'btnMoxBoth
        '
        Me.btnMoxBoth.Location = New System.Drawing.Point(142, 16)
        Me.btnMoxBoth.Name = "btnMoxBoth"
        Me.btnMoxBoth.Size = New System.Drawing.Size(52, 23)
        Me.btnMoxBoth.TabIndex = 2
        Me.btnMoxBoth.Text = "Both"
        Me.ttip.SetToolTip(Me.btnMoxBoth, "Use to invert the last roll for both chars")
        Me.btnMoxBoth.UseVisualStyleBackColor = True
        '
        'btnMox2
        '
        Me.btnMox2.Location = New System.Drawing.Point(75, 16)
        Me.btnMox2.Name = "btnMox2"
        Me.btnMox2.Size = New System.Drawing.Size(52, 23)
        Me.btnMox2.TabIndex = 1
        Me.btnMox2.Text = "Char2"
        Me.ttip.SetToolTip(Me.btnMox2, "Use to invert the last roll for char2's roll only")
        Me.btnMox2.UseVisualStyleBackColor = True
        '
        'btnMox1
        '
        Me.btnMox1.Location = New System.Drawing.Point(6, 16)
        Me.btnMox1.Name = "btnMox1"
        Me.btnMox1.Size = New System.Drawing.Size(52, 23)
        Me.btnMox1.TabIndex = 0
        Me.btnMox1.Text = "Char1"
        Me.ttip.SetToolTip(Me.btnMox1, "Use to invert the last roll for char1's roll only")
        Me.btnMox1.UseVisualStyleBackColor = True
        '
        'grpDamage
        '
        Me.grpDamage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDamage.Controls.Add(Me.txtArmor)
        Me.grpDamage.Controls.Add(Me.Label2)
        Me.grpDamage.Controls.Add(Me.txtAP)
        Me.grpDamage.Controls.Add(Me.txtDamageBonus)
        Me.grpDamage.Controls.Add(Me.Label1)
        Me.grpDamage.Controls.Add(Me.lbldamage)
        Me.grpDamage.Controls.Add(Me.txtDamageDice)
        Me.grpDamage.Location = New System.Drawing.Point(6, 27)
        Me.grpDamage.Name = "grpDamage"
        Me.grpDamage.Size = New System.Drawing.Size(265, 48)
        Me.grpDamage.TabIndex = 17
        Me.grpDamage.TabStop = False
        Me.grpDamage.Text = "Damage"
        Me.ttip.SetToolTip(Me.grpDamage, "Damage Value versus Armor (ARM)")
        '
        'txtArmor
        '
        Me.txtArmor.Location = New System.Drawing.Point(226, 19)
        Me.txtArmor.Name = "txtArmor"
        Me.txtArmor.Size = New System.Drawing.Size(31, 20)
        Me.txtArmor.TabIndex = 8
        Me.txtArmor.Text = "0"
        Me.ttip.SetToolTip(Me.txtArmor, "Armor of the one being damaged.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(193, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "ARM:"
        Me.ttip.SetToolTip(Me.Label2, "Armor of the one being damaged.")
        '
        'txtAP
        '
        Me.txtAP.Location = New System.Drawing.Point(153, 19)
        Me.txtAP.Name = "txtAP"
        Me.txtAP.Size = New System.Drawing.Size(31, 20)
        Me.txtAP.TabIndex = 6
        Me.txtAP.Text = "-0"
        Me.ttip.SetToolTip(Me.txtAP, "Armor Piercing rating. Can be positive or negative.")
        '
        'txtDamageBonus
        '
        Me.txtDamageBonus.Location = New System.Drawing.Point(85, 19)
        Me.txtDamageBonus.Name = "txtDamageBonus"
        Me.txtDamageBonus.Size = New System.Drawing.Size(31, 20)
        Me.txtDamageBonus.TabIndex = 5
        Me.txtDamageBonus.Text = "0"
        Me.ttip.SetToolTip(Me.txtDamageBonus, "Fixed bonus to the DV dice")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(127, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "AP:"
        Me.ttip.SetToolTip(Me.Label1, "Armor Piercing rating. Can be positive or negative.")
        '
        'lbldamage
        '
        Me.lbldamage.AutoSize = True
        Me.lbldamage.Location = New System.Drawing.Point(47, 22)
        Me.lbldamage.Name = "lbldamage"
        Me.lbldamage.Size = New System.Drawing.Size(39, 13)
        Me.lbldamage.TabIndex = 2
        Me.lbldamage.Text = "D10 + "
        Me.ttip.SetToolTip(Me.lbldamage, "Damage Value")
        '
        'txtDamageDice
        '
        Me.txtDamageDice.Location = New System.Drawing.Point(10, 19)
        Me.txtDamageDice.Name = "txtDamageDice"
        Me.txtDamageDice.Size = New System.Drawing.Size(31, 20)
        Me.txtDamageDice.TabIndex = 1
        Me.txtDamageDice.Text = "1"
        Me.ttip.SetToolTip(Me.txtDamageDice, "Number of dice in the DV")
        '
        'ClearHistoryToolStripMenuItem
        '
        Me.ClearHistoryToolStripMenuItem.Name = "ClearHistoryToolStripMenuItem"
        Me.ClearHistoryToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClearHistoryToolStripMenuItem.Text = "Clear History"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(283, 367)
        Me.Controls.Add(Me.grpMoxieInvert)
        Me.Controls.Add(Me.grpTestType)
        Me.Controls.Add(Me.grpTarget1)
        Me.Controls.Add(Me.grpHistory)
        Me.Controls.Add(Me.btnRoll)
        Me.Controls.Add(Me.mnustrpMain)
        Me.Controls.Add(Me.grpTaskTimeframe)
        Me.Controls.Add(Me.grpMOS)
        Me.Controls.Add(Me.pnlOpposed)
        Me.Controls.Add(Me.grpDamage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnustrpMain
        Me.MinimumSize = New System.Drawing.Size(299, 403)
        Me.Name = "frmMain"
        Me.Text = "EPDice v. 0.1"
        Me.grpHistory.ResumeLayout(False)
        Me.grpTarget1.ResumeLayout(False)
        Me.grpTarget1.PerformLayout()
        Me.grpTestType.ResumeLayout(False)
        Me.grpTestType.PerformLayout()
        Me.mnustrpMain.ResumeLayout(False)
        Me.mnustrpMain.PerformLayout()
        Me.pnlOpposed.ResumeLayout(False)
        Me.pnlOpposed.PerformLayout()
        Me.grpTarget2.ResumeLayout(False)
        Me.grpTarget2.PerformLayout()
        Me.grpMOS.ResumeLayout(False)
        Me.grpMOS.PerformLayout()
        Me.grpTaskTimeframe.ResumeLayout(False)
        Me.grpTaskTimeframe.PerformLayout()
        Me.grpMoxieInvert.ResumeLayout(False)
        Me.grpDamage.ResumeLayout(False)
        Me.grpDamage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnRoll As System.Windows.Forms.Button
    Friend WithEvents grpHistory As System.Windows.Forms.GroupBox
    Friend WithEvents grpTarget1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTarget1 As System.Windows.Forms.TextBox
    Friend WithEvents grpTestType As System.Windows.Forms.GroupBox
    Friend WithEvents rdoMargin As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSimple As System.Windows.Forms.RadioButton
    Friend WithEvents rdoNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rdoOpposed As System.Windows.Forms.RadioButton
    Friend WithEvents mnustrpMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rdoTask As System.Windows.Forms.RadioButton
    Friend WithEvents rtxtHistory As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlOpposed As System.Windows.Forms.Panel
    Friend WithEvents lblVersus As System.Windows.Forms.Label
    Friend WithEvents grpTarget2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTarget2 As System.Windows.Forms.TextBox
    Friend WithEvents grpMOS As System.Windows.Forms.GroupBox
    Friend WithEvents txtMOS As System.Windows.Forms.TextBox
    Friend WithEvents grpTaskTimeframe As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeframe As System.Windows.Forms.TextBox
    Friend WithEvents cmbxTimeframe As System.Windows.Forms.ComboBox
    Friend WithEvents grpMoxieInvert As System.Windows.Forms.GroupBox
    Friend WithEvents btnMoxBoth As System.Windows.Forms.Button
    Friend WithEvents btnMox2 As System.Windows.Forms.Button
    Friend WithEvents btnMox1 As System.Windows.Forms.Button
    Friend WithEvents grpDamage As System.Windows.Forms.GroupBox
    Friend WithEvents txtDamageDice As System.Windows.Forms.TextBox
    Friend WithEvents rdoDamage As System.Windows.Forms.RadioButton
    Friend WithEvents lbldamage As System.Windows.Forms.Label
    Friend WithEvents txtArmor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAP As System.Windows.Forms.TextBox
    Friend WithEvents txtDamageBonus As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ClearHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttip As System.Windows.Forms.ToolTip

End Class
