<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ukazovac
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
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.btnSelectPath = New System.Windows.Forms.Button()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.lblNumLabel = New System.Windows.Forms.Label()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.pcbThumbnail = New System.Windows.Forms.PictureBox()
        Me.lblSize = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblSummary = New System.Windows.Forms.Label()
        Me.btnSide = New System.Windows.Forms.Button()
        Me.btnTop = New System.Windows.Forms.Button()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pcbThumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lblSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(12, 12)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(236, 20)
        Me.txtPath.TabIndex = 0
        '
        'btnSelectPath
        '
        Me.btnSelectPath.Location = New System.Drawing.Point(254, 11)
        Me.btnSelectPath.Name = "btnSelectPath"
        Me.btnSelectPath.Size = New System.Drawing.Size(46, 21)
        Me.btnSelectPath.TabIndex = 1
        Me.btnSelectPath.Text = "..."
        Me.btnSelectPath.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(50, 68)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(165, 20)
        Me.NumericUpDown1.TabIndex = 2
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblNumLabel
        '
        Me.lblNumLabel.AutoSize = True
        Me.lblNumLabel.Location = New System.Drawing.Point(12, 70)
        Me.lblNumLabel.Name = "lblNumLabel"
        Me.lblNumLabel.Size = New System.Drawing.Size(32, 13)
        Me.lblNumLabel.TabIndex = 3
        Me.lblNumLabel.Text = "Patro"
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(12, 38)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(286, 23)
        Me.btnLoad.TabIndex = 4
        Me.btnLoad.Text = "Načti"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'pcbThumbnail
        '
        Me.pcbThumbnail.BackColor = System.Drawing.Color.White
        Me.pcbThumbnail.Location = New System.Drawing.Point(15, 101)
        Me.pcbThumbnail.Name = "pcbThumbnail"
        Me.pcbThumbnail.Size = New System.Drawing.Size(200, 200)
        Me.pcbThumbnail.TabIndex = 5
        Me.pcbThumbnail.TabStop = False
        '
        'lblSize
        '
        Me.lblSize.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.lblSize.Location = New System.Drawing.Point(0, 306)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(312, 22)
        Me.lblSize.TabIndex = 6
        Me.lblSize.Text = "Velikost: N/A"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(223, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Počty kostiček"
        '
        'lblSummary
        '
        Me.lblSummary.AutoSize = True
        Me.lblSummary.Location = New System.Drawing.Point(223, 133)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(0, 13)
        Me.lblSummary.TabIndex = 8
        '
        'btnSide
        '
        Me.btnSide.Location = New System.Drawing.Point(221, 67)
        Me.btnSide.Name = "btnSide"
        Me.btnSide.Size = New System.Drawing.Size(75, 23)
        Me.btnSide.TabIndex = 9
        Me.btnSide.Text = "Stěna/otoč"
        Me.btnSide.UseVisualStyleBackColor = True
        '
        'btnTop
        '
        Me.btnTop.Location = New System.Drawing.Point(221, 94)
        Me.btnTop.Name = "btnTop"
        Me.btnTop.Size = New System.Drawing.Size(75, 23)
        Me.btnTop.TabIndex = 10
        Me.btnTop.Text = "Patro"
        Me.btnTop.UseVisualStyleBackColor = True
        '
        'Ukazovac
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(312, 328)
        Me.Controls.Add(Me.btnTop)
        Me.Controls.Add(Me.btnSide)
        Me.Controls.Add(Me.lblSummary)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.pcbThumbnail)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.lblNumLabel)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.btnSelectPath)
        Me.Controls.Add(Me.txtPath)
        Me.Name = "Ukazovac"
        Me.Text = "Ukazovac"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pcbThumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lblSize.ResumeLayout(False)
        Me.lblSize.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectPath As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNumLabel As System.Windows.Forms.Label
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents pcbThumbnail As System.Windows.Forms.PictureBox
    Friend WithEvents lblSize As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents btnSide As System.Windows.Forms.Button
    Friend WithEvents btnTop As System.Windows.Forms.Button
End Class
