Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 範囲内をキャプチャRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GIFアニメーションの作成NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents 連続キャプチャを停止TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents Timer8 As System.Windows.Forms.Timer
    Friend WithEvents 窓フォトコントローラを表示MToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents クリップボードキャプチャLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents クリップボードキャプチャLToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents アカウント設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents solsaviaクラウドのサイトへアクセスToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 窓フォトとsolsaviaクラウドでできることToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 位置サイズ変更補助ボタンVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer9 As System.Windows.Forms.Timer
    Friend WithEvents fav10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fav29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents solsaviaクラウドアカウント作成NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem


End Class
