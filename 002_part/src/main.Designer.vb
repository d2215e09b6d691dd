<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ゲームToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.スタートSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.成績CToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バージョン情報OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MovingNumber = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ゲームToolStripMenuItem, Me.バージョン情報OToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(500, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ゲームToolStripMenuItem
        '
        Me.ゲームToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スタートSToolStripMenuItem, Me.成績CToolStripMenuItem, Me.ToolStripSeparator1, Me.終了XToolStripMenuItem})
        Me.ゲームToolStripMenuItem.Name = "ゲームToolStripMenuItem"
        Me.ゲームToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.ゲームToolStripMenuItem.Text = "ゲーム(&G)"
        '
        'スタートSToolStripMenuItem
        '
        Me.スタートSToolStripMenuItem.Name = "スタートSToolStripMenuItem"
        Me.スタートSToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.スタートSToolStripMenuItem.Text = "スタート(&S)"
        '
        '成績CToolStripMenuItem
        '
        Me.成績CToolStripMenuItem.Name = "成績CToolStripMenuItem"
        Me.成績CToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.成績CToolStripMenuItem.Text = "成績(&C)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        'バージョン情報OToolStripMenuItem
        '
        Me.バージョン情報OToolStripMenuItem.Name = "バージョン情報OToolStripMenuItem"
        Me.バージョン情報OToolStripMenuItem.Size = New System.Drawing.Size(102, 20)
        Me.バージョン情報OToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        'MovingNumber
        '
        Me.MovingNumber.AutoSize = True
        Me.MovingNumber.Location = New System.Drawing.Point(6, 27)
        Me.MovingNumber.Name = "MovingNumber"
        Me.MovingNumber.Size = New System.Drawing.Size(0, 12)
        Me.MovingNumber.TabIndex = 1
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(500, 200)
        Me.Controls.Add(Me.MovingNumber)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ハノイの塔"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ゲームToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スタートSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成績CToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovingNumber As System.Windows.Forms.Label

End Class
