<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionW
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.HC = New System.Windows.Forms.PictureBox
        Me.NC = New System.Windows.Forms.PictureBox
        Me.StC = New System.Windows.Forms.PictureBox
        Me.SoC = New System.Windows.Forms.PictureBox
        Me.BBC = New System.Windows.Forms.PictureBox
        Me.BC = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.HC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BBC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 183)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 18)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(146, 16)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "仮想ジョイスティックを使用"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(6, 40)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(81, 16)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = "Nextを表示"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(6, 62)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(65, 16)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "Holdオン"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TrackBar2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 158)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.HC)
        Me.GroupBox2.Controls.Add(Me.NC)
        Me.GroupBox2.Controls.Add(Me.StC)
        Me.GroupBox2.Controls.Add(Me.SoC)
        Me.GroupBox2.Controls.Add(Me.BBC)
        Me.GroupBox2.Controls.Add(Me.BC)
        Me.GroupBox2.Location = New System.Drawing.Point(175, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(84, 78)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Color"
        '
        'HC
        '
        Me.HC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HC.Location = New System.Drawing.Point(58, 46)
        Me.HC.Name = "HC"
        Me.HC.Size = New System.Drawing.Size(20, 20)
        Me.HC.TabIndex = 5
        Me.HC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HC, "Holdの文字色")
        '
        'NC
        '
        Me.NC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.NC.Location = New System.Drawing.Point(32, 46)
        Me.NC.Name = "NC"
        Me.NC.Size = New System.Drawing.Size(20, 20)
        Me.NC.TabIndex = 4
        Me.NC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.NC, "Nextの文字色")
        '
        'StC
        '
        Me.StC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.StC.Location = New System.Drawing.Point(6, 46)
        Me.StC.Name = "StC"
        Me.StC.Size = New System.Drawing.Size(20, 20)
        Me.StC.TabIndex = 3
        Me.StC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.StC, "Stageの文字色")
        '
        'SoC
        '
        Me.SoC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SoC.Location = New System.Drawing.Point(58, 20)
        Me.SoC.Name = "SoC"
        Me.SoC.Size = New System.Drawing.Size(20, 20)
        Me.SoC.TabIndex = 2
        Me.SoC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SoC, "Scoreの文字色")
        '
        'BBC
        '
        Me.BBC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BBC.Location = New System.Drawing.Point(32, 20)
        Me.BBC.Name = "BBC"
        Me.BBC.Size = New System.Drawing.Size(20, 20)
        Me.BBC.TabIndex = 1
        Me.BBC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BBC, "ウィンドウの背景色")
        '
        'BC
        '
        Me.BC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BC.Location = New System.Drawing.Point(6, 20)
        Me.BC.Name = "BC"
        Me.BC.Size = New System.Drawing.Size(20, 20)
        Me.BC.TabIndex = 0
        Me.BC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BC, "ゲーム画面の背景色")
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(192, 189)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 21)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Defalt"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(6, 76)
        Me.TrackBar1.Maximum = 150
        Me.TrackBar1.Minimum = 10
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(145, 45)
        Me.TrackBar1.TabIndex = 4
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.TrackBar1, "操作速度(操作感度にご不満の方は変更してください)")
        Me.TrackBar1.Value = 70
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(6, 111)
        Me.TrackBar2.Maximum = 60
        Me.TrackBar2.Minimum = 1
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(145, 45)
        Me.TrackBar2.TabIndex = 5
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.TrackBar2, "弾、及びブロックの速度(ゲームスピードにご不満の方は変更してください)")
        Me.TrackBar2.Value = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "速　　　　　　　　　　　　　遅"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 134)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "速　　　　　　　　　　　　　遅"
        '
        'OptionW
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(271, 222)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionW"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.HC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BBC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents HC As System.Windows.Forms.PictureBox
    Friend WithEvents NC As System.Windows.Forms.PictureBox
    Friend WithEvents StC As System.Windows.Forms.PictureBox
    Friend WithEvents SoC As System.Windows.Forms.PictureBox
    Friend WithEvents BBC As System.Windows.Forms.PictureBox
    Friend WithEvents BC As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
