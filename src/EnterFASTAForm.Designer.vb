<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnterFASTAForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnterFASTAForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FASTAtxtBox = New System.Windows.Forms.TextBox()
        Me.FASTA_BTN = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter FASTA Sequence"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'FASTAtxtBox
        '
        Me.FASTAtxtBox.Location = New System.Drawing.Point(16, 31)
        Me.FASTAtxtBox.Multiline = True
        Me.FASTAtxtBox.Name = "FASTAtxtBox"
        Me.FASTAtxtBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.FASTAtxtBox.Size = New System.Drawing.Size(556, 300)
        Me.FASTAtxtBox.TabIndex = 1
        '
        'FASTA_BTN
        '
        Me.FASTA_BTN.Location = New System.Drawing.Point(209, 337)
        Me.FASTA_BTN.Name = "FASTA_BTN"
        Me.FASTA_BTN.Size = New System.Drawing.Size(175, 23)
        Me.FASTA_BTN.TabIndex = 2
        Me.FASTA_BTN.Text = "SUBMIT"
        Me.FASTA_BTN.UseVisualStyleBackColor = True
        '
        'EnterFASTAForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClientSize = New System.Drawing.Size(584, 372)
        Me.Controls.Add(Me.FASTA_BTN)
        Me.Controls.Add(Me.FASTAtxtBox)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 410)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 410)
        Me.Name = "EnterFASTAForm"
        Me.Text = "EnterFASTAForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents FASTA_BTN As Button
    Public WithEvents FASTAtxtBox As System.Windows.Forms.TextBox
End Class
