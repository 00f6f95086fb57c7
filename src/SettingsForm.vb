Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents CheckBox28 As CheckBox
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents Label44 As Label
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents Label47 As Label
    Friend WithEvents LinkLabel2 As LinkLabel
    Friend WithEvents CheckBox29 As CheckBox
    Friend WithEvents CheckBox30 As CheckBox
    Friend WithEvents CheckBox31 As CheckBox
    Friend WithEvents Label48 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents CheckBox32 As CheckBox
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents CheckBox34 As CheckBox
    Friend WithEvents CheckBox35 As CheckBox
    ''' <summary>
    ''' Each capture mode (Area, Renarea, Desk, Rend) has one row with Ctrl, Alt and Shift boxes and
    ''' a key combo box.
    ''' </summary>
    Friend WithEvents TabPageHotkey As TabPage
    Friend WithEvents GroupBoxHotkey As GroupBox
    Friend WithEvents chkHkEnable As CheckBox
    Friend WithEvents LabelHkNote As Label
    Friend WithEvents LabelHkOpHeader As Label
    Friend WithEvents LabelHkCtrlHeader As Label
    Friend WithEvents LabelHkAltHeader As Label
    Friend WithEvents LabelHkShiftHeader As Label
    Friend WithEvents LabelHkKeyHeader As Label
    Friend WithEvents LabelHkArea As Label
    Friend WithEvents chkHkAreaCtrl As CheckBox
    Friend WithEvents chkHkAreaAlt As CheckBox
    Friend WithEvents chkHkAreaShift As CheckBox
    Friend WithEvents cmbHkAreaKey As ComboBox
    Friend WithEvents LabelHkRenarea As Label
    Friend WithEvents chkHkRenareaCtrl As CheckBox
    Friend WithEvents chkHkRenareaAlt As CheckBox
    Friend WithEvents chkHkRenareaShift As CheckBox
    Friend WithEvents cmbHkRenareaKey As ComboBox
    Friend WithEvents LabelHkDesk As Label
    Friend WithEvents chkHkDeskCtrl As CheckBox
    Friend WithEvents chkHkDeskAlt As CheckBox
    Friend WithEvents chkHkDeskShift As CheckBox
    Friend WithEvents cmbHkDeskKey As ComboBox
    Friend WithEvents LabelHkRend As Label
    Friend WithEvents chkHkRendCtrl As CheckBox
    Friend WithEvents chkHkRendAlt As CheckBox
    Friend WithEvents chkHkRendShift As CheckBox
    Friend WithEvents cmbHkRendKey As ComboBox

    ''' <summary>
    ''' Close disposes the form when it was opened with Show, but only hides it when opened with
    ''' ShowDialog.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Asks for the capture folder and writes it into TextBox2 with a trailing backslash.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Cancel keeps the box's current text.
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' An empty SelectedPath means no folder has been picked, so the box keeps its current
        ' text.
        If FolderBrowserDialog1.SelectedPath <> "" Then
            ' Ends the path with one separator: "D:\Shots" becomes "D:\Shots\", a drive root "C:\"
            ' stays "C:\", and under Mono on Linux the separator is "/".
            TextBox2.Text = FolderBrowserDialog1.SelectedPath.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        End If
    End Sub

    ''' <summary>
    ''' Picks the continuous-capture folder and file-name prefix together: the folder, with one
    ''' trailing separator, goes to TextBox3 and the typed name to TextBox6.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            TextBox3.Text = IO.Path.GetDirectoryName(SaveFileDialog1.FileName).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            TextBox6.Text = IO.Path.GetFileName(SaveFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' OK: checks every number box first, then writes each control under the key Load reads it
    ''' from and closes. A refused number brings its tab forward and keeps the dialog open.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Box, key, smallest and largest value. Timer intervals must be at least 1.
        Dim numbers As Object()() = {
            New Object() {TextBox1, "waittime", 1, 60000}, New Object() {TextBox4, "renzokukankaku", 1, 3600000},
            New Object() {TextBox5, "renzokukaisu", 1, 1000000}, New Object() {TextBox7, "renban", 0, 999999},
            New Object() {TextBox8, "movex", -9999, 9999}, New Object() {TextBox9, "movey", -9999, 9999},
            New Object() {TextBox10, "movew", -9999, 9999}, New Object() {TextBox11, "moveh", -9999, 9999},
            New Object() {TextBox12, "rensoundif", 0, 3600000}, New Object() {TextBox15, "renpopupif", 0, 3600000},
            New Object() {TextBox19, "fnameCount", 0, 999999}, New Object() {TextBox13, "jpgquality", 0, 100},
            New Object() {TextBox14, "renwaittime", 1, 60000}}
        Dim v As Integer
        For Each n As Object() In numbers
            If Not Integer.TryParse(n(0).Text, v) OrElse v < n(2) OrElse v > n(3) Then
                TabControl1.SelectedTab = FindTabPage(n(0))
                n(0).Focus()
                MessageBox.Show(String.Format("{0} から {1} までの数値を入力してください。", n(2), n(3)), "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next
        For Each n As Object() In numbers
            SettingsManager.Instance.SetValue(n(1), CInt(n(0).Text))
        Next

        ' Load compares these with numbers, so they are stored as Integer 1 or 0.
        Dim flags As Object() = {CheckBox1, "cursor", CheckBox2, "activewindow", CheckBox3, "rehandle", CheckBox4, "wtop",
            CheckBox5, "autofilename", CheckBox6, "clpcopy", CheckBox7, "showsdialog", CheckBox9, "rdialog", CheckBox10, "enpo",
            CheckBox11, "renkei", CheckBox12, "akawaku", CheckBox13, "madocon", CheckBox14, "pin", CheckBox15, "grid",
            CheckBox16, "sound", CheckBox17, "rensound", CheckBox18, "renkaku", CheckBox19, "markcomment", CheckBox20, "prtemu",
            CheckBox21, "gifw", CheckBox22, "focuscont", CheckBox23, "contrp", CheckBox24, "pinp", CheckBox25, "popup",
            CheckBox26, "renpopup", CheckBox27, "useCursorCap", CheckBox28, "clipCap", CheckBox29, "autoserver",
            CheckBox30, "hojoButton", CheckBox34, "AutoServerUrlCopy", chkHkEnable, "hk_enable"}
        For i As Integer = 0 To flags.Length - 1 Step 2
            SettingsManager.Instance.SetValue(flags(i + 1), If(flags(i).Checked, 1, 0))
        Next
        ' Load compares these four with the strings "1" and "0".
        SettingsManager.Instance.SetValue("closeTask", If(CheckBox31.Checked, "1", "0"))
        SettingsManager.Instance.SetValue("runTask", If(CheckBox32.Checked, "1", "0"))
        SettingsManager.Instance.SetValue("TweetWindow", If(CheckBox33.Checked, "1", "0"))
        SettingsManager.Instance.SetValue("AutoServerPublic", If(CheckBox35.Checked, "1", "0"))
        ' Unchecked 0, Checked 1, Indeterminate 2, as Load reads them.
        SettingsManager.Instance.SetValue("autosave", CInt(CheckBox8.CheckState))
        SettingsManager.Instance.SetValue("setmode", If(RadioButton2.Checked, 2, 1))

        ' The useCursorCap values have no default and nothing reads them yet, so they are kept as
        ' typed rather than refused while empty.
        Dim texts As Object() = {ComboBox3, "fnametemp", ComboBox4, "soundfile", TextBox2, "defaultfolder", ComboBox1, "defaulttype",
            TextBox3, "renzokufolder", ComboBox2, "renzokutype", TextBox6, "settouji", TextBox17, "AccessKey", TextBox18, "AccessToken",
            TextBox16, "useCursorCapWaitTime", ComboBox5, "useCursorCapTop", ComboBox6, "useCursorCapBottom", ComboBox7, "useCursorCapLeft",
            ComboBox8, "useCursorCapRight"}
        For i As Integer = 0 To texts.Length - 1 Step 2
            SettingsManager.Instance.SetValue(texts(i + 1), texts(i).Text)
        Next

        For Each r As Object() In HotkeyRows()
            SettingsManager.Instance.SetValue("hk_" & r(0) & "_mod", If(r(1).Checked, HotkeyManager.MOD_CONTROL, 0) Or If(r(2).Checked, HotkeyManager.MOD_ALT, 0) Or If(r(3).Checked, HotkeyManager.MOD_SHIFT, 0))
            SettingsManager.Instance.SetValue("hk_" & r(0) & "_key", If(r(4).SelectedIndex > 0, CInt([Enum].Parse(GetType(Keys), r(4).Text)), 0))
        Next
        ' The main window shows what was saved.
        MainForm.runrefresh()
        Me.Close()
    End Sub

    ''' <summary>
    ''' One row per capture mode: the hk_ key part, the Ctrl, Alt and Shift boxes and the key combo.
    ''' </summary>
    Private Function HotkeyRows() As Object()()
        Return {New Object() {"area", chkHkAreaCtrl, chkHkAreaAlt, chkHkAreaShift, cmbHkAreaKey},
                New Object() {"renarea", chkHkRenareaCtrl, chkHkRenareaAlt, chkHkRenareaShift, cmbHkRenareaKey},
                New Object() {"desk", chkHkDeskCtrl, chkHkDeskAlt, chkHkDeskShift, cmbHkDeskKey},
                New Object() {"rend", chkHkRendCtrl, chkHkRendAlt, chkHkRendShift, cmbHkRendKey}}
    End Function

    ''' <summary>
    ''' The key combos offer (なし), A to Z and F1 to F12, whose Keys values are the virtual-key
    ''' codes. A stored code that is not offered shows as (なし).
    ''' </summary>
    Private Sub LoadHotkeyControls()
        chkHkEnable.Checked = SettingsManager.Instance.GetIntValue("hk_enable") = 1
        For Each r As Object() In HotkeyRows()
            Dim m As Integer = SettingsManager.Instance.GetIntValue("hk_" & r(0) & "_mod")
            r(1).Checked = (m And HotkeyManager.MOD_CONTROL) <> 0
            r(2).Checked = (m And HotkeyManager.MOD_ALT) <> 0
            r(3).Checked = (m And HotkeyManager.MOD_SHIFT) <> 0
            r(4).Items.Add("(なし)")
            For k As Keys = Keys.A To Keys.Z : r(4).Items.Add(k.ToString()) : Next
            For k As Keys = Keys.F1 To Keys.F12 : r(4).Items.Add(k.ToString()) : Next
            r(4).SelectedIndex = Math.Max(0, r(4).Items.IndexOf(CType(SettingsManager.Instance.GetIntValue("hk_" & r(0) & "_key"), Keys).ToString()))
        Next
    End Sub

    ''' <summary>
    ''' Brings the account tab forward; アカウント設定 and TwitterPostForm call it after Show.
    ''' </summary>
    Public Sub ServerSetting()
        TabControl1.SelectedTab = TabPage7
    End Sub

    ''' <summary>
    ''' Keeps the panels and CheckBox35 enabled by the rules Load applies.
    ''' </summary>
    Private Sub EnableRules_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox16.CheckedChanged, CheckBox17.CheckedChanged, CheckBox25.CheckedChanged, CheckBox26.CheckedChanged, CheckBox29.CheckedChanged
        Panel3.Enabled = CheckBox16.Checked
        Panel4.Enabled = CheckBox17.Checked
        Panel6.Enabled = CheckBox25.Checked
        Panel5.Enabled = CheckBox26.Checked
        CheckBox35.Enabled = CheckBox29.Checked
    End Sub

    Private Sub TrackBar1_Scroll(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        TextBox13.Text = TrackBar1.Value.ToString()
    End Sub

    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        Dim v As Integer
        If Integer.TryParse(TextBox13.Text, v) AndAlso v >= TrackBar1.Minimum AndAlso v <= TrackBar1.Maximum Then TrackBar1.Value = v
    End Sub

    ''' <summary>
    ''' prtemu captures through the clipboard, where clipCap would capture each shot a second time,
    ''' so the two exclude each other. Click fires only for the user, not for Load.
    ''' </summary>
    Private Sub CheckBox20_Click(sender As Object, e As EventArgs) Handles CheckBox20.Click
        If CheckBox20.Checked Then CheckBox28.Checked = False
    End Sub

    Private Sub CheckBox28_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox28.CheckedChanged
        If CheckBox28.Checked Then CheckBox20.Checked = False
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Call New SoundService().Play(ComboBox4.Text)
    End Sub

    ''' <summary>
    ''' Creates an account. CloudAccountForm stores the AccessKey and AccessToken it gets, and
    ''' they are shown here.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        CloudAccountForm.ShowDialog()
        CloudAccountForm.Dispose()
        TextBox17.Text = SettingsManager.Instance.GetValue("AccessKey")
        TextBox18.Text = SettingsManager.Instance.GetValue("AccessToken")
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        TextBox17.Text = ""
        TextBox18.Text = ""
    End Sub

    ''' <summary>
    ''' The links open what the main window's help items open, so the addresses stay in one place.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MainForm.solsaviaクラウドのサイトへアクセスToolStripMenuItem.PerformClick()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MainForm.窓フォトとsolsaviaクラウドでできることToolStripMenuItem.PerformClick()
    End Sub

End Class
