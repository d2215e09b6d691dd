<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form は dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ゲームGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.スタートSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.成績ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Moving = New System.Windows.Forms.Label
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ゲームGToolStripMenuItem, Me.バージョン情報AToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(300, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ゲームGToolStripMenuItem
        '
        Me.ゲームGToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スタートSToolStripMenuItem, Me.成績ToolStripMenuItem, Me.ToolStripSeparator1, Me.終了ToolStripMenuItem})
        Me.ゲームGToolStripMenuItem.Name = "ゲームGToolStripMenuItem"
        Me.ゲームGToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.ゲームGToolStripMenuItem.Text = "ゲーム(&G)"
        '
        'スタートSToolStripMenuItem
        '
        Me.スタートSToolStripMenuItem.Name = "スタートSToolStripMenuItem"
        Me.スタートSToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.スタートSToolStripMenuItem.Text = "スタート(&S)"
        '
        '成績ToolStripMenuItem
        '
        Me.成績ToolStripMenuItem.Name = "成績ToolStripMenuItem"
        Me.成績ToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.成績ToolStripMenuItem.Text = "成績(&C)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(117, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Size = New System.Drawing.Size(102, 20)
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        'Moving
        '
        Me.Moving.AutoSize = True
        Me.Moving.Location = New System.Drawing.Point(5, 29)
        Me.Moving.Name = "Moving"
        Me.Moving.Size = New System.Drawing.Size(0, 12)
        Me.Moving.TabIndex = 1
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(300, 320)
        Me.Controls.Add(Me.Moving)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ソリティア"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ゲームGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スタートSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 成績ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Moving As System.Windows.Forms.Label

End Class
