Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents マウスカーソルの周囲に枠を表示WToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents キャプチャウィザードToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents チュートリアルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ウェブページのキャプチャPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ご寄付についてDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプを見るCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents アップデートの確認UToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 表示OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 窓フォトコントローラCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ピンPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents タスクトレイに格納YToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 背景色を変えるBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents キャンセルRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents デフォルトに戻すDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents プリセットPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 白ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 黒ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 緑ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents メニューバー背景色の設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents グリッドGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キャプチャエリアの範囲指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebugModeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 枠の追尾ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
