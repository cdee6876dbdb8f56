<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelStartup
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelStartup))
        Me.btnStart = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.rdbtnSTsel1 = New System.Windows.Forms.RadioButton
        Me.rdbtnSTsel2 = New System.Windows.Forms.RadioButton
        Me.rdbtnSTsel3 = New System.Windows.Forms.RadioButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnSetExe1 = New System.Windows.Forms.Button
        Me.btnSetExe2 = New System.Windows.Forms.Button
        Me.btnSetExe3 = New System.Windows.Forms.Button
        Me.txtApl1 = New System.Windows.Forms.TextBox
        Me.txtApl2 = New System.Windows.Forms.TextBox
        Me.txtApl3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chbStartup = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtModel1 = New System.Windows.Forms.TextBox
        Me.txtModel2 = New System.Windows.Forms.TextBox
        Me.txtModel3 = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowHelpHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnStart.Location = New System.Drawing.Point(76, 268)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(108, 28)
        Me.btnStart.TabIndex = 0
        Me.btnStart.Text = "Start Selected"
        Me.btnStart.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(168, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(213, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Application Name and Comment"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Select"
        '
        'rdbtnSTsel1
        '
        Me.rdbtnSTsel1.AutoSize = True
        Me.rdbtnSTsel1.Location = New System.Drawing.Point(42, 82)
        Me.rdbtnSTsel1.Name = "rdbtnSTsel1"
        Me.rdbtnSTsel1.Size = New System.Drawing.Size(14, 13)
        Me.rdbtnSTsel1.TabIndex = 72
        Me.rdbtnSTsel1.TabStop = True
        Me.rdbtnSTsel1.Tag = "1"
        Me.rdbtnSTsel1.UseVisualStyleBackColor = True
        '
        'rdbtnSTsel2
        '
        Me.rdbtnSTsel2.AutoSize = True
        Me.rdbtnSTsel2.Location = New System.Drawing.Point(42, 143)
        Me.rdbtnSTsel2.Name = "rdbtnSTsel2"
        Me.rdbtnSTsel2.Size = New System.Drawing.Size(14, 13)
        Me.rdbtnSTsel2.TabIndex = 73
        Me.rdbtnSTsel2.TabStop = True
        Me.rdbtnSTsel2.Tag = "2"
        Me.rdbtnSTsel2.UseVisualStyleBackColor = True
        '
        'rdbtnSTsel3
        '
        Me.rdbtnSTsel3.AutoSize = True
        Me.rdbtnSTsel3.Location = New System.Drawing.Point(42, 206)
        Me.rdbtnSTsel3.Name = "rdbtnSTsel3"
        Me.rdbtnSTsel3.Size = New System.Drawing.Size(14, 13)
        Me.rdbtnSTsel3.TabIndex = 74
        Me.rdbtnSTsel3.TabStop = True
        Me.rdbtnSTsel3.Tag = "3"
        Me.rdbtnSTsel3.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "(*.exe)|*.exe"
        '
        'btnSetExe1
        '
        Me.btnSetExe1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSetExe1.Location = New System.Drawing.Point(436, 102)
        Me.btnSetExe1.Name = "btnSetExe1"
        Me.btnSetExe1.Size = New System.Drawing.Size(23, 23)
        Me.btnSetExe1.TabIndex = 75
        Me.btnSetExe1.Tag = "0"
        Me.btnSetExe1.Text = "..."
        Me.btnSetExe1.UseVisualStyleBackColor = False
        '
        'btnSetExe2
        '
        Me.btnSetExe2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSetExe2.Location = New System.Drawing.Point(436, 163)
        Me.btnSetExe2.Name = "btnSetExe2"
        Me.btnSetExe2.Size = New System.Drawing.Size(23, 23)
        Me.btnSetExe2.TabIndex = 76
        Me.btnSetExe2.Tag = "1"
        Me.btnSetExe2.Text = "..."
        Me.btnSetExe2.UseVisualStyleBackColor = False
        '
        'btnSetExe3
        '
        Me.btnSetExe3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSetExe3.Location = New System.Drawing.Point(436, 226)
        Me.btnSetExe3.Name = "btnSetExe3"
        Me.btnSetExe3.Size = New System.Drawing.Size(23, 23)
        Me.btnSetExe3.TabIndex = 77
        Me.btnSetExe3.Tag = "2"
        Me.btnSetExe3.Text = "..."
        Me.btnSetExe3.UseVisualStyleBackColor = False
        '
        'txtApl1
        '
        Me.txtApl1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtApl1.Location = New System.Drawing.Point(76, 104)
        Me.txtApl1.Name = "txtApl1"
        Me.txtApl1.Size = New System.Drawing.Size(360, 19)
        Me.txtApl1.TabIndex = 78
        '
        'txtApl2
        '
        Me.txtApl2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtApl2.Location = New System.Drawing.Point(76, 165)
        Me.txtApl2.Name = "txtApl2"
        Me.txtApl2.Size = New System.Drawing.Size(360, 19)
        Me.txtApl2.TabIndex = 79
        '
        'txtApl3
        '
        Me.txtApl3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtApl3.Location = New System.Drawing.Point(76, 228)
        Me.txtApl3.Name = "txtApl3"
        Me.txtApl3.Size = New System.Drawing.Size(360, 19)
        Me.txtApl3.TabIndex = 80
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(147, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(202, 21)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "Startup Selector"
        '
        'chbStartup
        '
        Me.chbStartup.AutoSize = True
        Me.chbStartup.Location = New System.Drawing.Point(63, 328)
        Me.chbStartup.Name = "chbStartup"
        Me.chbStartup.Size = New System.Drawing.Size(327, 16)
        Me.chbStartup.TabIndex = 82
        Me.chbStartup.Text = "  When PC is startup, RUN aplication that used just before."
        Me.chbStartup.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button1.Location = New System.Drawing.Point(334, 269)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(102, 27)
        Me.Button1.TabIndex = 83
        Me.Button1.Text = "Exit"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtModel1
        '
        Me.txtModel1.Location = New System.Drawing.Point(76, 79)
        Me.txtModel1.Name = "txtModel1"
        Me.txtModel1.Size = New System.Drawing.Size(202, 19)
        Me.txtModel1.TabIndex = 84
        '
        'txtModel2
        '
        Me.txtModel2.Location = New System.Drawing.Point(76, 140)
        Me.txtModel2.Name = "txtModel2"
        Me.txtModel2.Size = New System.Drawing.Size(202, 19)
        Me.txtModel2.TabIndex = 85
        '
        'txtModel3
        '
        Me.txtModel3.Location = New System.Drawing.Point(76, 203)
        Me.txtModel3.Name = "txtModel3"
        Me.txtModel3.Size = New System.Drawing.Size(202, 19)
        Me.txtModel3.TabIndex = 86
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSave.Location = New System.Drawing.Point(211, 268)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(95, 28)
        Me.btnSave.TabIndex = 87
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(370, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 11)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "by XYZ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 312)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "Auto Start"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowHelpHToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(145, 26)
        '
        'ShowHelpHToolStripMenuItem
        '
        Me.ShowHelpHToolStripMenuItem.Name = "ShowHelpHToolStripMenuItem"
        Me.ShowHelpHToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ShowHelpHToolStripMenuItem.Text = "Show Help (&H)"
        '
        'frmSelStartup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(499, 379)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtModel3)
        Me.Controls.Add(Me.txtModel2)
        Me.Controls.Add(Me.txtModel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chbStartup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtApl3)
        Me.Controls.Add(Me.txtApl2)
        Me.Controls.Add(Me.txtApl1)
        Me.Controls.Add(Me.btnSetExe3)
        Me.Controls.Add(Me.btnSetExe2)
        Me.Controls.Add(Me.btnSetExe1)
        Me.Controls.Add(Me.rdbtnSTsel3)
        Me.Controls.Add(Me.rdbtnSTsel2)
        Me.Controls.Add(Me.rdbtnSTsel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelStartup"
        Me.Text = "Startup Selector"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rdbtnSTsel1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnSTsel2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtnSTsel3 As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSetExe1 As System.Windows.Forms.Button
    Friend WithEvents btnSetExe2 As System.Windows.Forms.Button
    Friend WithEvents btnSetExe3 As System.Windows.Forms.Button
    Friend WithEvents txtApl1 As System.Windows.Forms.TextBox
    Friend WithEvents txtApl2 As System.Windows.Forms.TextBox
    Friend WithEvents txtApl3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chbStartup As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtModel1 As System.Windows.Forms.TextBox
    Friend WithEvents txtModel2 As System.Windows.Forms.TextBox
    Friend WithEvents txtModel3 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowHelpHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
