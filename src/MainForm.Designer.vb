Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents キャプチャCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents デスクトップ全体をキャプチャDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents バージョン情報AToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents 設定SToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer1 As Timer
    Friend WithEvents activationAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents マウスカーソルもキャプチャするMToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents 終了XToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer2 As Timer
    Friend WithEvents キャプチャエリアに画像を表示するIToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 画像を変えるCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 画像を消すLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 常に最前面に表示するTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ウィンドウを透過するCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents 連続キャプチャEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer3 As Timer
    Friend WithEvents デスクトップ全体を連続キャプチャToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 連続キャプチャを停止SToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer4 As Timer
    Friend WithEvents 撮影枚数ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents お気に入りサイズFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents fav0 As ToolStripMenuItem
    Friend WithEvents fav1 As ToolStripMenuItem
    Friend WithEvents fav2 As ToolStripMenuItem
    Friend WithEvents fav3 As ToolStripMenuItem
    Friend WithEvents fav4 As ToolStripMenuItem
    Friend WithEvents fav5 As ToolStripMenuItem
    Friend WithEvents fav6 As ToolStripMenuItem
    Friend WithEvents fav7 As ToolStripMenuItem
    Friend WithEvents fav8 As ToolStripMenuItem
    Friend WithEvents fav9 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents favreg As ToolStripMenuItem
    Friend WithEvents solsaviaのウェブサイトを開くToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 待機時間ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer5 As Timer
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
    Friend WithEvents ワンタッチソフトクラウドのサイトへアクセスToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 窓フォトとワンタッチソフトクラウドでできることToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.キャプチャCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.範囲内をキャプチャRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デスクトップ全体をキャプチャDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.クリップボードキャプチャLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.連続キャプチャEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デスクトップ全体を連続キャプチャToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ウェブページのキャプチャPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GIFアニメーションの作成NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.マウスカーソルもキャプチャするMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.activationAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.設定SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了XToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.表示OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.常に最前面に表示するTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ウィンドウを透過するCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キャプチャエリアに画像を表示するIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.グリッドGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.マウスカーソルの周囲に枠を表示WToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.枠の追尾ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.窓フォトコントローラCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ピンPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.位置サイズ変更補助ボタンVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キャプチャエリアの範囲指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.お気に入りサイズFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.fav29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.favreg = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.メニューバー背景色の設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デフォルトに戻すDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.プリセットPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.白ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.黒ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.緑ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.タスクトレイに格納YToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプを見るCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.チュートリアルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.キャプチャウィザードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.solsaviaクラウドのサイトへアクセスToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.窓フォトとsolsaviaクラウドでできることToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.solsaviaクラウドアカウント作成NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.アカウント設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ワンタッチソフトクラウドのサイトへアクセスToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.窓フォトとワンタッチソフトクラウドでできることToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.アップデートの確認UToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.solsaviaのウェブサイトを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ご寄付についてDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DebugModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DebugModeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.バージョン情報AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.待機時間ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.撮影枚数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.連続キャプチャを停止SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.画像を変えるCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.画像を消すLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.背景色を変えるBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.キャンセルRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.連続キャプチャを停止TToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.窓フォトコントローラを表示MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.クリップボードキャプチャLToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.キャプチャCToolStripMenuItem, Me.表示OToolStripMenuItem, Me.ヘルプHToolStripMenuItem, Me.待機時間ToolStripMenuItem, Me.撮影枚数ToolStripMenuItem, Me.連続キャプチャを停止SToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(484, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'キャプチャCToolStripMenuItem
        '
        Me.キャプチャCToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.範囲内をキャプチャRToolStripMenuItem, Me.デスクトップ全体をキャプチャDToolStripMenuItem, Me.クリップボードキャプチャLToolStripMenuItem, Me.ToolStripMenuItem5, Me.連続キャプチャEToolStripMenuItem, Me.デスクトップ全体を連続キャプチャToolStripMenuItem, Me.ToolStripMenuItem11, Me.ウェブページのキャプチャPToolStripMenuItem, Me.GIFアニメーションの作成NToolStripMenuItem, Me.ToolStripMenuItem3, Me.マウスカーソルもキャプチャするMToolStripMenuItem, Me.activationAToolStripMenuItem, Me.ToolStripMenuItem4, Me.設定SToolStripMenuItem, Me.終了XToolStripMenuItem})
        Me.キャプチャCToolStripMenuItem.Name = "キャプチャCToolStripMenuItem"
        Me.キャプチャCToolStripMenuItem.Text = "キャプチャ(&C)"
        '
        '範囲内をキャプチャRToolStripMenuItem
        '
        Me.範囲内をキャプチャRToolStripMenuItem.Name = "範囲内をキャプチャRToolStripMenuItem"
        Me.範囲内をキャプチャRToolStripMenuItem.Text = "範囲内をキャプチャ(&R)"
        '
        'デスクトップ全体をキャプチャDToolStripMenuItem
        '
        Me.デスクトップ全体をキャプチャDToolStripMenuItem.Name = "デスクトップ全体をキャプチャDToolStripMenuItem"
        Me.デスクトップ全体をキャプチャDToolStripMenuItem.Text = "デスクトップ全体をキャプチャ(&D)"
        '
        'クリップボードキャプチャLToolStripMenuItem
        '
        Me.クリップボードキャプチャLToolStripMenuItem.Name = "クリップボードキャプチャLToolStripMenuItem"
        Me.クリップボードキャプチャLToolStripMenuItem.Text = "クリップボードキャプチャ(&L)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        '連続キャプチャEToolStripMenuItem
        '
        Me.連続キャプチャEToolStripMenuItem.Name = "連続キャプチャEToolStripMenuItem"
        Me.連続キャプチャEToolStripMenuItem.Text = "連続キャプチャ(&E)"
        '
        'デスクトップ全体を連続キャプチャToolStripMenuItem
        '
        Me.デスクトップ全体を連続キャプチャToolStripMenuItem.Name = "デスクトップ全体を連続キャプチャToolStripMenuItem"
        Me.デスクトップ全体を連続キャプチャToolStripMenuItem.Text = "デスクトップ全体を連続キャプチャ"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        '
        'ウェブページのキャプチャPToolStripMenuItem
        '
        Me.ウェブページのキャプチャPToolStripMenuItem.Name = "ウェブページのキャプチャPToolStripMenuItem"
        Me.ウェブページのキャプチャPToolStripMenuItem.Text = "ウェブページのキャプチャ(&P)"
        '
        'GIFアニメーションの作成NToolStripMenuItem
        '
        Me.GIFアニメーションの作成NToolStripMenuItem.Name = "GIFアニメーションの作成NToolStripMenuItem"
        Me.GIFアニメーションの作成NToolStripMenuItem.Text = "GIFアニメーションの作成(&N)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'マウスカーソルもキャプチャするMToolStripMenuItem
        '
        Me.マウスカーソルもキャプチャするMToolStripMenuItem.CheckOnClick = True
        Me.マウスカーソルもキャプチャするMToolStripMenuItem.Name = "マウスカーソルもキャプチャするMToolStripMenuItem"
        Me.マウスカーソルもキャプチャするMToolStripMenuItem.Text = "マウスカーソルもキャプチャする(&M)"
        '
        'activationAToolStripMenuItem
        '
        Me.activationAToolStripMenuItem.CheckOnClick = True
        Me.activationAToolStripMenuItem.Name = "activationAToolStripMenuItem"
        Me.activationAToolStripMenuItem.Text = "アクティブウィンドウに追従する(&A)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        '設定SToolStripMenuItem
        '
        Me.設定SToolStripMenuItem.Name = "設定SToolStripMenuItem"
        Me.設定SToolStripMenuItem.Text = "設定(&S)"
        '
        '終了XToolStripMenuItem
        '
        Me.終了XToolStripMenuItem.Name = "終了XToolStripMenuItem"
        Me.終了XToolStripMenuItem.Text = "終了(&X)"
        '
        '表示OToolStripMenuItem
        '
        Me.表示OToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.常に最前面に表示するTToolStripMenuItem, Me.ウィンドウを透過するCToolStripMenuItem, Me.キャプチャエリアに画像を表示するIToolStripMenuItem, Me.グリッドGToolStripMenuItem, Me.マウスカーソルの周囲に枠を表示WToolStripMenuItem, Me.枠の追尾ToolStripMenuItem, Me.ToolStripMenuItem7, Me.窓フォトコントローラCToolStripMenuItem, Me.ピンPToolStripMenuItem, Me.位置サイズ変更補助ボタンVToolStripMenuItem, Me.キャプチャエリアの範囲指定ToolStripMenuItem, Me.お気に入りサイズFToolStripMenuItem, Me.メニューバー背景色の設定ToolStripMenuItem, Me.ToolStripMenuItem9, Me.タスクトレイに格納YToolStripMenuItem})
        Me.表示OToolStripMenuItem.Name = "表示OToolStripMenuItem"
        Me.表示OToolStripMenuItem.Text = "表示(&O)"
        '
        '常に最前面に表示するTToolStripMenuItem
        '
        Me.常に最前面に表示するTToolStripMenuItem.CheckOnClick = True
        Me.常に最前面に表示するTToolStripMenuItem.Name = "常に最前面に表示するTToolStripMenuItem"
        Me.常に最前面に表示するTToolStripMenuItem.Text = "常に最前面に表示する(&T)"
        '
        'ウィンドウを透過するCToolStripMenuItem
        '
        Me.ウィンドウを透過するCToolStripMenuItem.Name = "ウィンドウを透過するCToolStripMenuItem"
        Me.ウィンドウを透過するCToolStripMenuItem.Text = "ウィンドウを透過する(&C)"
        '
        'キャプチャエリアに画像を表示するIToolStripMenuItem
        '
        Me.キャプチャエリアに画像を表示するIToolStripMenuItem.Name = "キャプチャエリアに画像を表示するIToolStripMenuItem"
        Me.キャプチャエリアに画像を表示するIToolStripMenuItem.Text = "キャプチャエリアに画像を表示する(&I)"
        '
        'グリッドGToolStripMenuItem
        '
        Me.グリッドGToolStripMenuItem.CheckOnClick = True
        Me.グリッドGToolStripMenuItem.Name = "グリッドGToolStripMenuItem"
        Me.グリッドGToolStripMenuItem.Text = "グリッド(&G)"
        '
        'マウスカーソルの周囲に枠を表示WToolStripMenuItem
        '
        Me.マウスカーソルの周囲に枠を表示WToolStripMenuItem.CheckOnClick = True
        Me.マウスカーソルの周囲に枠を表示WToolStripMenuItem.Name = "マウスカーソルの周囲に枠を表示WToolStripMenuItem"
        Me.マウスカーソルの周囲に枠を表示WToolStripMenuItem.Text = "マウスカーソルの周囲に枠を表示(&W)"
        '
        '枠の追尾ToolStripMenuItem
        '
        Me.枠の追尾ToolStripMenuItem.CheckOnClick = True
        Me.枠の追尾ToolStripMenuItem.Name = "枠の追尾ToolStripMenuItem"
        Me.枠の追尾ToolStripMenuItem.Text = "枠の追尾(無効)"
        Me.枠の追尾ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        '
        '窓フォトコントローラCToolStripMenuItem
        '
        Me.窓フォトコントローラCToolStripMenuItem.CheckOnClick = True
        Me.窓フォトコントローラCToolStripMenuItem.Name = "窓フォトコントローラCToolStripMenuItem"
        Me.窓フォトコントローラCToolStripMenuItem.Text = "窓フォトコントローラ(&C)"
        '
        'ピンPToolStripMenuItem
        '
        Me.ピンPToolStripMenuItem.CheckOnClick = True
        Me.ピンPToolStripMenuItem.Name = "ピンPToolStripMenuItem"
        Me.ピンPToolStripMenuItem.Text = "ピン(&P)"
        '
        '位置サイズ変更補助ボタンVToolStripMenuItem
        '
        Me.位置サイズ変更補助ボタンVToolStripMenuItem.CheckOnClick = True
        Me.位置サイズ変更補助ボタンVToolStripMenuItem.Name = "位置サイズ変更補助ボタンVToolStripMenuItem"
        Me.位置サイズ変更補助ボタンVToolStripMenuItem.Text = "位置サイズ変更補助ボタン(&V)"
        '
        'キャプチャエリアの範囲指定ToolStripMenuItem
        '
        Me.キャプチャエリアの範囲指定ToolStripMenuItem.Name = "キャプチャエリアの範囲指定ToolStripMenuItem"
        Me.キャプチャエリアの範囲指定ToolStripMenuItem.Text = "キャプチャエリアの範囲指定"
        '
        'お気に入りサイズFToolStripMenuItem
        '
        Me.お気に入りサイズFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fav0, Me.fav1, Me.fav2, Me.fav3, Me.fav4, Me.fav5, Me.fav6, Me.fav7, Me.fav8, Me.fav9, Me.fav10, Me.fav11, Me.fav12, Me.fav13, Me.fav14, Me.fav15, Me.fav16, Me.fav17, Me.fav18, Me.fav19, Me.fav20, Me.fav21, Me.fav22, Me.fav23, Me.fav24, Me.fav25, Me.fav26, Me.fav27, Me.fav28, Me.fav29, Me.ToolStripMenuItem6, Me.favreg, Me.削除ToolStripMenuItem})
        Me.お気に入りサイズFToolStripMenuItem.Name = "お気に入りサイズFToolStripMenuItem"
        Me.お気に入りサイズFToolStripMenuItem.Text = "お気に入りサイズ(&F)"
        '
        'fav0
        '
        Me.fav0.Name = "fav0"
        Me.fav0.Text = "未登録"
        '
        'fav1
        '
        Me.fav1.Name = "fav1"
        Me.fav1.Text = "未登録"
        '
        'fav2
        '
        Me.fav2.Name = "fav2"
        Me.fav2.Text = "未登録"
        '
        'fav3
        '
        Me.fav3.Name = "fav3"
        Me.fav3.Text = "未登録"
        '
        'fav4
        '
        Me.fav4.Name = "fav4"
        Me.fav4.Text = "未登録"
        '
        'fav5
        '
        Me.fav5.Name = "fav5"
        Me.fav5.Text = "未登録"
        '
        'fav6
        '
        Me.fav6.Name = "fav6"
        Me.fav6.Text = "未登録"
        '
        'fav7
        '
        Me.fav7.Name = "fav7"
        Me.fav7.Text = "未登録"
        '
        'fav8
        '
        Me.fav8.Name = "fav8"
        Me.fav8.Text = "未登録"
        '
        'fav9
        '
        Me.fav9.Name = "fav9"
        Me.fav9.Text = "未登録"
        '
        'fav10
        '
        Me.fav10.Name = "fav10"
        Me.fav10.Text = "未登録"
        '
        'fav11
        '
        Me.fav11.Name = "fav11"
        Me.fav11.Text = "未登録"
        '
        'fav12
        '
        Me.fav12.Name = "fav12"
        Me.fav12.Text = "未登録"
        '
        'fav13
        '
        Me.fav13.Name = "fav13"
        Me.fav13.Text = "未登録"
        '
        'fav14
        '
        Me.fav14.Name = "fav14"
        Me.fav14.Text = "未登録"
        '
        'fav15
        '
        Me.fav15.Name = "fav15"
        Me.fav15.Text = "未登録"
        '
        'fav16
        '
        Me.fav16.Name = "fav16"
        Me.fav16.Text = "未登録"
        '
        'fav17
        '
        Me.fav17.Name = "fav17"
        Me.fav17.Text = "未登録"
        '
        'fav18
        '
        Me.fav18.Name = "fav18"
        Me.fav18.Text = "未登録"
        '
        'fav19
        '
        Me.fav19.Name = "fav19"
        Me.fav19.Text = "未登録"
        '
        'fav20
        '
        Me.fav20.Name = "fav20"
        Me.fav20.Text = "未登録"
        '
        'fav21
        '
        Me.fav21.Name = "fav21"
        Me.fav21.Text = "未登録"
        '
        'fav22
        '
        Me.fav22.Name = "fav22"
        Me.fav22.Text = "未登録"
        '
        'fav23
        '
        Me.fav23.Name = "fav23"
        Me.fav23.Text = "未登録"
        '
        'fav24
        '
        Me.fav24.Name = "fav24"
        Me.fav24.Text = "未登録"
        '
        'fav25
        '
        Me.fav25.Name = "fav25"
        Me.fav25.Text = "未登録"
        '
        'fav26
        '
        Me.fav26.Name = "fav26"
        Me.fav26.Text = "未登録"
        '
        'fav27
        '
        Me.fav27.Name = "fav27"
        Me.fav27.Text = "未登録"
        '
        'fav28
        '
        Me.fav28.Name = "fav28"
        Me.fav28.Text = "未登録"
        '
        'fav29
        '
        Me.fav29.Name = "fav29"
        Me.fav29.Text = "未登録"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'favreg
        '
        Me.favreg.Name = "favreg"
        Me.favreg.Text = "お気に入りサイズの登録"
        '
        '削除ToolStripMenuItem
        '
        Me.削除ToolStripMenuItem.Name = "削除ToolStripMenuItem"
        Me.削除ToolStripMenuItem.Text = "削除"
        '
        'メニューバー背景色の設定ToolStripMenuItem
        '
        Me.メニューバー背景色の設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デフォルトに戻すDToolStripMenuItem, Me.プリセットPToolStripMenuItem})
        Me.メニューバー背景色の設定ToolStripMenuItem.Name = "メニューバー背景色の設定ToolStripMenuItem"
        Me.メニューバー背景色の設定ToolStripMenuItem.Text = "メニューバー背景色の設定"
        '
        'デフォルトに戻すDToolStripMenuItem
        '
        Me.デフォルトに戻すDToolStripMenuItem.Name = "デフォルトに戻すDToolStripMenuItem"
        Me.デフォルトに戻すDToolStripMenuItem.Text = "デフォルトに戻す(&D)"
        '
        'プリセットPToolStripMenuItem
        '
        Me.プリセットPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.白ToolStripMenuItem, Me.黒ToolStripMenuItem, Me.緑ToolStripMenuItem})
        Me.プリセットPToolStripMenuItem.Name = "プリセットPToolStripMenuItem"
        Me.プリセットPToolStripMenuItem.Text = "プリセット(&P)"
        '
        '白ToolStripMenuItem
        '
        Me.白ToolStripMenuItem.Name = "白ToolStripMenuItem"
        Me.白ToolStripMenuItem.Text = "白"
        '
        '黒ToolStripMenuItem
        '
        Me.黒ToolStripMenuItem.Name = "黒ToolStripMenuItem"
        Me.黒ToolStripMenuItem.Text = "黒"
        '
        '緑ToolStripMenuItem
        '
        Me.緑ToolStripMenuItem.Name = "緑ToolStripMenuItem"
        Me.緑ToolStripMenuItem.Text = "緑"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        '
        'タスクトレイに格納YToolStripMenuItem
        '
        Me.タスクトレイに格納YToolStripMenuItem.Name = "タスクトレイに格納YToolStripMenuItem"
        Me.タスクトレイに格納YToolStripMenuItem.Text = "タスクトレイに格納(&Y)"
        '
        'ヘルプHToolStripMenuItem
        '
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ヘルプを見るCToolStripMenuItem, Me.チュートリアルToolStripMenuItem, Me.キャプチャウィザードToolStripMenuItem, Me.ToolStripMenuItem8, Me.ToolStripMenuItem14, Me.アップデートの確認UToolStripMenuItem, Me.solsaviaのウェブサイトを開くToolStripMenuItem, Me.ご寄付についてDToolStripMenuItem, Me.ToolStripMenuItem2, Me.DebugModeToolStripMenuItem, Me.ToolStripMenuItem1, Me.バージョン情報AToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.Name = "ヘルプHToolStripMenuItem"
        Me.ヘルプHToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        'ヘルプを見るCToolStripMenuItem
        '
        Me.ヘルプを見るCToolStripMenuItem.Name = "ヘルプを見るCToolStripMenuItem"
        Me.ヘルプを見るCToolStripMenuItem.Text = "ヘルプを見る(&C)"
        '
        'チュートリアルToolStripMenuItem
        '
        Me.チュートリアルToolStripMenuItem.Name = "チュートリアルToolStripMenuItem"
        Me.チュートリアルToolStripMenuItem.Text = "チュートリアル"
        '
        'キャプチャウィザードToolStripMenuItem
        '
        Me.キャプチャウィザードToolStripMenuItem.Name = "キャプチャウィザードToolStripMenuItem"
        Me.キャプチャウィザードToolStripMenuItem.Text = "キャプチャウィザード"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.solsaviaクラウドのサイトへアクセスToolStripMenuItem, Me.窓フォトとsolsaviaクラウドでできることToolStripMenuItem, Me.solsaviaクラウドアカウント作成NToolStripMenuItem, Me.アカウント設定ToolStripMenuItem, Me.ToolStripMenuItem15, Me.ワンタッチソフトクラウドのサイトへアクセスToolStripMenuItem, Me.窓フォトとワンタッチソフトクラウドでできることToolStripMenuItem})
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Text = "クラウド"
        '
        'solsaviaクラウドのサイトへアクセスToolStripMenuItem
        '
        Me.solsaviaクラウドのサイトへアクセスToolStripMenuItem.Name = "solsaviaクラウドのサイトへアクセスToolStripMenuItem"
        Me.solsaviaクラウドのサイトへアクセスToolStripMenuItem.Text = "solsaviaクラウドのサイトへアクセス"
        '
        '窓フォトとsolsaviaクラウドでできることToolStripMenuItem
        '
        Me.窓フォトとsolsaviaクラウドでできることToolStripMenuItem.Name = "窓フォトとsolsaviaクラウドでできることToolStripMenuItem"
        Me.窓フォトとsolsaviaクラウドでできることToolStripMenuItem.Text = "窓フォトとsolsaviaクラウドでできること"
        '
        'solsaviaクラウドアカウント作成NToolStripMenuItem
        '
        Me.solsaviaクラウドアカウント作成NToolStripMenuItem.Name = "solsaviaクラウドアカウント作成NToolStripMenuItem"
        Me.solsaviaクラウドアカウント作成NToolStripMenuItem.Text = "solsaviaクラウドアカウント作成(&N)"
        '
        'アカウント設定ToolStripMenuItem
        '
        Me.アカウント設定ToolStripMenuItem.Name = "アカウント設定ToolStripMenuItem"
        Me.アカウント設定ToolStripMenuItem.Text = "アカウント設定"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        '
        'ワンタッチソフトクラウドのサイトへアクセスToolStripMenuItem
        '
        Me.ワンタッチソフトクラウドのサイトへアクセスToolStripMenuItem.Name = "ワンタッチソフトクラウドのサイトへアクセスToolStripMenuItem"
        Me.ワンタッチソフトクラウドのサイトへアクセスToolStripMenuItem.Text = "ワンタッチソフトクラウドのサイトへアクセス"
        '
        '窓フォトとワンタッチソフトクラウドでできることToolStripMenuItem
        '
        Me.窓フォトとワンタッチソフトクラウドでできることToolStripMenuItem.Name = "窓フォトとワンタッチソフトクラウドでできることToolStripMenuItem"
        Me.窓フォトとワンタッチソフトクラウドでできることToolStripMenuItem.Text = "窓フォトとワンタッチソフトクラウドでできること"
        '
        'アップデートの確認UToolStripMenuItem
        '
        Me.アップデートの確認UToolStripMenuItem.Name = "アップデートの確認UToolStripMenuItem"
        Me.アップデートの確認UToolStripMenuItem.Text = "アップデートの確認(&U)"
        '
        'solsaviaのウェブサイトを開くToolStripMenuItem
        '
        Me.solsaviaのウェブサイトを開くToolStripMenuItem.Name = "solsaviaのウェブサイトを開くToolStripMenuItem"
        Me.solsaviaのウェブサイトを開くToolStripMenuItem.Text = "solsaviaのウェブサイトを開く"
        '
        'ご寄付についてDToolStripMenuItem
        '
        Me.ご寄付についてDToolStripMenuItem.Name = "ご寄付についてDToolStripMenuItem"
        Me.ご寄付についてDToolStripMenuItem.Text = "ご寄付について(&D)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'DebugModeToolStripMenuItem
        '
        Me.DebugModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DebugModeToolStripMenuItem1})
        Me.DebugModeToolStripMenuItem.Name = "DebugModeToolStripMenuItem"
        Me.DebugModeToolStripMenuItem.Text = "Debug"
        '
        'DebugModeToolStripMenuItem1
        '
        Me.DebugModeToolStripMenuItem1.CheckOnClick = True
        Me.DebugModeToolStripMenuItem1.Name = "DebugModeToolStripMenuItem1"
        Me.DebugModeToolStripMenuItem1.Text = "Debug Mode"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'バージョン情報AToolStripMenuItem
        '
        Me.バージョン情報AToolStripMenuItem.Name = "バージョン情報AToolStripMenuItem"
        Me.バージョン情報AToolStripMenuItem.Text = "バージョン情報(&A)"
        '
        '待機時間ToolStripMenuItem
        '
        Me.待機時間ToolStripMenuItem.Name = "待機時間ToolStripMenuItem"
        Me.待機時間ToolStripMenuItem.Text = "まもなくキャプチャします"
        Me.待機時間ToolStripMenuItem.Visible = False
        '
        '撮影枚数ToolStripMenuItem
        '
        Me.撮影枚数ToolStripMenuItem.Name = "撮影枚数ToolStripMenuItem"
        Me.撮影枚数ToolStripMenuItem.Text = "撮影枚数：0/0"
        Me.撮影枚数ToolStripMenuItem.Visible = False
        '
        '連続キャプチャを停止SToolStripMenuItem
        '
        Me.連続キャプチャを停止SToolStripMenuItem.Name = "連続キャプチャを停止SToolStripMenuItem"
        Me.連続キャプチャを停止SToolStripMenuItem.Text = "連続キャプチャを停止(&S)"
        Me.連続キャプチャを停止SToolStripMenuItem.Visible = False
        '
        '画像を変えるCToolStripMenuItem
        '
        Me.画像を変えるCToolStripMenuItem.Name = "画像を変えるCToolStripMenuItem"
        Me.画像を変えるCToolStripMenuItem.Text = "画像を変える(&C)"
        '
        '画像を消すLToolStripMenuItem
        '
        Me.画像を消すLToolStripMenuItem.Name = "画像を消すLToolStripMenuItem"
        Me.画像を消すLToolStripMenuItem.Text = "画像を消す(&L)"
        '
        '背景色を変えるBToolStripMenuItem
        '
        Me.背景色を変えるBToolStripMenuItem.Name = "背景色を変えるBToolStripMenuItem"
        Me.背景色を変えるBToolStripMenuItem.Text = "背景色を変える(&B)"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        '
        'キャンセルRToolStripMenuItem
        '
        Me.キャンセルRToolStripMenuItem.Name = "キャンセルRToolStripMenuItem"
        Me.キャンセルRToolStripMenuItem.Text = "キャンセル(&R)"
        '
        '開くToolStripMenuItem
        '
        Me.開くToolStripMenuItem.Name = "開くToolStripMenuItem"
        Me.開くToolStripMenuItem.Text = "開く"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Text = "設定"
        '
        '連続キャプチャを停止TToolStripMenuItem
        '
        Me.連続キャプチャを停止TToolStripMenuItem.Name = "連続キャプチャを停止TToolStripMenuItem"
        Me.連続キャプチャを停止TToolStripMenuItem.Text = "連続キャプチャを停止"
        Me.連続キャプチャを停止TToolStripMenuItem.Visible = False
        '
        '窓フォトコントローラを表示MToolStripMenuItem
        '
        Me.窓フォトコントローラを表示MToolStripMenuItem.Name = "窓フォトコントローラを表示MToolStripMenuItem"
        Me.窓フォトコントローラを表示MToolStripMenuItem.Text = "窓フォトコントローラを表示(&M)"
        '
        'クリップボードキャプチャLToolStripMenuItem1
        '
        Me.クリップボードキャプチャLToolStripMenuItem1.Name = "クリップボードキャプチャLToolStripMenuItem1"
        Me.クリップボードキャプチャLToolStripMenuItem1.Text = "クリップボードキャプチャ(&L)"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 100
        '
        'Timer2
        '
        Me.Timer2.Interval = 100
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Enabled = True
        Me.Timer5.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Interval = 10
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Interval = 1000
        '
        'Timer9
        '
        Me.Timer9.Enabled = True
        Me.Timer9.Interval = 100
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(484, 337)
        Me.Panel1.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Controls.Add(Me.RadioButton3)
        Me.Panel2.Controls.Add(Me.RadioButton4)
        Me.Panel2.Controls.Add(Me.RadioButton5)
        Me.Panel2.Controls.Add(Me.RadioButton6)
        Me.Panel2.Controls.Add(Me.RadioButton7)
        Me.Panel2.Location = New System.Drawing.Point(12, 180)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(404, 26)
        Me.Panel2.TabIndex = 1
        Me.Panel2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "グリッド"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(50, 4)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "10"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(94, 4)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "20"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(138, 4)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.Text = "30"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(182, 4)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton4.TabIndex = 4
        Me.RadioButton4.Text = "40"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(226, 4)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton5.TabIndex = 5
        Me.RadioButton5.Text = "50"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(270, 4)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(44, 16)
        Me.RadioButton6.TabIndex = 6
        Me.RadioButton6.Text = "100"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(320, 4)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(38, 16)
        Me.RadioButton7.TabIndex = 7
        Me.RadioButton7.Text = "なし"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.画像を変えるCToolStripMenuItem, Me.画像を消すLToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(200, 100)
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.背景色を変えるBToolStripMenuItem, Me.ToolStripMenuItem10, Me.キャンセルRToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(200, 100)
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.開くToolStripMenuItem, Me.ToolStripMenuItem12, Me.設定ToolStripMenuItem, Me.連続キャプチャを停止TToolStripMenuItem, Me.窓フォトコントローラを表示MToolStripMenuItem, Me.クリップボードキャプチャLToolStripMenuItem1, Me.ToolStripMenuItem13, Me.終了ToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(200, 100)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "画像ファイル|*.png;*.jpg;*.jpeg;*.bmp;*.gif;*.tif;*.tiff"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip3
        Me.NotifyIcon1.Icon = Global.valrevo.My.Resources.Resources.madoico
        Me.NotifyIcon1.Text = "窓フォト"
        Me.NotifyIcon1.Visible = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 361)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "窓フォト"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
