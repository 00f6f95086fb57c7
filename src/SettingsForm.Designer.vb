<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPageHotkey = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.GroupBoxHotkey = New System.Windows.Forms.GroupBox()
        Me.chkHkEnable = New System.Windows.Forms.CheckBox()
        Me.LabelHkOpHeader = New System.Windows.Forms.Label()
        Me.LabelHkCtrlHeader = New System.Windows.Forms.Label()
        Me.LabelHkAltHeader = New System.Windows.Forms.Label()
        Me.LabelHkShiftHeader = New System.Windows.Forms.Label()
        Me.LabelHkKeyHeader = New System.Windows.Forms.Label()
        Me.LabelHkArea = New System.Windows.Forms.Label()
        Me.chkHkAreaCtrl = New System.Windows.Forms.CheckBox()
        Me.chkHkAreaAlt = New System.Windows.Forms.CheckBox()
        Me.chkHkAreaShift = New System.Windows.Forms.CheckBox()
        Me.cmbHkAreaKey = New System.Windows.Forms.ComboBox()
        Me.LabelHkRenarea = New System.Windows.Forms.Label()
        Me.chkHkRenareaCtrl = New System.Windows.Forms.CheckBox()
        Me.chkHkRenareaAlt = New System.Windows.Forms.CheckBox()
        Me.chkHkRenareaShift = New System.Windows.Forms.CheckBox()
        Me.cmbHkRenareaKey = New System.Windows.Forms.ComboBox()
        Me.LabelHkDesk = New System.Windows.Forms.Label()
        Me.chkHkDeskCtrl = New System.Windows.Forms.CheckBox()
        Me.chkHkDeskAlt = New System.Windows.Forms.CheckBox()
        Me.chkHkDeskShift = New System.Windows.Forms.CheckBox()
        Me.cmbHkDeskKey = New System.Windows.Forms.ComboBox()
        Me.LabelHkRend = New System.Windows.Forms.Label()
        Me.chkHkRendCtrl = New System.Windows.Forms.CheckBox()
        Me.chkHkRendAlt = New System.Windows.Forms.CheckBox()
        Me.chkHkRendShift = New System.Windows.Forms.CheckBox()
        Me.cmbHkRendKey = New System.Windows.Forms.ComboBox()
        Me.LabelHkNote = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPageHotkey.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBoxHotkey.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPageHotkey)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(496, 428)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(488, 402)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "全般"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBox6)
        Me.TabPage2.Controls.Add(Me.CheckBox7)
        Me.TabPage2.Controls.Add(Me.CheckBox8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.CheckBox5)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(488, 402)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "保存"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.TextBox6)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.TextBox7)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.ComboBox2)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.TextBox5)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.TextBox14)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(488, 402)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "連続キャプチャ"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(488, 402)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "サウンド・通知"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox7)
        Me.TabPage6.Controls.Add(Me.GroupBox12)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(488, 402)
        Me.TabPage6.TabIndex = 4
        Me.TabPage6.Text = "表示・その他"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox14)
        Me.TabPage7.Controls.Add(Me.GroupBox15)
        Me.TabPage7.Controls.Add(Me.GroupBox16)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(488, 402)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "アカウント"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPageHotkey
        '
        Me.TabPageHotkey.Controls.Add(Me.GroupBoxHotkey)
        Me.TabPageHotkey.Controls.Add(Me.LabelHkNote)
        Me.TabPageHotkey.Location = New System.Drawing.Point(4, 22)
        Me.TabPageHotkey.Name = "TabPageHotkey"
        Me.TabPageHotkey.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageHotkey.Size = New System.Drawing.Size(488, 402)
        Me.TabPageHotkey.TabIndex = 6
        Me.TabPageHotkey.Text = "ホットキー"
        Me.TabPageHotkey.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox13)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(488, 402)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "お知らせ"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label1)
        Me.GroupBox10.Controls.Add(Me.TextBox1)
        Me.GroupBox10.Controls.Add(Me.CheckBox1)
        Me.GroupBox10.Controls.Add(Me.CheckBox3)
        Me.GroupBox10.Controls.Add(Me.CheckBox20)
        Me.GroupBox10.Controls.Add(Me.CheckBox28)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(476, 154)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "キャプチャ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "キャプチャまでの待ち時間 (ミリ秒)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(230, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 23)
        Me.TextBox1.TabIndex = 1
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 54)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(195, 16)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "マウスカーソルもキャプチャする"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(12, 78)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(291, 16)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "ウィンドウのサイズを変えたらハンドルを作り直す"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(12, 102)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(387, 16)
        Me.CheckBox20.TabIndex = 4
        Me.CheckBox20.Text = "互換モード (PrintScreen キー) でキャプチャする"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(12, 126)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(315, 16)
        Me.CheckBox28.TabIndex = 5
        Me.CheckBox28.Text = "クリップボードに画像が入ったら自動でキャプチャする"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CheckBox2)
        Me.GroupBox11.Controls.Add(Me.Panel1)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 166)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(476, 172)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "アクティブウィンドウ"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(291, 16)
        Me.CheckBox2.TabIndex = 0
        Me.CheckBox2.Text = "アクティブウィンドウにキャプチャ範囲を合わせる"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Location = New System.Drawing.Point(12, 46)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(458, 118)
        Me.Panel1.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "合わせ方"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(100, 6)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(300, 16)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "キャプチャ範囲をウィンドウに合わせる"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(100, 30)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(300, 16)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "窓フォトの外枠をウィンドウに合わせる"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 12)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "補正 (ピクセル)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "X"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(40, 89)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(60, 23)
        Me.TextBox8.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(116, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Y"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(138, 89)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(60, 23)
        Me.TextBox9.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(214, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "幅"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(242, 89)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(60, 23)
        Me.TextBox10.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(318, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "高さ"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(356, 89)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(60, 23)
        Me.TextBox11.TabIndex = 11
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(291, 16)
        Me.CheckBox6.TabIndex = 0
        Me.CheckBox6.Text = "キャプチャした画像をクリップボードにコピーする"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(30, 36)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(243, 16)
        Me.CheckBox7.TabIndex = 1
        Me.CheckBox7.Text = "コピーしたら保存ダイアログを表示しない"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(12, 60)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(207, 16)
        Me.CheckBox8.TabIndex = 2
        Me.CheckBox8.ThreeState = True
        Me.CheckBox8.Text = "キャプチャした画像を自動保存する"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 12)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "保存先フォルダ"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(120, 92)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(280, 23)
        Me.TextBox2.TabIndex = 4
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(406, 91)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 25)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "参照..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 127)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 12)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "保存形式"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"PNG形式", "JPG形式", "BMP形式", "GIF形式", "TIFF形式"})
        Me.ComboBox1.Location = New System.Drawing.Point(120, 124)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 23)
        Me.ComboBox1.TabIndex = 7
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(12, 158)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(159, 16)
        Me.CheckBox5.TabIndex = 8
        Me.CheckBox5.Text = "ファイル名を自動で付ける"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.ComboBox3)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.TextBox19)
        Me.Panel2.Controls.Add(Me.Label49)
        Me.Panel2.Location = New System.Drawing.Point(12, 180)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(470, 64)
        Me.Panel2.TabIndex = 9
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(18, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 12)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "ファイル名"
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"[年][月][日][時][分][秒]", "[年]-[月]-[日]_[時]-[分]-[秒]", "[年][月][日]_[カウント]", "[カウント]"})
        Me.ComboBox3.Location = New System.Drawing.Point(108, 5)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(260, 23)
        Me.ComboBox3.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(18, 40)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(48, 12)
        Me.Label48.TabIndex = 2
        Me.Label48.Text = "カウント"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(108, 37)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(80, 23)
        Me.TextBox19.TabIndex = 3
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(196, 40)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(192, 12)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "([カウント] に入る次の番号)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TrackBar1)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 252)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(476, 96)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "JPEG の画質"
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(12, 20)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(380, 45)
        Me.TrackBar1.TabIndex = 0
        Me.TrackBar1.TickFrequency = 10
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(404, 24)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(60, 23)
        Me.TextBox13.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(18, 70)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 12)
        Me.Label33.TabIndex = 2
        Me.Label33.Text = "低画質"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(340, 70)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 12)
        Me.Label34.TabIndex = 3
        Me.Label34.Text = "高画質"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "保存先フォルダ"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(180, 12)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(240, 23)
        Me.TextBox3.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(426, 11)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 25)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "参照..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 12)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "ファイル名の先頭"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(180, 44)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(120, 23)
        Me.TextBox6.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 12)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "開始番号"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(180, 76)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(80, 23)
        Me.TextBox7.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 12)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "保存形式"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"PNG形式", "JPG形式", "BMP形式", "GIF形式", "TIFF形式"})
        Me.ComboBox2.Location = New System.Drawing.Point(180, 108)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(120, 23)
        Me.ComboBox2.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 12)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "撮影間隔 (ミリ秒)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(180, 140)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(80, 23)
        Me.TextBox4.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 175)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 12)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "撮影枚数"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(180, 172)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(80, 23)
        Me.TextBox5.TabIndex = 12
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(12, 207)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(180, 12)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "開始までの待ち時間 (ミリ秒)"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(180, 204)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(80, 23)
        Me.TextBox14.TabIndex = 14
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(12, 240)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(480, 12)
        Me.Label32.TabIndex = 15
        Me.Label32.Text = "ファイル名は 保存先フォルダ + ファイル名の先頭 + 6桁の番号 になります。"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox9)
        Me.GroupBox1.Controls.Add(Me.CheckBox18)
        Me.GroupBox1.Controls.Add(Me.CheckBox11)
        Me.GroupBox1.Controls.Add(Me.CheckBox21)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 262)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(476, 126)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "動作"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(135, 16)
        Me.CheckBox9.TabIndex = 0
        Me.CheckBox9.Text = "開始する前に確認する"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(12, 46)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(291, 16)
        Me.CheckBox18.TabIndex = 1
        Me.CheckBox18.Text = "開始する前に連続キャプチャの設定画面を表示する"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(12, 70)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(171, 16)
        Me.CheckBox11.TabIndex = 2
        Me.CheckBox11.Text = "次回は続きの番号から始める"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(12, 94)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(303, 16)
        Me.CheckBox21.TabIndex = 3
        Me.CheckBox21.Text = "終了後に GIF アニメーションの作成画面を開く"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CheckBox16)
        Me.GroupBox8.Controls.Add(Me.Panel3)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(476, 154)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "サウンド"
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(207, 16)
        Me.CheckBox16.TabIndex = 0
        Me.CheckBox16.Text = "キャプチャしたらサウンドを鳴らす"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.ComboBox4)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.CheckBox17)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Location = New System.Drawing.Point(12, 46)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(458, 100)
        Me.Panel3.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(18, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(48, 12)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "サウンド"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"サウンド1", "サウンド2", "サウンド3"})
        Me.ComboBox4.Location = New System.Drawing.Point(100, 5)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(150, 23)
        Me.ComboBox4.TabIndex = 1
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(258, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 25)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "再生"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(18, 40)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(219, 16)
        Me.CheckBox17.TabIndex = 3
        Me.CheckBox17.Text = "連続キャプチャでは1枚ごとに鳴らす"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me.TextBox12)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Location = New System.Drawing.Point(36, 64)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(420, 30)
        Me.Panel4.TabIndex = 4
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(0, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 12)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "撮影間隔が"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(90, 3)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(80, 23)
        Me.TextBox12.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(178, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 12)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "ミリ秒以上のとき"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CheckBox25)
        Me.GroupBox9.Controls.Add(Me.Panel6)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 168)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(476, 130)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "通知"
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(195, 16)
        Me.CheckBox25.TabIndex = 0
        Me.CheckBox25.Text = "キャプチャしたら通知を表示する"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.CheckBox26)
        Me.Panel6.Controls.Add(Me.Panel5)
        Me.Panel6.Location = New System.Drawing.Point(12, 46)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(458, 76)
        Me.Panel6.TabIndex = 1
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(18, 6)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(231, 16)
        Me.CheckBox26.TabIndex = 0
        Me.CheckBox26.Text = "連続キャプチャでは1枚ごとに表示する"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.TextBox15)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Location = New System.Drawing.Point(36, 30)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(420, 30)
        Me.Panel5.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(0, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(60, 12)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "撮影間隔が"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(90, 3)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(80, 23)
        Me.TextBox15.TabIndex = 1
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(178, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 12)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "ミリ秒以上のとき"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBox4)
        Me.GroupBox7.Controls.Add(Me.CheckBox15)
        Me.GroupBox7.Controls.Add(Me.CheckBox10)
        Me.GroupBox7.Controls.Add(Me.CheckBox13)
        Me.GroupBox7.Controls.Add(Me.CheckBox14)
        Me.GroupBox7.Controls.Add(Me.CheckBox30)
        Me.GroupBox7.Controls.Add(Me.CheckBox31)
        Me.GroupBox7.Controls.Add(Me.CheckBox12)
        Me.GroupBox7.Controls.Add(Me.CheckBox19)
        Me.GroupBox7.Controls.Add(Me.CheckBox22)
        Me.GroupBox7.Controls.Add(Me.CheckBox23)
        Me.GroupBox7.Controls.Add(Me.CheckBox24)
        Me.GroupBox7.Controls.Add(Me.CheckBox32)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(476, 200)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "表示"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(135, 16)
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Text = "常に最前面に表示する"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(12, 46)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(123, 16)
        Me.CheckBox15.TabIndex = 1
        Me.CheckBox15.Text = "グリッドを表示する"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(12, 70)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(207, 16)
        Me.CheckBox10.TabIndex = 2
        Me.CheckBox10.Text = "終了時の位置とサイズを次回も使う"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(12, 94)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(195, 16)
        Me.CheckBox13.TabIndex = 3
        Me.CheckBox13.Text = "窓フォトコントローラを表示する"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(12, 118)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(99, 16)
        Me.CheckBox14.TabIndex = 4
        Me.CheckBox14.Text = "ピンを表示する"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(12, 142)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(219, 16)
        Me.CheckBox30.TabIndex = 5
        Me.CheckBox30.Text = "位置サイズ変更補助ボタンを表示する"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(12, 166)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(231, 16)
        Me.CheckBox31.TabIndex = 6
        Me.CheckBox31.Text = "閉じるボタンでタスクトレイに格納する"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(244, 22)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(219, 16)
        Me.CheckBox12.TabIndex = 7
        Me.CheckBox12.Text = "マウスカーソルの周囲に枠を表示する"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(244, 46)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(147, 16)
        Me.CheckBox19.TabIndex = 8
        Me.CheckBox19.Text = "枠にコメントを表示する"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(244, 70)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(255, 16)
        Me.CheckBox22.TabIndex = 9
        Me.CheckBox22.Text = "キャプチャ時に対象ウィンドウを前面に出す"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(244, 94)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(183, 16)
        Me.CheckBox23.TabIndex = 10
        Me.CheckBox23.Text = "コントローラの位置を記憶する"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(244, 118)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(135, 16)
        Me.CheckBox24.TabIndex = 11
        Me.CheckBox24.Text = "ピンの位置を記憶する"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(244, 142)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(195, 16)
        Me.CheckBox32.TabIndex = 12
        Me.CheckBox32.Text = "起動時にタスクトレイに格納する"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.CheckBox27)
        Me.GroupBox12.Controls.Add(Me.Label36)
        Me.GroupBox12.Controls.Add(Me.ComboBox5)
        Me.GroupBox12.Controls.Add(Me.Label37)
        Me.GroupBox12.Controls.Add(Me.ComboBox6)
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.GroupBox12.Controls.Add(Me.ComboBox7)
        Me.GroupBox12.Controls.Add(Me.Label39)
        Me.GroupBox12.Controls.Add(Me.ComboBox8)
        Me.GroupBox12.Controls.Add(Me.Label42)
        Me.GroupBox12.Controls.Add(Me.Label40)
        Me.GroupBox12.Controls.Add(Me.TextBox16)
        Me.GroupBox12.Controls.Add(Me.Label41)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 214)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(476, 120)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "マウスカーソル周辺のキャプチャ"
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(231, 16)
        Me.CheckBox27.TabIndex = 0
        Me.CheckBox27.Text = "マウスカーソルの周辺をキャプチャする"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(12, 53)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(12, 12)
        Me.Label36.TabIndex = 1
        Me.Label36.Text = "上"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"50", "100", "150", "200", "300"})
        Me.ComboBox5.Location = New System.Drawing.Point(34, 50)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox5.TabIndex = 2
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(102, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(12, 12)
        Me.Label37.TabIndex = 3
        Me.Label37.Text = "下"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"50", "100", "150", "200", "300"})
        Me.ComboBox6.Location = New System.Drawing.Point(124, 50)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox6.TabIndex = 4
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(192, 53)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(12, 12)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "左"
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"50", "100", "150", "200", "300"})
        Me.ComboBox7.Location = New System.Drawing.Point(214, 50)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox7.TabIndex = 6
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(282, 53)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(12, 12)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "右"
        '
        'ComboBox8
        '
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"50", "100", "150", "200", "300"})
        Me.ComboBox8.Location = New System.Drawing.Point(304, 50)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox8.TabIndex = 8
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(372, 53)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 12)
        Me.Label42.TabIndex = 9
        Me.Label42.Text = "ピクセル"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(12, 87)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(108, 12)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "撮影までの待ち時間"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(160, 84)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(80, 23)
        Me.TextBox16.TabIndex = 11
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(248, 87)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(36, 12)
        Me.Label41.TabIndex = 12
        Me.Label41.Text = "ミリ秒"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label45)
        Me.GroupBox14.Controls.Add(Me.TextBox17)
        Me.GroupBox14.Controls.Add(Me.Label44)
        Me.GroupBox14.Controls.Add(Me.TextBox18)
        Me.GroupBox14.Controls.Add(Me.Label46)
        Me.GroupBox14.Controls.Add(Me.LinkLabel1)
        Me.GroupBox14.Controls.Add(Me.Button8)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(476, 148)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "サンプルクラウドのアカウント"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(12, 27)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(72, 12)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "アクセスキー"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(130, 24)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(334, 23)
        Me.TextBox17.TabIndex = 1
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(12, 59)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(96, 12)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "アクセストークン"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(130, 56)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(334, 23)
        Me.TextBox18.TabIndex = 3
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(12, 90)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(432, 12)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "アクセスキーとアクセストークンはサンプルクラウドのサイトで確認できます。"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 118)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(200, 12)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "サンプルクラウドのサイトを開く"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(364, 112)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 25)
        Me.Button8.TabIndex = 6
        Me.Button8.Text = "消去"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label47)
        Me.GroupBox15.Controls.Add(Me.Button7)
        Me.GroupBox15.Controls.Add(Me.LinkLabel2)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 160)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(476, 86)
        Me.GroupBox15.TabIndex = 1
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "アカウントをお持ちでない方"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(12, 24)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(384, 12)
        Me.Label47.TabIndex = 0
        Me.Label47.Text = "アカウントを作ると、キャプチャした画像をクラウドに保存できます。"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(12, 48)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(160, 25)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "アカウントを作成..."
        Me.Button7.UseVisualStyleBackColor = True
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(190, 54)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(260, 12)
        Me.LinkLabel2.TabIndex = 2
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "窓フォトとサンプルクラウドでできること"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CheckBox29)
        Me.GroupBox16.Controls.Add(Me.CheckBox35)
        Me.GroupBox16.Controls.Add(Me.CheckBox34)
        Me.GroupBox16.Controls.Add(Me.CheckBox33)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 252)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(476, 124)
        Me.GroupBox16.TabIndex = 2
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "自動アップロード"
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(339, 16)
        Me.CheckBox29.TabIndex = 0
        Me.CheckBox29.Text = "キャプチャした画像をサンプルクラウドにアップロードする"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(30, 46)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(159, 16)
        Me.CheckBox35.TabIndex = 1
        Me.CheckBox35.Text = "非公開でアップロードする"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(12, 70)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(375, 16)
        Me.CheckBox34.TabIndex = 2
        Me.CheckBox34.Text = "アップロードした画像の URL をクリップボードにコピーする"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(12, 94)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(255, 16)
        Me.CheckBox33.TabIndex = 3
        Me.CheckBox33.Text = "アップロードしたらツイート画面を表示する"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'GroupBoxHotkey
        '
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkEnable)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkOpHeader)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkCtrlHeader)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkAltHeader)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkShiftHeader)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkKeyHeader)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkArea)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkAreaCtrl)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkAreaAlt)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkAreaShift)
        Me.GroupBoxHotkey.Controls.Add(Me.cmbHkAreaKey)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkRenarea)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkRenareaCtrl)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkRenareaAlt)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkRenareaShift)
        Me.GroupBoxHotkey.Controls.Add(Me.cmbHkRenareaKey)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkDesk)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkDeskCtrl)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkDeskAlt)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkDeskShift)
        Me.GroupBoxHotkey.Controls.Add(Me.cmbHkDeskKey)
        Me.GroupBoxHotkey.Controls.Add(Me.LabelHkRend)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkRendCtrl)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkRendAlt)
        Me.GroupBoxHotkey.Controls.Add(Me.chkHkRendShift)
        Me.GroupBoxHotkey.Controls.Add(Me.cmbHkRendKey)
        Me.GroupBoxHotkey.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxHotkey.Name = "GroupBoxHotkey"
        Me.GroupBoxHotkey.Size = New System.Drawing.Size(476, 206)
        Me.GroupBoxHotkey.TabIndex = 0
        Me.GroupBoxHotkey.TabStop = False
        Me.GroupBoxHotkey.Text = "ホットキー"
        '
        'chkHkEnable
        '
        Me.chkHkEnable.AutoSize = True
        Me.chkHkEnable.Location = New System.Drawing.Point(12, 22)
        Me.chkHkEnable.Name = "chkHkEnable"
        Me.chkHkEnable.Size = New System.Drawing.Size(111, 16)
        Me.chkHkEnable.TabIndex = 0
        Me.chkHkEnable.Text = "ホットキーを使う"
        Me.chkHkEnable.UseVisualStyleBackColor = True
        '
        'LabelHkOpHeader
        '
        Me.LabelHkOpHeader.AutoSize = True
        Me.LabelHkOpHeader.Location = New System.Drawing.Point(12, 54)
        Me.LabelHkOpHeader.Name = "LabelHkOpHeader"
        Me.LabelHkOpHeader.Size = New System.Drawing.Size(24, 12)
        Me.LabelHkOpHeader.TabIndex = 1
        Me.LabelHkOpHeader.Text = "操作"
        '
        'LabelHkCtrlHeader
        '
        Me.LabelHkCtrlHeader.AutoSize = True
        Me.LabelHkCtrlHeader.Location = New System.Drawing.Point(240, 54)
        Me.LabelHkCtrlHeader.Name = "LabelHkCtrlHeader"
        Me.LabelHkCtrlHeader.Size = New System.Drawing.Size(48, 12)
        Me.LabelHkCtrlHeader.TabIndex = 2
        Me.LabelHkCtrlHeader.Text = "Ctrl"
        '
        'LabelHkAltHeader
        '
        Me.LabelHkAltHeader.AutoSize = True
        Me.LabelHkAltHeader.Location = New System.Drawing.Point(290, 54)
        Me.LabelHkAltHeader.Name = "LabelHkAltHeader"
        Me.LabelHkAltHeader.Size = New System.Drawing.Size(36, 12)
        Me.LabelHkAltHeader.TabIndex = 3
        Me.LabelHkAltHeader.Text = "Alt"
        '
        'LabelHkShiftHeader
        '
        Me.LabelHkShiftHeader.AutoSize = True
        Me.LabelHkShiftHeader.Location = New System.Drawing.Point(336, 54)
        Me.LabelHkShiftHeader.Name = "LabelHkShiftHeader"
        Me.LabelHkShiftHeader.Size = New System.Drawing.Size(60, 12)
        Me.LabelHkShiftHeader.TabIndex = 4
        Me.LabelHkShiftHeader.Text = "Shift"
        '
        'LabelHkKeyHeader
        '
        Me.LabelHkKeyHeader.AutoSize = True
        Me.LabelHkKeyHeader.Location = New System.Drawing.Point(390, 54)
        Me.LabelHkKeyHeader.Name = "LabelHkKeyHeader"
        Me.LabelHkKeyHeader.Size = New System.Drawing.Size(24, 12)
        Me.LabelHkKeyHeader.TabIndex = 5
        Me.LabelHkKeyHeader.Text = "キー"
        '
        'LabelHkArea
        '
        Me.LabelHkArea.AutoSize = True
        Me.LabelHkArea.Location = New System.Drawing.Point(12, 80)
        Me.LabelHkArea.Name = "LabelHkArea"
        Me.LabelHkArea.Size = New System.Drawing.Size(108, 12)
        Me.LabelHkArea.TabIndex = 6
        Me.LabelHkArea.Text = "範囲内をキャプチャ"
        '
        'chkHkAreaCtrl
        '
        Me.chkHkAreaCtrl.AutoSize = True
        Me.chkHkAreaCtrl.Location = New System.Drawing.Point(244, 80)
        Me.chkHkAreaCtrl.Name = "chkHkAreaCtrl"
        Me.chkHkAreaCtrl.Size = New System.Drawing.Size(15, 14)
        Me.chkHkAreaCtrl.TabIndex = 7
        Me.chkHkAreaCtrl.Text = ""
        Me.chkHkAreaCtrl.UseVisualStyleBackColor = True
        '
        'chkHkAreaAlt
        '
        Me.chkHkAreaAlt.AutoSize = True
        Me.chkHkAreaAlt.Location = New System.Drawing.Point(294, 80)
        Me.chkHkAreaAlt.Name = "chkHkAreaAlt"
        Me.chkHkAreaAlt.Size = New System.Drawing.Size(15, 14)
        Me.chkHkAreaAlt.TabIndex = 8
        Me.chkHkAreaAlt.Text = ""
        Me.chkHkAreaAlt.UseVisualStyleBackColor = True
        '
        'chkHkAreaShift
        '
        Me.chkHkAreaShift.AutoSize = True
        Me.chkHkAreaShift.Location = New System.Drawing.Point(342, 80)
        Me.chkHkAreaShift.Name = "chkHkAreaShift"
        Me.chkHkAreaShift.Size = New System.Drawing.Size(15, 14)
        Me.chkHkAreaShift.TabIndex = 9
        Me.chkHkAreaShift.Text = ""
        Me.chkHkAreaShift.UseVisualStyleBackColor = True
        '
        'cmbHkAreaKey
        '
        Me.cmbHkAreaKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkAreaKey.FormattingEnabled = True
        Me.cmbHkAreaKey.Location = New System.Drawing.Point(390, 76)
        Me.cmbHkAreaKey.Name = "cmbHkAreaKey"
        Me.cmbHkAreaKey.Size = New System.Drawing.Size(74, 23)
        Me.cmbHkAreaKey.TabIndex = 10
        '
        'LabelHkRenarea
        '
        Me.LabelHkRenarea.AutoSize = True
        Me.LabelHkRenarea.Location = New System.Drawing.Point(12, 110)
        Me.LabelHkRenarea.Name = "LabelHkRenarea"
        Me.LabelHkRenarea.Size = New System.Drawing.Size(132, 12)
        Me.LabelHkRenarea.TabIndex = 11
        Me.LabelHkRenarea.Text = "範囲内を連続キャプチャ"
        '
        'chkHkRenareaCtrl
        '
        Me.chkHkRenareaCtrl.AutoSize = True
        Me.chkHkRenareaCtrl.Location = New System.Drawing.Point(244, 110)
        Me.chkHkRenareaCtrl.Name = "chkHkRenareaCtrl"
        Me.chkHkRenareaCtrl.Size = New System.Drawing.Size(15, 14)
        Me.chkHkRenareaCtrl.TabIndex = 12
        Me.chkHkRenareaCtrl.Text = ""
        Me.chkHkRenareaCtrl.UseVisualStyleBackColor = True
        '
        'chkHkRenareaAlt
        '
        Me.chkHkRenareaAlt.AutoSize = True
        Me.chkHkRenareaAlt.Location = New System.Drawing.Point(294, 110)
        Me.chkHkRenareaAlt.Name = "chkHkRenareaAlt"
        Me.chkHkRenareaAlt.Size = New System.Drawing.Size(15, 14)
        Me.chkHkRenareaAlt.TabIndex = 13
        Me.chkHkRenareaAlt.Text = ""
        Me.chkHkRenareaAlt.UseVisualStyleBackColor = True
        '
        'chkHkRenareaShift
        '
        Me.chkHkRenareaShift.AutoSize = True
        Me.chkHkRenareaShift.Location = New System.Drawing.Point(342, 110)
        Me.chkHkRenareaShift.Name = "chkHkRenareaShift"
        Me.chkHkRenareaShift.Size = New System.Drawing.Size(15, 14)
        Me.chkHkRenareaShift.TabIndex = 14
        Me.chkHkRenareaShift.Text = ""
        Me.chkHkRenareaShift.UseVisualStyleBackColor = True
        '
        'cmbHkRenareaKey
        '
        Me.cmbHkRenareaKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkRenareaKey.FormattingEnabled = True
        Me.cmbHkRenareaKey.Location = New System.Drawing.Point(390, 106)
        Me.cmbHkRenareaKey.Name = "cmbHkRenareaKey"
        Me.cmbHkRenareaKey.Size = New System.Drawing.Size(74, 23)
        Me.cmbHkRenareaKey.TabIndex = 15
        '
        'LabelHkDesk
        '
        Me.LabelHkDesk.AutoSize = True
        Me.LabelHkDesk.Location = New System.Drawing.Point(12, 140)
        Me.LabelHkDesk.Name = "LabelHkDesk"
        Me.LabelHkDesk.Size = New System.Drawing.Size(168, 12)
        Me.LabelHkDesk.TabIndex = 16
        Me.LabelHkDesk.Text = "デスクトップ全体をキャプチャ"
        '
        'chkHkDeskCtrl
        '
        Me.chkHkDeskCtrl.AutoSize = True
        Me.chkHkDeskCtrl.Location = New System.Drawing.Point(244, 140)
        Me.chkHkDeskCtrl.Name = "chkHkDeskCtrl"
        Me.chkHkDeskCtrl.Size = New System.Drawing.Size(15, 14)
        Me.chkHkDeskCtrl.TabIndex = 17
        Me.chkHkDeskCtrl.Text = ""
        Me.chkHkDeskCtrl.UseVisualStyleBackColor = True
        '
        'chkHkDeskAlt
        '
        Me.chkHkDeskAlt.AutoSize = True
        Me.chkHkDeskAlt.Location = New System.Drawing.Point(294, 140)
        Me.chkHkDeskAlt.Name = "chkHkDeskAlt"
        Me.chkHkDeskAlt.Size = New System.Drawing.Size(15, 14)
        Me.chkHkDeskAlt.TabIndex = 18
        Me.chkHkDeskAlt.Text = ""
        Me.chkHkDeskAlt.UseVisualStyleBackColor = True
        '
        'chkHkDeskShift
        '
        Me.chkHkDeskShift.AutoSize = True
        Me.chkHkDeskShift.Location = New System.Drawing.Point(342, 140)
        Me.chkHkDeskShift.Name = "chkHkDeskShift"
        Me.chkHkDeskShift.Size = New System.Drawing.Size(15, 14)
        Me.chkHkDeskShift.TabIndex = 19
        Me.chkHkDeskShift.Text = ""
        Me.chkHkDeskShift.UseVisualStyleBackColor = True
        '
        'cmbHkDeskKey
        '
        Me.cmbHkDeskKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkDeskKey.FormattingEnabled = True
        Me.cmbHkDeskKey.Location = New System.Drawing.Point(390, 136)
        Me.cmbHkDeskKey.Name = "cmbHkDeskKey"
        Me.cmbHkDeskKey.Size = New System.Drawing.Size(74, 23)
        Me.cmbHkDeskKey.TabIndex = 20
        '
        'LabelHkRend
        '
        Me.LabelHkRend.AutoSize = True
        Me.LabelHkRend.Location = New System.Drawing.Point(12, 170)
        Me.LabelHkRend.Name = "LabelHkRend"
        Me.LabelHkRend.Size = New System.Drawing.Size(192, 12)
        Me.LabelHkRend.TabIndex = 21
        Me.LabelHkRend.Text = "デスクトップ全体を連続キャプチャ"
        '
        'chkHkRendCtrl
        '
        Me.chkHkRendCtrl.AutoSize = True
        Me.chkHkRendCtrl.Location = New System.Drawing.Point(244, 170)
        Me.chkHkRendCtrl.Name = "chkHkRendCtrl"
        Me.chkHkRendCtrl.Size = New System.Drawing.Size(15, 14)
        Me.chkHkRendCtrl.TabIndex = 22
        Me.chkHkRendCtrl.Text = ""
        Me.chkHkRendCtrl.UseVisualStyleBackColor = True
        '
        'chkHkRendAlt
        '
        Me.chkHkRendAlt.AutoSize = True
        Me.chkHkRendAlt.Location = New System.Drawing.Point(294, 170)
        Me.chkHkRendAlt.Name = "chkHkRendAlt"
        Me.chkHkRendAlt.Size = New System.Drawing.Size(15, 14)
        Me.chkHkRendAlt.TabIndex = 23
        Me.chkHkRendAlt.Text = ""
        Me.chkHkRendAlt.UseVisualStyleBackColor = True
        '
        'chkHkRendShift
        '
        Me.chkHkRendShift.AutoSize = True
        Me.chkHkRendShift.Location = New System.Drawing.Point(342, 170)
        Me.chkHkRendShift.Name = "chkHkRendShift"
        Me.chkHkRendShift.Size = New System.Drawing.Size(15, 14)
        Me.chkHkRendShift.TabIndex = 24
        Me.chkHkRendShift.Text = ""
        Me.chkHkRendShift.UseVisualStyleBackColor = True
        '
        'cmbHkRendKey
        '
        Me.cmbHkRendKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHkRendKey.FormattingEnabled = True
        Me.cmbHkRendKey.Location = New System.Drawing.Point(390, 166)
        Me.cmbHkRendKey.Name = "cmbHkRendKey"
        Me.cmbHkRendKey.Size = New System.Drawing.Size(74, 23)
        Me.cmbHkRendKey.TabIndex = 25
        '
        'LabelHkNote
        '
        Me.LabelHkNote.AutoSize = True
        Me.LabelHkNote.Location = New System.Drawing.Point(12, 222)
        Me.LabelHkNote.Name = "LabelHkNote"
        Me.LabelHkNote.Size = New System.Drawing.Size(492, 12)
        Me.LabelHkNote.TabIndex = 1
        Me.LabelHkNote.Text = "OK で保存するとすぐに使えます。ほかのソフトが使っている組み合わせは使えません。"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label43)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(476, 380)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "お知らせ"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(12, 24)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(132, 12)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "お知らせはありません。"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(352, 448)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 25)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(433, 448)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "キャンセル"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "保存先フォルダを選んでください。"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "ren"
        Me.SaveFileDialog1.OverwritePrompt = False
        Me.SaveFileDialog1.Title = "連続キャプチャの保存先とファイル名の先頭"
        '
        'SettingsForm
        '
        Me.AcceptButton = Me.Button2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(520, 485)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "設定"
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBoxHotkey.ResumeLayout(False)
        Me.GroupBoxHotkey.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPageHotkey.ResumeLayout(False)
        Me.TabPageHotkey.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Label26 As Label
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents Label16 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label32 As Label
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox23 As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Label29 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents CheckBox17 As CheckBox
    Friend WithEvents Button6 As Button
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label27 As Label
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents CheckBox25 As CheckBox
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents CheckBox26 As CheckBox
    Friend WithEvents Panel6 As Panel
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents CheckBox27 As CheckBox
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label36 As Label
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents Label39 As Label
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents Label38 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents Label43 As Label
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
End Class
