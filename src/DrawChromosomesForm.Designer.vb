<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DrawChromosomesForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DrawChromosomesForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrawAllChromosomesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HG19ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HG18ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrawKaryogramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HG19ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HG18ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorTestToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrawDerivativeChromosomesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DerivativestxtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterNomenclatureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunBOSToNBLASTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UserToolBoxPanel = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.DC_AloneRdioBTN = New System.Windows.Forms.RadioButton()
        Me.DC_HomoRdioBTN = New System.Windows.Forms.RadioButton()
        Me.DC_KaryoRdioBTN = New System.Windows.Forms.RadioButton()
        Me.drawChromosomeBTN = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.viewCytobandBTN = New System.Windows.Forms.Button()
        Me.saveImgBTN = New System.Windows.Forms.Button()
        Me.clrBTN = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.XTextBox = New System.Windows.Forms.TextBox()
        Me.YTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.scaleTxtBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fixedDifferenceTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.resetBTN = New System.Windows.Forms.Button()
        Me.zoom_OutBTN = New System.Windows.Forms.Button()
        Me.zoom_inBTN = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LoadFileRdioBTN = New System.Windows.Forms.RadioButton()
        Me.selectCytoBandFileBTN = New System.Windows.Forms.Button()
        Me.HG19RdioBTN = New System.Windows.Forms.RadioButton()
        Me.HG18RdioBTN = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.FASTA_IOBTN = New System.Windows.Forms.Button()
        Me.FASTATextBox1 = New System.Windows.Forms.TextBox()
        Me.NGNC_IOBTN = New System.Windows.Forms.Button()
        Me.NGNC_TxtBox = New System.Windows.Forms.TextBox()
        Me.NGNC_RdioBTN = New System.Windows.Forms.RadioButton()
        Me.runBostonBTN = New System.Windows.Forms.Button()
        Me.FASTA_RdioBTN = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.DD_AloneRdioBTN = New System.Windows.Forms.RadioButton()
        Me.DD_HomoRdioBTN = New System.Windows.Forms.RadioButton()
        Me.DD_KaryoRdioBTN = New System.Windows.Forms.RadioButton()
        Me.drawDerivativeBTN = New System.Windows.Forms.Button()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialogDerivatives = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialogCytobands = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialogFASTA = New System.Windows.Forms.OpenFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.UserToolBoxPanel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1457, 25)
        Me.MenuStrip1.TabIndex = 42
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DrawAllChromosomesToolStripMenuItem, Me.DrawKaryogramToolStripMenuItem, Me.DrawDerivativeChromosomesToolStripMenuItem, Me.RunBOSToNBLASTToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(40, 21)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'DrawAllChromosomesToolStripMenuItem
        '
        Me.DrawAllChromosomesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HG19ToolStripMenuItem, Me.HG18ToolStripMenuItem, Me.ColorTestToolStripMenuItem})
        Me.DrawAllChromosomesToolStripMenuItem.Name = "DrawAllChromosomesToolStripMenuItem"
        Me.DrawAllChromosomesToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.DrawAllChromosomesToolStripMenuItem.Text = "Draw All Chromosomes"
        '
        'HG19ToolStripMenuItem
        '
        Me.HG19ToolStripMenuItem.Name = "HG19ToolStripMenuItem"
        Me.HG19ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.HG19ToolStripMenuItem.Text = "HG_19"
        '
        'HG18ToolStripMenuItem
        '
        Me.HG18ToolStripMenuItem.Name = "HG18ToolStripMenuItem"
        Me.HG18ToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.HG18ToolStripMenuItem.Text = "HG_18"
        '
        'ColorTestToolStripMenuItem
        '
        Me.ColorTestToolStripMenuItem.Name = "ColorTestToolStripMenuItem"
        Me.ColorTestToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ColorTestToolStripMenuItem.Text = "ColorTest"
        '
        'DrawKaryogramToolStripMenuItem
        '
        Me.DrawKaryogramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HG19ToolStripMenuItem1, Me.HG18ToolStripMenuItem1, Me.ColorTestToolStripMenuItem1})
        Me.DrawKaryogramToolStripMenuItem.Name = "DrawKaryogramToolStripMenuItem"
        Me.DrawKaryogramToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.DrawKaryogramToolStripMenuItem.Text = "Draw Karyogram "
        '
        'HG19ToolStripMenuItem1
        '
        Me.HG19ToolStripMenuItem1.Name = "HG19ToolStripMenuItem1"
        Me.HG19ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.HG19ToolStripMenuItem1.Text = "HG_19"
        '
        'HG18ToolStripMenuItem1
        '
        Me.HG18ToolStripMenuItem1.Name = "HG18ToolStripMenuItem1"
        Me.HG18ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.HG18ToolStripMenuItem1.Text = "HG_18"
        '
        'ColorTestToolStripMenuItem1
        '
        Me.ColorTestToolStripMenuItem1.Name = "ColorTestToolStripMenuItem1"
        Me.ColorTestToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ColorTestToolStripMenuItem1.Text = "ColorTest"
        '
        'DrawDerivativeChromosomesToolStripMenuItem
        '
        Me.DrawDerivativeChromosomesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DerivativestxtToolStripMenuItem, Me.EnterNomenclatureToolStripMenuItem})
        Me.DrawDerivativeChromosomesToolStripMenuItem.Name = "DrawDerivativeChromosomesToolStripMenuItem"
        Me.DrawDerivativeChromosomesToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.DrawDerivativeChromosomesToolStripMenuItem.Text = "Draw Derivative Chromosomes"
        '
        'DerivativestxtToolStripMenuItem
        '
        Me.DerivativestxtToolStripMenuItem.Name = "DerivativestxtToolStripMenuItem"
        Me.DerivativestxtToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.DerivativestxtToolStripMenuItem.Text = "Select a Text File"
        '
        'EnterNomenclatureToolStripMenuItem
        '
        Me.EnterNomenclatureToolStripMenuItem.Name = "EnterNomenclatureToolStripMenuItem"
        Me.EnterNomenclatureToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.EnterNomenclatureToolStripMenuItem.Text = "Enter Nomenclature "
        '
        'RunBOSToNBLASTToolStripMenuItem
        '
        Me.RunBOSToNBLASTToolStripMenuItem.Name = "RunBOSToNBLASTToolStripMenuItem"
        Me.RunBOSToNBLASTToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.RunBOSToNBLASTToolStripMenuItem.Text = "Run BOSToN BLA(S)T"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(43, 21)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(62, 21)
        Me.AboutToolStripMenuItem.Text = "About "
        '
        'UserToolBoxPanel
        '
        Me.UserToolBoxPanel.BackColor = System.Drawing.SystemColors.ControlDark
        Me.UserToolBoxPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.UserToolBoxPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UserToolBoxPanel.Controls.Add(Me.GroupBox2)
        Me.UserToolBoxPanel.Controls.Add(Me.GroupBox1)
        Me.UserToolBoxPanel.Controls.Add(Me.GroupBox3)
        Me.UserToolBoxPanel.Controls.Add(Me.Splitter3)
        Me.UserToolBoxPanel.Controls.Add(Me.Splitter2)
        Me.UserToolBoxPanel.Controls.Add(Me.Splitter1)
        Me.UserToolBoxPanel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UserToolBoxPanel.Location = New System.Drawing.Point(2, 28)
        Me.UserToolBoxPanel.Name = "UserToolBoxPanel"
        Me.UserToolBoxPanel.Size = New System.Drawing.Size(1153, 218)
        Me.UserToolBoxPanel.TabIndex = 43
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox10)
        Me.GroupBox2.Controls.Add(Me.drawChromosomeBTN)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Font = New System.Drawing.Font("Malgun Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(433, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(185, 203)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Chromosomes Tool Box"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "Draw a chromosome alone, with its pair, or a full karyogram")
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.DC_AloneRdioBTN)
        Me.GroupBox10.Controls.Add(Me.DC_HomoRdioBTN)
        Me.GroupBox10.Controls.Add(Me.DC_KaryoRdioBTN)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 21)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(167, 100)
        Me.GroupBox10.TabIndex = 63
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "View"
        '
        'DC_AloneRdioBTN
        '
        Me.DC_AloneRdioBTN.AutoSize = True
        Me.DC_AloneRdioBTN.Checked = True
        Me.DC_AloneRdioBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DC_AloneRdioBTN.Location = New System.Drawing.Point(11, 22)
        Me.DC_AloneRdioBTN.Name = "DC_AloneRdioBTN"
        Me.DC_AloneRdioBTN.Size = New System.Drawing.Size(54, 17)
        Me.DC_AloneRdioBTN.TabIndex = 57
        Me.DC_AloneRdioBTN.TabStop = True
        Me.DC_AloneRdioBTN.Text = "Alone"
        Me.DC_AloneRdioBTN.UseVisualStyleBackColor = True
        '
        'DC_HomoRdioBTN
        '
        Me.DC_HomoRdioBTN.AutoSize = True
        Me.DC_HomoRdioBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DC_HomoRdioBTN.Location = New System.Drawing.Point(11, 46)
        Me.DC_HomoRdioBTN.Name = "DC_HomoRdioBTN"
        Me.DC_HomoRdioBTN.Size = New System.Drawing.Size(120, 17)
        Me.DC_HomoRdioBTN.TabIndex = 58
        Me.DC_HomoRdioBTN.Text = "Homologous Pairs"
        Me.DC_HomoRdioBTN.UseVisualStyleBackColor = True
        '
        'DC_KaryoRdioBTN
        '
        Me.DC_KaryoRdioBTN.AutoSize = True
        Me.DC_KaryoRdioBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DC_KaryoRdioBTN.Location = New System.Drawing.Point(11, 72)
        Me.DC_KaryoRdioBTN.Name = "DC_KaryoRdioBTN"
        Me.DC_KaryoRdioBTN.Size = New System.Drawing.Size(102, 17)
        Me.DC_KaryoRdioBTN.TabIndex = 59
        Me.DC_KaryoRdioBTN.Text = "Full Karyogram"
        Me.DC_KaryoRdioBTN.UseVisualStyleBackColor = True
        '
        'drawChromosomeBTN
        '
        Me.drawChromosomeBTN.BackColor = System.Drawing.Color.Gold
        Me.drawChromosomeBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drawChromosomeBTN.ForeColor = System.Drawing.Color.DarkBlue
        Me.drawChromosomeBTN.Location = New System.Drawing.Point(6, 159)
        Me.drawChromosomeBTN.Name = "drawChromosomeBTN"
        Me.drawChromosomeBTN.Size = New System.Drawing.Size(167, 35)
        Me.drawChromosomeBTN.TabIndex = 45
        Me.drawChromosomeBTN.Text = "Draw Chromosomes"
        Me.drawChromosomeBTN.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Font = New System.Drawing.Font("Malgun Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(11, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(407, 203)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Tool Box"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, "These are the users general tools that can be used for drawing regular chromosome" & _
        "s or derivative chromosomes")
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.viewCytobandBTN)
        Me.GroupBox8.Controls.Add(Me.saveImgBTN)
        Me.GroupBox8.Controls.Add(Me.clrBTN)
        Me.GroupBox8.Location = New System.Drawing.Point(35, 112)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(208, 85)
        Me.GroupBox8.TabIndex = 62
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Controls"
        '
        'viewCytobandBTN
        '
        Me.viewCytobandBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.viewCytobandBTN.Location = New System.Drawing.Point(118, 24)
        Me.viewCytobandBTN.Name = "viewCytobandBTN"
        Me.viewCytobandBTN.Size = New System.Drawing.Size(72, 52)
        Me.viewCytobandBTN.TabIndex = 62
        Me.viewCytobandBTN.Text = "View Cytobands"
        Me.ToolTip1.SetToolTip(Me.viewCytobandBTN, "View Cytobands that are used to draw the chromosomes")
        Me.viewCytobandBTN.UseVisualStyleBackColor = True
        '
        'saveImgBTN
        '
        Me.saveImgBTN.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.saveImgBTN.Font = New System.Drawing.Font("Malgun Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.saveImgBTN.ForeColor = System.Drawing.Color.DarkBlue
        Me.saveImgBTN.Location = New System.Drawing.Point(7, 49)
        Me.saveImgBTN.Name = "saveImgBTN"
        Me.saveImgBTN.Size = New System.Drawing.Size(96, 27)
        Me.saveImgBTN.TabIndex = 61
        Me.saveImgBTN.Text = "Save Image "
        Me.ToolTip1.SetToolTip(Me.saveImgBTN, "Save and Extract the image ")
        Me.saveImgBTN.UseVisualStyleBackColor = False
        '
        'clrBTN
        '
        Me.clrBTN.Font = New System.Drawing.Font("Malgun Gothic", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clrBTN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.clrBTN.Location = New System.Drawing.Point(7, 24)
        Me.clrBTN.Name = "clrBTN"
        Me.clrBTN.Size = New System.Drawing.Size(96, 23)
        Me.clrBTN.TabIndex = 60
        Me.clrBTN.Text = "Clear Form"
        Me.ToolTip1.SetToolTip(Me.clrBTN, "Clear the form of chromosomes")
        Me.clrBTN.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.XTextBox)
        Me.GroupBox7.Controls.Add(Me.YTextBox)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Location = New System.Drawing.Point(17, 24)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(108, 85)
        Me.GroupBox7.TabIndex = 70
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Position"
        Me.ToolTip1.SetToolTip(Me.GroupBox7, "X/Y coordinates for determining the location" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "where the chromosome will be drawn")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "XPOS"
        '
        'XTextBox
        '
        Me.XTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XTextBox.Enabled = False
        Me.XTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XTextBox.Location = New System.Drawing.Point(62, 31)
        Me.XTextBox.Name = "XTextBox"
        Me.XTextBox.Size = New System.Drawing.Size(34, 15)
        Me.XTextBox.TabIndex = 62
        Me.XTextBox.Text = "100"
        '
        'YTextBox
        '
        Me.YTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YTextBox.Enabled = False
        Me.YTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YTextBox.Location = New System.Drawing.Point(62, 50)
        Me.YTextBox.Name = "YTextBox"
        Me.YTextBox.Size = New System.Drawing.Size(34, 15)
        Me.YTextBox.TabIndex = 63
        Me.YTextBox.Text = "360"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "YPOS"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.scaleTxtBox)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.fixedDifferenceTextBox)
        Me.GroupBox6.Location = New System.Drawing.Point(131, 24)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(138, 85)
        Me.GroupBox6.TabIndex = 62
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Size"
        Me.ToolTip1.SetToolTip(Me.GroupBox6, "Determines the size and fixed difference of the chromosomes")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(42, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 16)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Scale"
        Me.ToolTip1.SetToolTip(Me.Label4, "Low scale values will make the chromosome drawings smaller " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "High sc" & _
        "ale values will make the chromosome drawings larger")
        '
        'scaleTxtBox
        '
        Me.scaleTxtBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.scaleTxtBox.Enabled = False
        Me.scaleTxtBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scaleTxtBox.Location = New System.Drawing.Point(88, 24)
        Me.scaleTxtBox.Name = "scaleTxtBox"
        Me.scaleTxtBox.Size = New System.Drawing.Size(34, 22)
        Me.scaleTxtBox.TabIndex = 69
        Me.scaleTxtBox.Text = "4"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label3.Location = New System.Drawing.Point(17, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 32)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "Fixed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Difference"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label3, "FixedDifference determines the height of Q-Arm GVAR stained chromosome bands")
        '
        'fixedDifferenceTextBox
        '
        Me.fixedDifferenceTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fixedDifferenceTextBox.Enabled = False
        Me.fixedDifferenceTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fixedDifferenceTextBox.Location = New System.Drawing.Point(89, 52)
        Me.fixedDifferenceTextBox.Name = "fixedDifferenceTextBox"
        Me.fixedDifferenceTextBox.Size = New System.Drawing.Size(34, 22)
        Me.fixedDifferenceTextBox.TabIndex = 66
        Me.fixedDifferenceTextBox.Text = "30"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.resetBTN)
        Me.GroupBox5.Controls.Add(Me.zoom_OutBTN)
        Me.GroupBox5.Controls.Add(Me.zoom_inBTN)
        Me.GroupBox5.Location = New System.Drawing.Point(271, 112)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(125, 85)
        Me.GroupBox5.TabIndex = 61
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Zoom In/Out"
        Me.ToolTip1.SetToolTip(Me.GroupBox5, "Zoom in or out for better band visibility. ")
        '
        'resetBTN
        '
        Me.resetBTN.Font = New System.Drawing.Font("Malgun Gothic", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.resetBTN.Location = New System.Drawing.Point(16, 60)
        Me.resetBTN.Name = "resetBTN"
        Me.resetBTN.Size = New System.Drawing.Size(91, 17)
        Me.resetBTN.TabIndex = 48
        Me.resetBTN.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.resetBTN, "Reset Zoomed View")
        Me.resetBTN.UseVisualStyleBackColor = True
        '
        'zoom_OutBTN
        '
        Me.zoom_OutBTN.Location = New System.Drawing.Point(68, 20)
        Me.zoom_OutBTN.Name = "zoom_OutBTN"
        Me.zoom_OutBTN.Size = New System.Drawing.Size(39, 33)
        Me.zoom_OutBTN.TabIndex = 55
        Me.zoom_OutBTN.Text = "-"
        Me.ToolTip1.SetToolTip(Me.zoom_OutBTN, "Zoom Out")
        Me.zoom_OutBTN.UseVisualStyleBackColor = True
        '
        'zoom_inBTN
        '
        Me.zoom_inBTN.Location = New System.Drawing.Point(14, 20)
        Me.zoom_inBTN.Name = "zoom_inBTN"
        Me.zoom_inBTN.Size = New System.Drawing.Size(39, 33)
        Me.zoom_inBTN.TabIndex = 54
        Me.zoom_inBTN.Text = "+"
        Me.ToolTip1.SetToolTip(Me.zoom_inBTN, "Zoom In")
        Me.zoom_inBTN.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LoadFileRdioBTN)
        Me.GroupBox4.Controls.Add(Me.selectCytoBandFileBTN)
        Me.GroupBox4.Controls.Add(Me.HG19RdioBTN)
        Me.GroupBox4.Controls.Add(Me.HG18RdioBTN)
        Me.GroupBox4.Location = New System.Drawing.Point(275, 25)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(116, 85)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Cytobands "
        Me.ToolTip1.SetToolTip(Me.GroupBox4, "Cytoband Version. Used to draw the chromosome bands")
        '
        'LoadFileRdioBTN
        '
        Me.LoadFileRdioBTN.AutoSize = True
        Me.LoadFileRdioBTN.Enabled = False
        Me.LoadFileRdioBTN.Location = New System.Drawing.Point(19, 59)
        Me.LoadFileRdioBTN.Name = "LoadFileRdioBTN"
        Me.LoadFileRdioBTN.Size = New System.Drawing.Size(14, 13)
        Me.LoadFileRdioBTN.TabIndex = 48
        Me.LoadFileRdioBTN.UseVisualStyleBackColor = True
        '
        'selectCytoBandFileBTN
        '
        Me.selectCytoBandFileBTN.Enabled = False
        Me.selectCytoBandFileBTN.Font = New System.Drawing.Font("Malgun Gothic", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectCytoBandFileBTN.Location = New System.Drawing.Point(37, 55)
        Me.selectCytoBandFileBTN.Name = "selectCytoBandFileBTN"
        Me.selectCytoBandFileBTN.Size = New System.Drawing.Size(62, 22)
        Me.selectCytoBandFileBTN.TabIndex = 47
        Me.selectCytoBandFileBTN.Text = "Load File"
        Me.selectCytoBandFileBTN.UseVisualStyleBackColor = True
        '
        'HG19RdioBTN
        '
        Me.HG19RdioBTN.AutoSize = True
        Me.HG19RdioBTN.Checked = True
        Me.HG19RdioBTN.Location = New System.Drawing.Point(19, 18)
        Me.HG19RdioBTN.Name = "HG19RdioBTN"
        Me.HG19RdioBTN.Size = New System.Drawing.Size(70, 23)
        Me.HG19RdioBTN.TabIndex = 45
        Me.HG19RdioBTN.TabStop = True
        Me.HG19RdioBTN.Text = "HG_19"
        Me.HG19RdioBTN.UseVisualStyleBackColor = True
        '
        'HG18RdioBTN
        '
        Me.HG18RdioBTN.AutoSize = True
        Me.HG18RdioBTN.Enabled = False
        Me.HG18RdioBTN.Location = New System.Drawing.Point(19, 35)
        Me.HG18RdioBTN.Name = "HG18RdioBTN"
        Me.HG18RdioBTN.Size = New System.Drawing.Size(70, 23)
        Me.HG18RdioBTN.TabIndex = 46
        Me.HG18RdioBTN.Text = "HG_18"
        Me.HG18RdioBTN.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox11)
        Me.GroupBox3.Controls.Add(Me.GroupBox9)
        Me.GroupBox3.Controls.Add(Me.drawDerivativeBTN)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Malgun Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(640, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(497, 198)
        Me.GroupBox3.TabIndex = 60
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Derivatives Tool Box"
        Me.ToolTip1.SetToolTip(Me.GroupBox3, "Draw a derivative chromosome alone, with its pair, or a full karyogram containing" & _
        " derivative chromosome(s)")
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.FASTA_IOBTN)
        Me.GroupBox11.Controls.Add(Me.FASTATextBox1)
        Me.GroupBox11.Controls.Add(Me.NGNC_IOBTN)
        Me.GroupBox11.Controls.Add(Me.NGNC_TxtBox)
        Me.GroupBox11.Controls.Add(Me.NGNC_RdioBTN)
        Me.GroupBox11.Controls.Add(Me.runBostonBTN)
        Me.GroupBox11.Controls.Add(Me.FASTA_RdioBTN)
        Me.GroupBox11.Location = New System.Drawing.Point(168, 11)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(321, 142)
        Me.GroupBox11.TabIndex = 65
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Input Type"
        '
        'FASTA_IOBTN
        '
        Me.FASTA_IOBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FASTA_IOBTN.Location = New System.Drawing.Point(97, 47)
        Me.FASTA_IOBTN.Name = "FASTA_IOBTN"
        Me.FASTA_IOBTN.Size = New System.Drawing.Size(218, 25)
        Me.FASTA_IOBTN.TabIndex = 69
        Me.FASTA_IOBTN.Text = "Select FASTA Text File"
        Me.ToolTip1.SetToolTip(Me.FASTA_IOBTN, resources.GetString("FASTA_IOBTN.ToolTip"))
        Me.FASTA_IOBTN.UseVisualStyleBackColor = True
        '
        'FASTATextBox1
        '
        Me.FASTATextBox1.Location = New System.Drawing.Point(98, 19)
        Me.FASTATextBox1.Name = "FASTATextBox1"
        Me.FASTATextBox1.Size = New System.Drawing.Size(217, 25)
        Me.FASTATextBox1.TabIndex = 68
        '
        'NGNC_IOBTN
        '
        Me.NGNC_IOBTN.Enabled = False
        Me.NGNC_IOBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NGNC_IOBTN.Location = New System.Drawing.Point(97, 113)
        Me.NGNC_IOBTN.Name = "NGNC_IOBTN"
        Me.NGNC_IOBTN.Size = New System.Drawing.Size(216, 24)
        Me.NGNC_IOBTN.TabIndex = 66
        Me.NGNC_IOBTN.Text = "Select NGNC Text File"
        Me.ToolTip1.SetToolTip(Me.NGNC_IOBTN, resources.GetString("NGNC_IOBTN.ToolTip"))
        Me.NGNC_IOBTN.UseVisualStyleBackColor = True
        '
        'NGNC_TxtBox
        '
        Me.NGNC_TxtBox.Enabled = False
        Me.NGNC_TxtBox.Location = New System.Drawing.Point(98, 85)
        Me.NGNC_TxtBox.Name = "NGNC_TxtBox"
        Me.NGNC_TxtBox.Size = New System.Drawing.Size(215, 25)
        Me.NGNC_TxtBox.TabIndex = 45
        '
        'NGNC_RdioBTN
        '
        Me.NGNC_RdioBTN.AutoSize = True
        Me.NGNC_RdioBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NGNC_RdioBTN.Location = New System.Drawing.Point(6, 101)
        Me.NGNC_RdioBTN.Name = "NGNC_RdioBTN"
        Me.NGNC_RdioBTN.Size = New System.Drawing.Size(86, 17)
        Me.NGNC_RdioBTN.TabIndex = 57
        Me.NGNC_RdioBTN.Text = "Enter NGNC"
        Me.ToolTip1.SetToolTip(Me.NGNC_RdioBTN, "Next Generation Nomenclature " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ex. seq[GRCh37] der(11)(19pter->19p13.2(803012{6})::11p1" & _
        "1.2(4596506{9})->11qter)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "der(19)(11pter->11p11.2(45965064)::" & _
        "19p13.2(8030133)->19qter)")
        Me.NGNC_RdioBTN.UseVisualStyleBackColor = True
        '
        'runBostonBTN
        '
        Me.runBostonBTN.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.runBostonBTN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.runBostonBTN.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.runBostonBTN.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.runBostonBTN.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.runBostonBTN.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.runBostonBTN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.runBostonBTN.Location = New System.Drawing.Point(3, 39)
        Me.runBostonBTN.Name = "runBostonBTN"
        Me.runBostonBTN.Size = New System.Drawing.Size(91, 46)
        Me.runBostonBTN.TabIndex = 66
        Me.runBostonBTN.Text = "Run BOSToN"
        Me.ToolTip1.SetToolTip(Me.runBostonBTN, "Run B.O.S.T.o.N - BLAST OUTPUT SEQUENCE TOOL of NOMENCLATURE")
        Me.runBostonBTN.UseVisualStyleBackColor = False
        '
        'FASTA_RdioBTN
        '
        Me.FASTA_RdioBTN.AutoSize = True
        Me.FASTA_RdioBTN.BackColor = System.Drawing.SystemColors.ControlDark
        Me.FASTA_RdioBTN.Checked = True
        Me.FASTA_RdioBTN.Font = New System.Drawing.Font("Malgun Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FASTA_RdioBTN.Location = New System.Drawing.Point(6, 21)
        Me.FASTA_RdioBTN.Name = "FASTA_RdioBTN"
        Me.FASTA_RdioBTN.Size = New System.Drawing.Size(91, 19)
        Me.FASTA_RdioBTN.TabIndex = 67
        Me.FASTA_RdioBTN.TabStop = True
        Me.FASTA_RdioBTN.Text = "Enter FASTA"
        Me.ToolTip1.SetToolTip(Me.FASTA_RdioBTN, resources.GetString("FASTA_RdioBTN.ToolTip"))
        Me.FASTA_RdioBTN.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.DD_AloneRdioBTN)
        Me.GroupBox9.Controls.Add(Me.DD_HomoRdioBTN)
        Me.GroupBox9.Controls.Add(Me.DD_KaryoRdioBTN)
        Me.GroupBox9.Location = New System.Drawing.Point(7, 21)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(158, 100)
        Me.GroupBox9.TabIndex = 64
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "View"
        '
        'DD_AloneRdioBTN
        '
        Me.DD_AloneRdioBTN.AutoSize = True
        Me.DD_AloneRdioBTN.Checked = True
        Me.DD_AloneRdioBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD_AloneRdioBTN.Location = New System.Drawing.Point(11, 22)
        Me.DD_AloneRdioBTN.Name = "DD_AloneRdioBTN"
        Me.DD_AloneRdioBTN.Size = New System.Drawing.Size(54, 17)
        Me.DD_AloneRdioBTN.TabIndex = 57
        Me.DD_AloneRdioBTN.TabStop = True
        Me.DD_AloneRdioBTN.Text = "Alone"
        Me.DD_AloneRdioBTN.UseVisualStyleBackColor = True
        '
        'DD_HomoRdioBTN
        '
        Me.DD_HomoRdioBTN.AutoSize = True
        Me.DD_HomoRdioBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD_HomoRdioBTN.Location = New System.Drawing.Point(11, 46)
        Me.DD_HomoRdioBTN.Name = "DD_HomoRdioBTN"
        Me.DD_HomoRdioBTN.Size = New System.Drawing.Size(120, 17)
        Me.DD_HomoRdioBTN.TabIndex = 58
        Me.DD_HomoRdioBTN.Text = "Homologous Pairs"
        Me.DD_HomoRdioBTN.UseVisualStyleBackColor = True
        '
        'DD_KaryoRdioBTN
        '
        Me.DD_KaryoRdioBTN.AutoSize = True
        Me.DD_KaryoRdioBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DD_KaryoRdioBTN.Location = New System.Drawing.Point(11, 72)
        Me.DD_KaryoRdioBTN.Name = "DD_KaryoRdioBTN"
        Me.DD_KaryoRdioBTN.Size = New System.Drawing.Size(135, 17)
        Me.DD_KaryoRdioBTN.TabIndex = 59
        Me.DD_KaryoRdioBTN.Text = "Derivative Karyogram"
        Me.DD_KaryoRdioBTN.UseVisualStyleBackColor = True
        '
        'drawDerivativeBTN
        '
        Me.drawDerivativeBTN.BackColor = System.Drawing.Color.Gold
        Me.drawDerivativeBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drawDerivativeBTN.ForeColor = System.Drawing.Color.DarkBlue
        Me.drawDerivativeBTN.Location = New System.Drawing.Point(6, 157)
        Me.drawDerivativeBTN.Name = "drawDerivativeBTN"
        Me.drawDerivativeBTN.Size = New System.Drawing.Size(480, 35)
        Me.drawDerivativeBTN.TabIndex = 59
        Me.drawDerivativeBTN.Text = "Draw Derivative Chromosome(s)"
        Me.drawDerivativeBTN.UseVisualStyleBackColor = False
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Splitter3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splitter3.Enabled = False
        Me.Splitter3.Location = New System.Drawing.Point(634, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(514, 214)
        Me.Splitter3.TabIndex = 2
        Me.Splitter3.TabStop = False
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Splitter2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splitter2.Cursor = System.Windows.Forms.Cursors.VSplit
        Me.Splitter2.Enabled = False
        Me.Splitter2.Location = New System.Drawing.Point(427, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(207, 214)
        Me.Splitter2.TabIndex = 1
        Me.Splitter2.TabStop = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Splitter1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Splitter1.Enabled = False
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(427, 214)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Description"
        '
        'OpenFileDialogDerivatives
        '
        Me.OpenFileDialogDerivatives.FileName = "Select Derivative File"
        Me.OpenFileDialogDerivatives.Filter = "csv files (*.txt)|*.txt|All files (*.*)|*.*"
        Me.OpenFileDialogDerivatives.InitialDirectory = "\"
        '
        'OpenFileDialogCytobands
        '
        Me.OpenFileDialogCytobands.FileName = "Select Cytobands File"
        Me.OpenFileDialogCytobands.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
        Me.OpenFileDialogCytobands.InitialDirectory = "C:\Users\user01\Documents\Visual Studio 2013\Projects\JalneVan\Mutually U" & _
    "sed Text Files\JalneVan"
        '
        'OpenFileDialogFASTA
        '
        Me.OpenFileDialogFASTA.FileName = "Select FASTA File"
        Me.OpenFileDialogFASTA.Filter = "csv files (*.txt)|*.txt|All files (*.*)|*.*"
        Me.OpenFileDialogFASTA.InitialDirectory = "\"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(2, 252)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1455, 736)
        Me.PictureBox1.TabIndex = 44
        Me.PictureBox1.TabStop = False
        '
        'DrawChromosomesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(995, 661)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.UserToolBoxPanel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.Name = "DrawChromosomesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DrawChromosomes"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.UserToolBoxPanel.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawAllChromosomesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HG19ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HG18ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawKaryogramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HG19ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HG18ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorTestToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawDerivativeChromosomesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DerivativestxtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterNomenclatureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunBOSToNBLASTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserToolBoxPanel As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents drawDerivativeBTN As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents drawChromosomeBTN As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents zoom_OutBTN As System.Windows.Forms.Button
    Friend WithEvents zoom_inBTN As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents HG19RdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents HG18RdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents scaleTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents YTextBox As System.Windows.Forms.TextBox
    Friend WithEvents XTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fixedDifferenceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents saveImgBTN As System.Windows.Forms.Button
    Friend WithEvents clrBTN As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents selectCytoBandFileBTN As System.Windows.Forms.Button
    Friend WithEvents viewCytobandBTN As System.Windows.Forms.Button
    Friend WithEvents resetBTN As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents DC_AloneRdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents DC_HomoRdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents DC_KaryoRdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents DD_AloneRdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents DD_HomoRdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents DD_KaryoRdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents NGNC_RdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents NGNC_IOBTN As System.Windows.Forms.Button
    Friend WithEvents NGNC_TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents runBostonBTN As System.Windows.Forms.Button
    Friend WithEvents FASTA_RdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialogDerivatives As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LoadFileRdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialogCytobands As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FASTA_IOBTN As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogFASTA As System.Windows.Forms.OpenFileDialog
    Public WithEvents FASTATextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter

End Class
