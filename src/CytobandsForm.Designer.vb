<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CytobandsForm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cytobandsTxtBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LoadFileRdioBTN = New System.Windows.Forms.RadioButton()
        Me.selectCytobandsBTN = New System.Windows.Forms.Button()
        Me.HG19RdioBTN = New System.Windows.Forms.RadioButton()
        Me.HG18RdioBTN = New System.Windows.Forms.RadioButton()
        Me.DisplayBandsBTN = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(56, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cytogenetic Band csv Information"
        '
        'cytobandsTxtBox
        '
        Me.cytobandsTxtBox.BackColor = System.Drawing.SystemColors.Control
        Me.cytobandsTxtBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cytobandsTxtBox.Location = New System.Drawing.Point(25, 147)
        Me.cytobandsTxtBox.Multiline = True
        Me.cytobandsTxtBox.Name = "cytobandsTxtBox"
        Me.cytobandsTxtBox.ReadOnly = True
        Me.cytobandsTxtBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.cytobandsTxtBox.Size = New System.Drawing.Size(240, 793)
        Me.cytobandsTxtBox.TabIndex = 2
        Me.cytobandsTxtBox.Text = "Name, startPos, endPos, Identity, Color"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.DisplayBandsBTN)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Font = New System.Drawing.Font("Malgun Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 25)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(270, 119)
        Me.GroupBox2.TabIndex = 62
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Chromosomes Tool Box"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LoadFileRdioBTN)
        Me.GroupBox4.Controls.Add(Me.selectCytobandsBTN)
        Me.GroupBox4.Controls.Add(Me.HG19RdioBTN)
        Me.GroupBox4.Controls.Add(Me.HG18RdioBTN)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 62)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(252, 44)
        Me.GroupBox4.TabIndex = 63
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Cytobands "
        '
        'LoadFileRdioBTN
        '
        Me.LoadFileRdioBTN.AutoSize = True
        Me.LoadFileRdioBTN.Location = New System.Drawing.Point(155, 20)
        Me.LoadFileRdioBTN.Name = "LoadFileRdioBTN"
        Me.LoadFileRdioBTN.Size = New System.Drawing.Size(14, 13)
        Me.LoadFileRdioBTN.TabIndex = 50
        Me.LoadFileRdioBTN.UseVisualStyleBackColor = True
        '
        'selectCytobandsBTN
        '
        Me.selectCytobandsBTN.Enabled = False
        Me.selectCytobandsBTN.Font = New System.Drawing.Font("Malgun Gothic", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.selectCytobandsBTN.Location = New System.Drawing.Point(169, 17)
        Me.selectCytobandsBTN.Name = "selectCytobandsBTN"
        Me.selectCytobandsBTN.Size = New System.Drawing.Size(62, 22)
        Me.selectCytobandsBTN.TabIndex = 49
        Me.selectCytobandsBTN.Text = "Load File"
        Me.selectCytobandsBTN.UseVisualStyleBackColor = True
        '
        'HG19RdioBTN
        '
        Me.HG19RdioBTN.AutoSize = True
        Me.HG19RdioBTN.Checked = True
        Me.HG19RdioBTN.Location = New System.Drawing.Point(6, 16)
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
        Me.HG18RdioBTN.Location = New System.Drawing.Point(79, 16)
        Me.HG18RdioBTN.Name = "HG18RdioBTN"
        Me.HG18RdioBTN.Size = New System.Drawing.Size(70, 23)
        Me.HG18RdioBTN.TabIndex = 46
        Me.HG18RdioBTN.Text = "HG_18"
        Me.HG18RdioBTN.UseVisualStyleBackColor = True
        '
        'DisplayBandsBTN
        '
        Me.DisplayBandsBTN.BackColor = System.Drawing.Color.Gold
        Me.DisplayBandsBTN.Font = New System.Drawing.Font("Malgun Gothic", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisplayBandsBTN.ForeColor = System.Drawing.Color.DarkBlue
        Me.DisplayBandsBTN.Location = New System.Drawing.Point(16, 16)
        Me.DisplayBandsBTN.Name = "DisplayBandsBTN"
        Me.DisplayBandsBTN.Size = New System.Drawing.Size(237, 40)
        Me.DisplayBandsBTN.TabIndex = 45
        Me.DisplayBandsBTN.Text = "Display Cytobands"
        Me.DisplayBandsBTN.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(294, 25)
        Me.MenuStrip1.TabIndex = 63
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(40, 21)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "Select Cytobands File"
        Me.OpenFileDialog1.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
        Me.OpenFileDialog1.InitialDirectory = "C:\JalneVan\Mutually Used Text Files\JalneVan"
        '
        'CytobandsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(294, 946)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cytobandsTxtBox)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CytobandsForm"
        Me.Text = "CytobandsForm"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cytobandsTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DisplayBandsBTN As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents HG19RdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents HG18RdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadFileRdioBTN As System.Windows.Forms.RadioButton
    Friend WithEvents selectCytobandsBTN As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
