<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MyIcon = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.StageT = New System.Windows.Forms.Label
        Me.ScoreT = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MMotion = New System.Windows.Forms.Timer(Me.components)
        Me.Block = New System.Windows.Forms.Timer(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ゲームToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.スタートToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.オプションOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightB = New System.Windows.Forms.Button
        Me.LeftB = New System.Windows.Forms.Button
        Me.VJS = New System.Windows.Forms.Panel
        Me.HoldB = New System.Windows.Forms.Button
        Me.ShotB = New System.Windows.Forms.Button
        Me.GameOver = New System.Windows.Forms.PictureBox
        Me.Last1 = New System.Windows.Forms.PictureBox
        Me.Last2 = New System.Windows.Forms.PictureBox
        Me.HoldImage = New System.Windows.Forms.PictureBox
        Me.N2P = New System.Windows.Forms.PictureBox
        Me.N1P = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.MyIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.VJS.SuspendLayout()
        CType(Me.GameOver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Last1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Last2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HoldImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N2P, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N1P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SkyBlue
        Me.Panel1.Controls.Add(Me.MyIcon)
        Me.Panel1.Location = New System.Drawing.Point(58, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(100, 120)
        Me.Panel1.TabIndex = 0
        '
        'MyIcon
        '
        Me.MyIcon.Location = New System.Drawing.Point(0, 0)
        Me.MyIcon.Name = "MyIcon"
        Me.MyIcon.Size = New System.Drawing.Size(20, 20)
        Me.MyIcon.TabIndex = 0
        Me.MyIcon.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(10, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Next1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(10, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Next2"
        '
        'StageT
        '
        Me.StageT.AutoSize = True
        Me.StageT.ForeColor = System.Drawing.Color.DarkBlue
        Me.StageT.Location = New System.Drawing.Point(121, 159)
        Me.StageT.Name = "StageT"
        Me.StageT.Size = New System.Drawing.Size(52, 12)
        Me.StageT.TabIndex = 5
        Me.StageT.Text = "Stage：99"
        '
        'ScoreT
        '
        Me.ScoreT.AutoSize = True
        Me.ScoreT.ForeColor = System.Drawing.Color.Gainsboro
        Me.ScoreT.Location = New System.Drawing.Point(56, 159)
        Me.ScoreT.Name = "ScoreT"
        Me.ScoreT.Size = New System.Drawing.Size(58, 12)
        Me.ScoreT.TabIndex = 6
        Me.ScoreT.Text = "Score：999"
        '
        'Timer1
        '
        Me.Timer1.Interval = 70
        '
        'MMotion
        '
        Me.MMotion.Interval = 10
        '
        'Block
        '
        Me.Block.Interval = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(10, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 12)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Hold"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ゲームToolStripMenuItem, Me.バージョン情報AToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(180, 24)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ゲームToolStripMenuItem
        '
        Me.ゲームToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スタートToolStripMenuItem, Me.オプションOToolStripMenuItem, Me.ToolStripSeparator1, Me.終了XToolStripMenuItem})
        Me.ゲームToolStripMenuItem.Name = "ゲームToolStripMenuItem"
        Me.ゲームToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.ゲームToolStripMenuItem.Text = "ゲーム(&G)"
        '
        'スタートToolStripMenuItem
        '
        Me.スタートToolStripMenuItem.Name = "スタートToolStripMenuItem"
        Me.スタートToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.スタートToolStripMenuItem.Text = "スタート(&S)"
        '
        'オプションOToolStripMenuItem
        '
        Me.オプションOToolStripMenuItem.Name = "オプションOToolStripMenuItem"
        Me.オプションOToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.オプションOToolStripMenuItem.Text = "オプション(&O)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(126, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(102, 20)
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        'RightB
        '
        Me.RightB.Location = New System.Drawing.Point(85, 5)
        Me.RightB.Name = "RightB"
        Me.RightB.Size = New System.Drawing.Size(25, 20)
        Me.RightB.TabIndex = 15
        Me.RightB.Text = "→"
        Me.RightB.UseVisualStyleBackColor = True
        '
        'LeftB
        '
        Me.LeftB.Location = New System.Drawing.Point(5, 5)
        Me.LeftB.Name = "LeftB"
        Me.LeftB.Size = New System.Drawing.Size(25, 20)
        Me.LeftB.TabIndex = 14
        Me.LeftB.Text = "←"
        Me.LeftB.UseVisualStyleBackColor = True
        '
        'VJS
        '
        Me.VJS.Controls.Add(Me.HoldB)
        Me.VJS.Controls.Add(Me.ShotB)
        Me.VJS.Controls.Add(Me.LeftB)
        Me.VJS.Controls.Add(Me.RightB)
        Me.VJS.Location = New System.Drawing.Point(0, 180)
        Me.VJS.Name = "VJS"
        Me.VJS.Size = New System.Drawing.Size(180, 30)
        Me.VJS.TabIndex = 16
        '
        'HoldB
        '
        Me.HoldB.Location = New System.Drawing.Point(131, 5)
        Me.HoldB.Name = "HoldB"
        Me.HoldB.Size = New System.Drawing.Size(44, 20)
        Me.HoldB.TabIndex = 17
        Me.HoldB.Text = "Hold"
        Me.HoldB.UseVisualStyleBackColor = True
        '
        'ShotB
        '
        Me.ShotB.Location = New System.Drawing.Point(36, 5)
        Me.ShotB.Name = "ShotB"
        Me.ShotB.Size = New System.Drawing.Size(44, 20)
        Me.ShotB.TabIndex = 16
        Me.ShotB.Text = "Shot"
        Me.ShotB.UseVisualStyleBackColor = True
        '
        'GameOver
        '
        Me.GameOver.Image = Global.WindowsApplication1.My.Resources.Resources.GameOver
        Me.GameOver.Location = New System.Drawing.Point(0, 24)
        Me.GameOver.Name = "GameOver"
        Me.GameOver.Size = New System.Drawing.Size(180, 156)
        Me.GameOver.TabIndex = 14
        Me.GameOver.TabStop = False
        '
        'Last1
        '
        Me.Last1.BackColor = System.Drawing.Color.Red
        Me.Last1.Location = New System.Drawing.Point(25, 30)
        Me.Last1.Name = "Last1"
        Me.Last1.Size = New System.Drawing.Size(10, 10)
        Me.Last1.TabIndex = 12
        Me.Last1.TabStop = False
        '
        'Last2
        '
        Me.Last2.BackColor = System.Drawing.Color.Red
        Me.Last2.Location = New System.Drawing.Point(12, 30)
        Me.Last2.Name = "Last2"
        Me.Last2.Size = New System.Drawing.Size(10, 10)
        Me.Last2.TabIndex = 11
        Me.Last2.TabStop = False
        '
        'HoldImage
        '
        Me.HoldImage.BackColor = System.Drawing.Color.White
        Me.HoldImage.Location = New System.Drawing.Point(12, 143)
        Me.HoldImage.Name = "HoldImage"
        Me.HoldImage.Size = New System.Drawing.Size(20, 20)
        Me.HoldImage.TabIndex = 10
        Me.HoldImage.TabStop = False
        '
        'N2P
        '
        Me.N2P.BackColor = System.Drawing.Color.White
        Me.N2P.Location = New System.Drawing.Point(12, 96)
        Me.N2P.Name = "N2P"
        Me.N2P.Size = New System.Drawing.Size(20, 20)
        Me.N2P.TabIndex = 4
        Me.N2P.TabStop = False
        '
        'N1P
        '
        Me.N1P.BackColor = System.Drawing.Color.White
        Me.N1P.Location = New System.Drawing.Point(12, 58)
        Me.N1P.Name = "N1P"
        Me.N1P.Size = New System.Drawing.Size(20, 20)
        Me.N1P.TabIndex = 2
        Me.N1P.TabStop = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.CornflowerBlue
        Me.ClientSize = New System.Drawing.Size(180, 180)
        Me.Controls.Add(Me.GameOver)
        Me.Controls.Add(Me.VJS)
        Me.Controls.Add(Me.ScoreT)
        Me.Controls.Add(Me.StageT)
        Me.Controls.Add(Me.Last1)
        Me.Controls.Add(Me.Last2)
        Me.Controls.Add(Me.HoldImage)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.N2P)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.N1P)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bobms of A"
        Me.Panel1.ResumeLayout(False)
        CType(Me.MyIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.VJS.ResumeLayout(False)
        CType(Me.GameOver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Last1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Last2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HoldImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N2P, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N1P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents N1P As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents N2P As System.Windows.Forms.PictureBox
    Friend WithEvents StageT As System.Windows.Forms.Label
    Friend WithEvents ScoreT As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MyIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Misile As System.Windows.Forms.PictureBox
    Friend WithEvents MMotion As System.Windows.Forms.Timer
    Friend WithEvents Block As System.Windows.Forms.Timer
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents HoldImage As System.Windows.Forms.PictureBox
    Friend WithEvents Last2 As System.Windows.Forms.PictureBox
    Friend WithEvents Last1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ゲームToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スタートToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameOver As System.Windows.Forms.PictureBox
    Friend WithEvents RightB As System.Windows.Forms.Button
    Friend WithEvents LeftB As System.Windows.Forms.Button
    Friend WithEvents VJS As System.Windows.Forms.Panel
    Friend WithEvents ShotB As System.Windows.Forms.Button
    Friend WithEvents HoldB As System.Windows.Forms.Button

End Class
