<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportUSBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TablesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerrestrialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SatelliteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataGridViewProg = New System.Windows.Forms.DataGridView()
        Me.LabelNumList = New System.Windows.Forms.Label()
        Me.NumericUpDownNumList = New System.Windows.Forms.NumericUpDown()
        Me.ButtonPreviousList = New System.Windows.Forms.Button()
        Me.ButtonNextList = New System.Windows.Forms.Button()
        Me.LabelNameList = New System.Windows.Forms.Label()
        Me.TextBoxNameList = New System.Windows.Forms.TextBox()
        Me.ComboBoxLNB = New System.Windows.Forms.ComboBox()
        Me.LabelOL1 = New System.Windows.Forms.Label()
        Me.TextBoxOL1 = New System.Windows.Forms.TextBox()
        Me.LabelOL2 = New System.Windows.Forms.Label()
        Me.TextBoxOL2 = New System.Windows.Forms.TextBox()
        Me.LabelSelectOL = New System.Windows.Forms.Label()
        Me.ComboBoxSelectOL = New System.Windows.Forms.ComboBox()
        Me.LabelSelectPol = New System.Windows.Forms.Label()
        Me.ComboBoxSelectPol = New System.Windows.Forms.ComboBox()
        Me.LabelPos = New System.Windows.Forms.Label()
        Me.TextBoxPos = New System.Windows.Forms.TextBox()
        Me.ButtonExport = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridViewProg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownNumList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.TablesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(984, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ImportUSBToolStripMenuItem, Me.MailToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "&Open..."
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Text = "&Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Text = "Save &as..."
        '
        'ImportUSBToolStripMenuItem
        '
        Me.ImportUSBToolStripMenuItem.Name = "ImportUSBToolStripMenuItem"
        Me.ImportUSBToolStripMenuItem.Text = "&Import from USB"
        '
        'MailToolStripMenuItem
        '
        Me.MailToolStripMenuItem.Name = "MailToolStripMenuItem"
        Me.MailToolStripMenuItem.Text = "Send a &mail..."
        '
        'TablesToolStripMenuItem
        '
        Me.TablesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TerrestrialToolStripMenuItem, Me.SatelliteToolStripMenuItem})
        Me.TablesToolStripMenuItem.Name = "TablesToolStripMenuItem"
        Me.TablesToolStripMenuItem.Text = "&Tables"
        '
        'TerrestrialToolStripMenuItem
        '
        Me.TerrestrialToolStripMenuItem.Name = "TerrestrialToolStripMenuItem"
        Me.TerrestrialToolStripMenuItem.Text = "&Terrestrial table"
        '
        'SatelliteToolStripMenuItem
        '
        Me.SatelliteToolStripMenuItem.Name = "SatelliteToolStripMenuItem"
        Me.SatelliteToolStripMenuItem.Text = "&Satellite table"
        '
        'DataGridViewProg
        '
        Me.DataGridViewProg.AllowUserToAddRows = False
        Me.DataGridViewProg.AllowUserToDeleteRows = False
        Me.DataGridViewProg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewProg.Columns.Add("ColNoProg", "#")
        Me.DataGridViewProg.Columns.Add("ColNomProg", "Setup name")
        Me.DataGridViewProg.Columns.Add("ColNomSite", "Place name")
        Me.DataGridViewProg.Columns.Add("ColStd", "Standard")
        Me.DataGridViewProg.Columns.Add("ColFreq", "Frequency")
        Me.DataGridViewProg.Columns.Add("ColCanal", "Channel #")
        Me.DataGridViewProg.Columns.Add("ColPlanFreq", "Frequencies map")
        Me.DataGridViewProg.Columns.Add("ColPolar", "Polarization")
        Me.DataGridViewProg.Columns.Add("ColBande", "LNB band")
        Me.DataGridViewProg.Columns.Add("ColAudio", "Audio mode")
        Me.DataGridViewProg.Columns.Add("ColConst", "Constellation")
        Me.DataGridViewProg.Columns.Add("ColBW", "Bandwidth")
        Me.DataGridViewProg.Columns.Add("ColSR", "Symbol rate")
        Me.DataGridViewProg.Columns.Add("ColGI", "Guard interval")
        Me.DataGridViewProg.Columns.Add("ColInv", "Spectrum inversion")
        Me.DataGridViewProg.Location = New System.Drawing.Point(12, 30)
        Me.DataGridViewProg.Name = "DataGridViewProg"
        Me.DataGridViewProg.Size = New System.Drawing.Size(960, 300)
        Me.DataGridViewProg.TabIndex = 1
        '
        'LabelNumList
        '
        Me.LabelNumList.AutoSize = True
        Me.LabelNumList.Location = New System.Drawing.Point(12, 341)
        Me.LabelNumList.Name = "LabelNumList"
        Me.LabelNumList.Size = New System.Drawing.Size(23, 13)
        Me.LabelNumList.TabIndex = 2
        Me.LabelNumList.Text = "List"
        '
        'NumericUpDownNumList
        '
        Me.NumericUpDownNumList.Location = New System.Drawing.Point(48, 338)
        Me.NumericUpDownNumList.Maximum = New Decimal(New Integer() {19, 0, 0, 0})
        Me.NumericUpDownNumList.Name = "NumericUpDownNumList"
        Me.NumericUpDownNumList.Size = New System.Drawing.Size(45, 20)
        Me.NumericUpDownNumList.TabIndex = 3
        '
        'ButtonPreviousList
        '
        Me.ButtonPreviousList.Location = New System.Drawing.Point(99, 336)
        Me.ButtonPreviousList.Name = "ButtonPreviousList"
        Me.ButtonPreviousList.Size = New System.Drawing.Size(30, 23)
        Me.ButtonPreviousList.TabIndex = 4
        Me.ButtonPreviousList.Text = "<"
        Me.ButtonPreviousList.UseVisualStyleBackColor = True
        '
        'ButtonNextList
        '
        Me.ButtonNextList.Location = New System.Drawing.Point(135, 336)
        Me.ButtonNextList.Name = "ButtonNextList"
        Me.ButtonNextList.Size = New System.Drawing.Size(30, 23)
        Me.ButtonNextList.TabIndex = 5
        Me.ButtonNextList.Text = ">"
        Me.ButtonNextList.UseVisualStyleBackColor = True
        '
        'LabelNameList
        '
        Me.LabelNameList.AutoSize = True
        Me.LabelNameList.Location = New System.Drawing.Point(180, 341)
        Me.LabelNameList.Name = "LabelNameList"
        Me.LabelNameList.Size = New System.Drawing.Size(35, 13)
        Me.LabelNameList.TabIndex = 6
        Me.LabelNameList.Text = "Name"
        '
        'TextBoxNameList
        '
        Me.TextBoxNameList.Location = New System.Drawing.Point(226, 338)
        Me.TextBoxNameList.Name = "TextBoxNameList"
        Me.TextBoxNameList.Size = New System.Drawing.Size(150, 20)
        Me.TextBoxNameList.TabIndex = 7
        '
        'ComboBoxLNB
        '
        Me.ComboBoxLNB.Location = New System.Drawing.Point(390, 338)
        Me.ComboBoxLNB.Name = "ComboBoxLNB"
        Me.ComboBoxLNB.Size = New System.Drawing.Size(80, 21)
        Me.ComboBoxLNB.TabIndex = 8
        '
        'LabelOL1
        '
        Me.LabelOL1.AutoSize = True
        Me.LabelOL1.Location = New System.Drawing.Point(485, 341)
        Me.LabelOL1.Name = "LabelOL1"
        Me.LabelOL1.Size = New System.Drawing.Size(27, 13)
        Me.LabelOL1.TabIndex = 9
        Me.LabelOL1.Text = "LO1"
        '
        'TextBoxOL1
        '
        Me.TextBoxOL1.Location = New System.Drawing.Point(521, 338)
        Me.TextBoxOL1.Name = "TextBoxOL1"
        Me.TextBoxOL1.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxOL1.TabIndex = 10
        '
        'LabelOL2
        '
        Me.LabelOL2.AutoSize = True
        Me.LabelOL2.Location = New System.Drawing.Point(595, 341)
        Me.LabelOL2.Name = "LabelOL2"
        Me.LabelOL2.Size = New System.Drawing.Size(27, 13)
        Me.LabelOL2.TabIndex = 11
        Me.LabelOL2.Text = "LO2"
        '
        'TextBoxOL2
        '
        Me.TextBoxOL2.Location = New System.Drawing.Point(631, 338)
        Me.TextBoxOL2.Name = "TextBoxOL2"
        Me.TextBoxOL2.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxOL2.TabIndex = 12
        '
        'LabelSelectOL
        '
        Me.LabelSelectOL.AutoSize = True
        Me.LabelSelectOL.Location = New System.Drawing.Point(12, 371)
        Me.LabelSelectOL.Name = "LabelSelectOL"
        Me.LabelSelectOL.Size = New System.Drawing.Size(50, 13)
        Me.LabelSelectOL.TabIndex = 13
        Me.LabelSelectOL.Text = "LO setup"
        '
        'ComboBoxSelectOL
        '
        Me.ComboBoxSelectOL.Location = New System.Drawing.Point(78, 368)
        Me.ComboBoxSelectOL.Name = "ComboBoxSelectOL"
        Me.ComboBoxSelectOL.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxSelectOL.TabIndex = 14
        '
        'LabelSelectPol
        '
        Me.LabelSelectPol.AutoSize = True
        Me.LabelSelectPol.Location = New System.Drawing.Point(212, 371)
        Me.LabelSelectPol.Name = "LabelSelectPol"
        Me.LabelSelectPol.Size = New System.Drawing.Size(95, 13)
        Me.LabelSelectPol.TabIndex = 15
        Me.LabelSelectPol.Text = "Polarization setup"
        '
        'ComboBoxSelectPol
        '
        Me.ComboBoxSelectPol.Location = New System.Drawing.Point(328, 368)
        Me.ComboBoxSelectPol.Name = "ComboBoxSelectPol"
        Me.ComboBoxSelectPol.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxSelectPol.TabIndex = 16
        '
        'LabelPos
        '
        Me.LabelPos.AutoSize = True
        Me.LabelPos.Location = New System.Drawing.Point(462, 371)
        Me.LabelPos.Name = "LabelPos"
        Me.LabelPos.Size = New System.Drawing.Size(57, 13)
        Me.LabelPos.TabIndex = 17
        Me.LabelPos.Text = "Positioner"
        '
        'TextBoxPos
        '
        Me.TextBoxPos.Location = New System.Drawing.Point(533, 368)
        Me.TextBoxPos.Name = "TextBoxPos"
        Me.TextBoxPos.Size = New System.Drawing.Size(60, 20)
        Me.TextBoxPos.TabIndex = 18
        '
        'ButtonExport
        '
        Me.ButtonExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExport.Location = New System.Drawing.Point(860, 366)
        Me.ButtonExport.Name = "ButtonExport"
        Me.ButtonExport.Size = New System.Drawing.Size(112, 23)
        Me.ButtonExport.TabIndex = 19
        Me.ButtonExport.Text = "Export to USB"
        Me.ButtonExport.UseVisualStyleBackColor = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 662)
        Me.Controls.Add(Me.ButtonExport)
        Me.Controls.Add(Me.TextBoxPos)
        Me.Controls.Add(Me.LabelPos)
        Me.Controls.Add(Me.ComboBoxSelectPol)
        Me.Controls.Add(Me.LabelSelectPol)
        Me.Controls.Add(Me.ComboBoxSelectOL)
        Me.Controls.Add(Me.LabelSelectOL)
        Me.Controls.Add(Me.TextBoxOL2)
        Me.Controls.Add(Me.LabelOL2)
        Me.Controls.Add(Me.TextBoxOL1)
        Me.Controls.Add(Me.LabelOL1)
        Me.Controls.Add(Me.ComboBoxLNB)
        Me.Controls.Add(Me.TextBoxNameList)
        Me.Controls.Add(Me.LabelNameList)
        Me.Controls.Add(Me.ButtonNextList)
        Me.Controls.Add(Me.ButtonPreviousList)
        Me.Controls.Add(Me.NumericUpDownNumList)
        Me.Controls.Add(Me.LabelNumList)
        Me.Controls.Add(Me.DataGridViewProg)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormMain"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridViewProg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownNumList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportUSBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerrestrialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SatelliteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridViewProg As System.Windows.Forms.DataGridView
    Friend WithEvents LabelNumList As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownNumList As System.Windows.Forms.NumericUpDown
    Friend WithEvents ButtonPreviousList As System.Windows.Forms.Button
    Friend WithEvents ButtonNextList As System.Windows.Forms.Button
    Friend WithEvents LabelNameList As System.Windows.Forms.Label
    Friend WithEvents TextBoxNameList As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxLNB As System.Windows.Forms.ComboBox
    Friend WithEvents LabelOL1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxOL1 As System.Windows.Forms.TextBox
    Friend WithEvents LabelOL2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxOL2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelSelectOL As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSelectOL As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSelectPol As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSelectPol As System.Windows.Forms.ComboBox
    Friend WithEvents LabelPos As System.Windows.Forms.Label
    Friend WithEvents TextBoxPos As System.Windows.Forms.TextBox
    Friend WithEvents ButtonExport As System.Windows.Forms.Button
End Class
