<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.lBox = New System.Windows.Forms.ListBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.bData = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lBoxR = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ProgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolBar = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tool = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tVystup = New System.Windows.Forms.TextBox()
        Me.bAOI = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.hGenAOI = New System.Windows.Forms.Button()
        Me.hPreAOI = New System.Windows.Forms.Button()
        Me.hGen = New System.Windows.Forms.Button()
        Me.rbGen = New System.Windows.Forms.RadioButton()
        Me.rbAOI = New System.Windows.Forms.RadioButton()
        Me.rbData = New System.Windows.Forms.RadioButton()
        Me.bAOIex = New System.Windows.Forms.Button()
        Me.PanelGAOI = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.bGenAOIExp = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tPolY = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tPolX = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tKonX = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tKonY = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tPocX = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tPocY = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.bGenAOI = New System.Windows.Forms.Button()
        Me.PanelAOI = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PanelData = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelGAOI.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PanelAOI.SuspendLayout()
        Me.PanelData.SuspendLayout()
        Me.SuspendLayout()
        '
        'lBox
        '
        Me.lBox.BackColor = System.Drawing.SystemColors.Menu
        Me.lBox.FormattingEnabled = True
        Me.lBox.HorizontalScrollbar = True
        Me.lBox.Location = New System.Drawing.Point(15, 137)
        Me.lBox.Name = "lBox"
        Me.lBox.Size = New System.Drawing.Size(674, 95)
        Me.lBox.TabIndex = 0
        '
        'bData
        '
        Me.bData.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.bData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bData.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bData.Location = New System.Drawing.Point(15, 34)
        Me.bData.Name = "bData"
        Me.bData.Size = New System.Drawing.Size(142, 57)
        Me.bData.TabIndex = 1
        Me.bData.Text = "Zahájit převod dat"
        Me.bData.UseVisualStyleBackColor = False
        '
        'lBoxR
        '
        Me.lBoxR.BackColor = System.Drawing.SystemColors.Menu
        Me.lBoxR.FormattingEnabled = True
        Me.lBoxR.Location = New System.Drawing.Point(15, 255)
        Me.lBoxR.Name = "lBoxR"
        Me.lBoxR.Size = New System.Drawing.Size(674, 95)
        Me.lBoxR.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 239)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(218, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Výpis pojmenování jednotlivých respondentů"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(205, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Výpis vstupujících souborů k transformaci"
        '
        'CheckBox
        '
        Me.CheckBox.AutoSize = True
        Me.CheckBox.Location = New System.Drawing.Point(15, 371)
        Me.CheckBox.Name = "CheckBox"
        Me.CheckBox.Size = New System.Drawing.Size(198, 17)
        Me.CheckBox.TabIndex = 5
        Me.CheckBox.Text = "upravit označení respondentů z SMI"
        Me.CheckBox.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgBar, Me.ToolBar, Me.tool})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 559)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1159, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "fsdf"
        '
        'ProgBar
        '
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(100, 16)
        '
        'ToolBar
        '
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(1042, 17)
        Me.ToolBar.Spring = True
        Me.ToolBar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tool
        '
        Me.tool.Name = "tool"
        Me.tool.Size = New System.Drawing.Size(0, 17)
        '
        'tVystup
        '
        Me.tVystup.Location = New System.Drawing.Point(15, 190)
        Me.tVystup.Multiline = True
        Me.tVystup.Name = "tVystup"
        Me.tVystup.ReadOnly = True
        Me.tVystup.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tVystup.Size = New System.Drawing.Size(677, 213)
        Me.tVystup.TabIndex = 8
        '
        'bAOI
        '
        Me.bAOI.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.bAOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bAOI.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bAOI.Location = New System.Drawing.Point(15, 34)
        Me.bAOI.Name = "bAOI"
        Me.bAOI.Size = New System.Drawing.Size(142, 57)
        Me.bAOI.TabIndex = 9
        Me.bAOI.Text = "Transformace AOI"
        Me.bAOI.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(389, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Náhled vygenerovaných informací o oblastech zájmu ve tvaru programu OGAMA"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.hGenAOI)
        Me.GroupBox1.Controls.Add(Me.hPreAOI)
        Me.GroupBox1.Controls.Add(Me.hGen)
        Me.GroupBox1.Controls.Add(Me.rbGen)
        Me.GroupBox1.Controls.Add(Me.rbAOI)
        Me.GroupBox1.Controls.Add(Me.rbData)
        Me.GroupBox1.Location = New System.Drawing.Point(762, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(367, 132)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Volba funkce"
        '
        'hGenAOI
        '
        Me.hGenAOI.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.hGenAOI.Location = New System.Drawing.Point(167, 88)
        Me.hGenAOI.Name = "hGenAOI"
        Me.hGenAOI.Size = New System.Drawing.Size(175, 23)
        Me.hGenAOI.TabIndex = 17
        Me.hGenAOI.Text = "Jak na generování AOI..."
        Me.hGenAOI.UseVisualStyleBackColor = False
        '
        'hPreAOI
        '
        Me.hPreAOI.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.hPreAOI.Location = New System.Drawing.Point(167, 55)
        Me.hPreAOI.Name = "hPreAOI"
        Me.hPreAOI.Size = New System.Drawing.Size(175, 23)
        Me.hPreAOI.TabIndex = 16
        Me.hPreAOI.Text = "Jak na převod AOI..."
        Me.hPreAOI.UseVisualStyleBackColor = False
        '
        'hGen
        '
        Me.hGen.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.hGen.Location = New System.Drawing.Point(167, 22)
        Me.hGen.Name = "hGen"
        Me.hGen.Size = New System.Drawing.Size(175, 23)
        Me.hGen.TabIndex = 15
        Me.hGen.Text = "Jak na převod vstupních dat..."
        Me.hGen.UseVisualStyleBackColor = False
        '
        'rbGen
        '
        Me.rbGen.AutoSize = True
        Me.rbGen.Location = New System.Drawing.Point(28, 88)
        Me.rbGen.Name = "rbGen"
        Me.rbGen.Size = New System.Drawing.Size(103, 17)
        Me.rbGen.TabIndex = 2
        Me.rbGen.TabStop = True
        Me.rbGen.Text = "Generování AOI"
        Me.rbGen.UseVisualStyleBackColor = True
        '
        'rbAOI
        '
        Me.rbAOI.AutoSize = True
        Me.rbAOI.Location = New System.Drawing.Point(28, 55)
        Me.rbAOI.Name = "rbAOI"
        Me.rbAOI.Size = New System.Drawing.Size(81, 17)
        Me.rbAOI.TabIndex = 1
        Me.rbAOI.TabStop = True
        Me.rbAOI.Text = "Převod AOI"
        Me.rbAOI.UseVisualStyleBackColor = True
        '
        'rbData
        '
        Me.rbData.AutoSize = True
        Me.rbData.Location = New System.Drawing.Point(28, 22)
        Me.rbData.Name = "rbData"
        Me.rbData.Size = New System.Drawing.Size(129, 17)
        Me.rbData.TabIndex = 0
        Me.rbData.TabStop = True
        Me.rbData.Text = "Převod vstupních dat"
        Me.rbData.UseVisualStyleBackColor = True
        '
        'bAOIex
        '
        Me.bAOIex.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.bAOIex.Enabled = False
        Me.bAOIex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bAOIex.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bAOIex.Location = New System.Drawing.Point(15, 97)
        Me.bAOIex.Name = "bAOIex"
        Me.bAOIex.Size = New System.Drawing.Size(142, 57)
        Me.bAOIex.TabIndex = 11
        Me.bAOIex.Text = "Exportovat AOI"
        Me.bAOIex.UseVisualStyleBackColor = False
        '
        'PanelGAOI
        '
        Me.PanelGAOI.Controls.Add(Me.Label17)
        Me.PanelGAOI.Controls.Add(Me.Label16)
        Me.PanelGAOI.Controls.Add(Me.bGenAOIExp)
        Me.PanelGAOI.Controls.Add(Me.Label15)
        Me.PanelGAOI.Controls.Add(Me.Label8)
        Me.PanelGAOI.Controls.Add(Me.GroupBox4)
        Me.PanelGAOI.Controls.Add(Me.GroupBox3)
        Me.PanelGAOI.Controls.Add(Me.GroupBox2)
        Me.PanelGAOI.Controls.Add(Me.TextBox1)
        Me.PanelGAOI.Controls.Add(Me.bGenAOI)
        Me.PanelGAOI.Location = New System.Drawing.Point(21, 18)
        Me.PanelGAOI.Name = "PanelGAOI"
        Me.PanelGAOI.Size = New System.Drawing.Size(710, 460)
        Me.PanelGAOI.TabIndex = 12
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(163, 119)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(250, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Uložení vygenerovaných dat do textového souboru"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(163, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(224, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Zahájení sestavení jednotlivých oblastí zájmu"
        '
        'bGenAOIExp
        '
        Me.bGenAOIExp.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.bGenAOIExp.Enabled = False
        Me.bGenAOIExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bGenAOIExp.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bGenAOIExp.Location = New System.Drawing.Point(15, 97)
        Me.bGenAOIExp.Name = "bGenAOIExp"
        Me.bGenAOIExp.Size = New System.Drawing.Size(142, 57)
        Me.bGenAOIExp.TabIndex = 26
        Me.bGenAOIExp.Text = "Export dat"
        Me.bGenAOIExp.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 253)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(188, 13)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Náhled vygenerovaných oblastí zájmu"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(416, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(179, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Definice souřadnic oblasti na stimulu"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.tPolY)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.tPolX)
        Me.GroupBox4.Location = New System.Drawing.Point(419, 313)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(279, 119)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Dělení oblasti"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Počet polí v horizontálním směru"
        '
        'tPolY
        '
        Me.tPolY.Location = New System.Drawing.Point(9, 38)
        Me.tPolY.Name = "tPolY"
        Me.tPolY.Size = New System.Drawing.Size(258, 20)
        Me.tPolY.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(157, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Počet polí ve vertikálním směru"
        '
        'tPolX
        '
        Me.tPolX.Location = New System.Drawing.Point(9, 84)
        Me.tPolX.Name = "tPolX"
        Me.tPolX.Size = New System.Drawing.Size(258, 20)
        Me.tPolX.TabIndex = 12
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tKonX)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.tKonY)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(419, 177)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(279, 119)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Souřadnice pravého dolního bodu požadovené oblasti"
        '
        'tKonX
        '
        Me.tKonX.Location = New System.Drawing.Point(9, 38)
        Me.tKonX.Name = "tKonX"
        Me.tKonX.Size = New System.Drawing.Size(258, 20)
        Me.tKonX.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "X"
        '
        'tKonY
        '
        Me.tKonY.Location = New System.Drawing.Point(9, 84)
        Me.tKonY.Name = "tKonY"
        Me.tKonY.Size = New System.Drawing.Size(258, 20)
        Me.tKonY.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Y"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.tPocX)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.tPocY)
        Me.GroupBox2.Location = New System.Drawing.Point(419, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(279, 119)
        Me.GroupBox2.TabIndex = 21
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Souřadnice levého horního bodu požadovené oblasti"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 68)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Y"
        '
        'tPocX
        '
        Me.tPocX.Location = New System.Drawing.Point(9, 38)
        Me.tPocX.Name = "tPocX"
        Me.tPocX.Size = New System.Drawing.Size(258, 20)
        Me.tPocX.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(14, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "X"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 13)
        Me.Label7.TabIndex = 18
        '
        'tPocY
        '
        Me.tPocY.Location = New System.Drawing.Point(9, 84)
        Me.tPocY.Name = "tPocY"
        Me.tPocY.Size = New System.Drawing.Size(258, 20)
        Me.tPocY.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(15, 275)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(386, 155)
        Me.TextBox1.TabIndex = 20
        '
        'bGenAOI
        '
        Me.bGenAOI.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.bGenAOI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.bGenAOI.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.bGenAOI.Location = New System.Drawing.Point(15, 34)
        Me.bGenAOI.Name = "bGenAOI"
        Me.bGenAOI.Size = New System.Drawing.Size(142, 57)
        Me.bGenAOI.TabIndex = 0
        Me.bGenAOI.Text = "Zahájit generování"
        Me.bGenAOI.UseVisualStyleBackColor = False
        '
        'PanelAOI
        '
        Me.PanelAOI.Controls.Add(Me.Label14)
        Me.PanelAOI.Controls.Add(Me.Label13)
        Me.PanelAOI.Controls.Add(Me.tVystup)
        Me.PanelAOI.Controls.Add(Me.Label4)
        Me.PanelAOI.Controls.Add(Me.bAOIex)
        Me.PanelAOI.Controls.Add(Me.bAOI)
        Me.PanelAOI.Location = New System.Drawing.Point(762, 263)
        Me.PanelAOI.Name = "PanelAOI"
        Me.PanelAOI.Size = New System.Drawing.Size(710, 460)
        Me.PanelAOI.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(164, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(337, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Po dokončení procesu je možné provést export do textového souboru"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(164, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(365, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Spustí transformaci dat o oblastech zájmu z SMI do tvaru programu OGAMA"
        '
        'PanelData
        '
        Me.PanelData.Controls.Add(Me.Label12)
        Me.PanelData.Controls.Add(Me.lBox)
        Me.PanelData.Controls.Add(Me.CheckBox)
        Me.PanelData.Controls.Add(Me.bData)
        Me.PanelData.Controls.Add(Me.lBoxR)
        Me.PanelData.Controls.Add(Me.Label1)
        Me.PanelData.Controls.Add(Me.Label2)
        Me.PanelData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PanelData.Location = New System.Drawing.Point(21, 515)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(710, 460)
        Me.PanelData.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(163, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(141, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Spustí transformační proces"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1159, 581)
        Me.Controls.Add(Me.PanelData)
        Me.Controls.Add(Me.PanelGAOI)
        Me.Controls.Add(Me.PanelAOI)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "Form1"
        Me.Text = "COTOS | Conversion Tool OGAMA-SMI | Petr VZOR 2014"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelGAOI.ResumeLayout(False)
        Me.PanelGAOI.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.PanelAOI.ResumeLayout(False)
        Me.PanelAOI.PerformLayout()
        Me.PanelData.ResumeLayout(False)
        Me.PanelData.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lBox As System.Windows.Forms.ListBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents bData As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lBoxR As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ProgBar As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tVystup As System.Windows.Forms.TextBox
    Friend WithEvents bAOI As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbAOI As System.Windows.Forms.RadioButton
    Friend WithEvents rbData As System.Windows.Forms.RadioButton
    Friend WithEvents tool As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents bAOIex As System.Windows.Forms.Button
    Friend WithEvents rbGen As System.Windows.Forms.RadioButton
    Friend WithEvents PanelGAOI As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tKonY As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tKonX As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tPolX As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tPolY As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tPocY As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tPocX As System.Windows.Forms.TextBox
    Friend WithEvents bGenAOI As System.Windows.Forms.Button
    Friend WithEvents PanelAOI As System.Windows.Forms.Panel
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents bGenAOIExp As System.Windows.Forms.Button
    Friend WithEvents hGenAOI As System.Windows.Forms.Button
    Friend WithEvents hPreAOI As System.Windows.Forms.Button
    Friend WithEvents hGen As System.Windows.Forms.Button

End Class
