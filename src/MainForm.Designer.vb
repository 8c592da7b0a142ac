<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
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
        Me.EnterFASTAFileInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnterFASTAViaTextBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrawChromosomesBTN = New System.Windows.Forms.Button()
        Me.runBostonBTN = New System.Windows.Forms.Button()
        Me.instructionsBTN = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.minimizeBTN = New System.Windows.Forms.Button()
        Me.exitBTN = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(994, 25)
        Me.MenuStrip1.TabIndex = 41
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
        Me.DerivativestxtToolStripMenuItem.Text = "Derivatives.txt"
        '
        'EnterNomenclatureToolStripMenuItem
        '
        Me.EnterNomenclatureToolStripMenuItem.Name = "EnterNomenclatureToolStripMenuItem"
        Me.EnterNomenclatureToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.EnterNomenclatureToolStripMenuItem.Text = "Enter Nomenclature "
        '
        'RunBOSToNBLASTToolStripMenuItem
        '
        Me.RunBOSToNBLASTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnterFASTAFileInputToolStripMenuItem, Me.EnterFASTAViaTextBoxToolStripMenuItem})
        Me.RunBOSToNBLASTToolStripMenuItem.Name = "RunBOSToNBLASTToolStripMenuItem"
        Me.RunBOSToNBLASTToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.RunBOSToNBLASTToolStripMenuItem.Text = "Run BOSToN BLA(S)T"
        '
        'EnterFASTAFileInputToolStripMenuItem
        '
        Me.EnterFASTAFileInputToolStripMenuItem.Name = "EnterFASTAFileInputToolStripMenuItem"
        Me.EnterFASTAFileInputToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.EnterFASTAFileInputToolStripMenuItem.Text = "Enter FASTA via File IO"
        '
        'EnterFASTAViaTextBoxToolStripMenuItem
        '
        Me.EnterFASTAViaTextBoxToolStripMenuItem.Name = "EnterFASTAViaTextBoxToolStripMenuItem"
        Me.EnterFASTAViaTextBoxToolStripMenuItem.Size = New System.Drawing.Size(229, 22)
        Me.EnterFASTAViaTextBoxToolStripMenuItem.Text = "Enter FASTA via Text Box"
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
        'DrawChromosomesBTN
        '
        Me.DrawChromosomesBTN.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.DrawChromosomesBTN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DrawChromosomesBTN.FlatAppearance.BorderColor = System.Drawing.Color.Maroon
        Me.DrawChromosomesBTN.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.DrawChromosomesBTN.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.DrawChromosomesBTN.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DrawChromosomesBTN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DrawChromosomesBTN.Location = New System.Drawing.Point(377, 28)
        Me.DrawChromosomesBTN.Name = "DrawChromosomesBTN"
        Me.DrawChromosomesBTN.Size = New System.Drawing.Size(240, 76)
        Me.DrawChromosomesBTN.TabIndex = 42
        Me.DrawChromosomesBTN.Text = "Draw Chromosomes, Karyograms,Derivative Chromosomes or Run BOSToN"
        Me.DrawChromosomesBTN.UseVisualStyleBackColor = False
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
        Me.runBostonBTN.Location = New System.Drawing.Point(416, 110)
        Me.runBostonBTN.Name = "runBostonBTN"
        Me.runBostonBTN.Size = New System.Drawing.Size(163, 39)
        Me.runBostonBTN.TabIndex = 45
        Me.runBostonBTN.Text = "Run BOSToN"
        Me.runBostonBTN.UseVisualStyleBackColor = False
        '
        'instructionsBTN
        '
        Me.instructionsBTN.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.instructionsBTN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.instructionsBTN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.instructionsBTN.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.instructionsBTN.Location = New System.Drawing.Point(0, 646)
        Me.instructionsBTN.Name = "instructionsBTN"
        Me.instructionsBTN.Size = New System.Drawing.Size(994, 38)
        Me.instructionsBTN.TabIndex = 46
        Me.instructionsBTN.Text = "How to (Instructions)"
        Me.instructionsBTN.UseVisualStyleBackColor = False
        '
        'minimizeBTN
        '
        Me.minimizeBTN.Image = CType(resources.GetObject("minimizeBTN.Image"), System.Drawing.Image)
        Me.minimizeBTN.Location = New System.Drawing.Point(940, 1)
        Me.minimizeBTN.Name = "minimizeBTN"
        Me.minimizeBTN.Size = New System.Drawing.Size(23, 23)
        Me.minimizeBTN.TabIndex = 54
        Me.minimizeBTN.UseVisualStyleBackColor = True
        '
        'exitBTN
        '
        Me.exitBTN.Image = CType(resources.GetObject("exitBTN.Image"), System.Drawing.Image)
        Me.exitBTN.Location = New System.Drawing.Point(968, 1)
        Me.exitBTN.Name = "exitBTN"
        Me.exitBTN.Size = New System.Drawing.Size(23, 23)
        Me.exitBTN.TabIndex = 55
        Me.exitBTN.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(237, 155)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(230, 420)
        Me.PictureBox1.TabIndex = 56
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(483, 155)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(229, 420)
        Me.PictureBox2.TabIndex = 57
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(994, 684)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.exitBTN)
        Me.Controls.Add(Me.minimizeBTN)
        Me.Controls.Add(Me.instructionsBTN)
        Me.Controls.Add(Me.runBostonBTN)
        Me.Controls.Add(Me.DrawChromosomesBTN)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Segoe WP SemiLight", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MainForm"
        Me.Text = " "
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrawChromosomesBTN As System.Windows.Forms.Button
    Friend WithEvents runBostonBTN As System.Windows.Forms.Button
    Friend WithEvents instructionsBTN As System.Windows.Forms.Button
    Friend WithEvents RunBOSToNBLASTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterFASTAFileInputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnterFASTAViaTextBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents minimizeBTN As System.Windows.Forms.Button
    Friend WithEvents exitBTN As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
