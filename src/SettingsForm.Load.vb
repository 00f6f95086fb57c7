' Fills the settings dialog from the stored values when it first loads, then enables or disables
' dependent controls to match them. SettingsForm_Load applies the theme and icon, hides a tab,
' loads the hotkey controls, forces a white background on several inputs, and reads each key from
' SettingsManager.Instance. The order matters: every control's value is loaded before any enable
' rule reads it, so those rules reflect the stored settings and not the designer defaults.
' FindTabPage walks up a control's parent chain to the tab page that contains it.
Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach to these controls' events; the Load
    ''' handler below only assigns their values and Enabled states.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox

    Private Sub SettingsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The theme is applied first so that the explicit BackColor assignments further down run
        ' after it and win for those controls.
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico

        '未実装・隠蔽項目
        'お知らせタブを非表示にする
        TabControl1.TabPages.Remove(TabPage5)

        ' Load hotkey controls
        LoadHotkeyControls()

        ' These white backgrounds are set after UITheme.Apply so they take precedence over
        ' anything Apply assigned to the same property on these text boxes and ComboBox3.
        TextBox11.BackColor = Color.White
        TextBox10.BackColor = Color.White
        TextBox9.BackColor = Color.White
        TextBox8.BackColor = Color.White
        ' With UseVisualStyleBackColor on, this checkbox draws its background with the system
        ' visual style instead of a fixed BackColor.
        CheckBox5.UseVisualStyleBackColor = True
        TextBox2.BackColor = Color.White
        TextBox7.BackColor = Color.White
        TextBox6.BackColor = Color.White
        TextBox5.BackColor = Color.White
        TextBox4.BackColor = Color.White
        TextBox1.BackColor = Color.White
        TextBox17.BackColor = Color.White
        TextBox18.BackColor = Color.White
        ComboBox3.BackColor = Color.White

        ' The stored string goes into the text box unchanged, with no parsing or range check here.
        TextBox1.Text = SettingsManager.Instance.GetValue("waittime")
        ' Each flag is tested twice: a value of 1 checks the box and 0 clears it. Any other value,
        ' such as 2 or an empty setting, matches neither branch, so the box keeps the state it was
        ' given in the designer.
        If SettingsManager.Instance.GetValue("cursor") = 1 Then
            CheckBox1.Checked = True
        End If

        If SettingsManager.Instance.GetValue("cursor") = 0 Then
            CheckBox1.Checked = False
        End If

        If SettingsManager.Instance.GetValue("activewindow") = 1 Then
            CheckBox2.Checked = True
        End If

        If SettingsManager.Instance.GetValue("activewindow") = 0 Then
            CheckBox2.Checked = False
        End If

        If SettingsManager.Instance.GetValue("rehandle") = 1 Then
            CheckBox3.Checked = True
        End If

        If SettingsManager.Instance.GetValue("rehandle") = 0 Then
            CheckBox3.Checked = False
        End If

        If SettingsManager.Instance.GetValue("wtop") = 1 Then
            CheckBox4.Checked = True
        End If

        If SettingsManager.Instance.GetValue("wtop") = 0 Then
            CheckBox4.Checked = False
        End If

        If SettingsManager.Instance.GetValue("autofilename") = 1 Then
            CheckBox5.Checked = True
        End If

        If SettingsManager.Instance.GetValue("autofilename") = 0 Then
            CheckBox5.Checked = False
        End If

        ' clpcopy and most of the keys below are read through GetIntValue, while the earlier ones
        ' go through GetValue; the 1/0 rule is the same either way.
        If SettingsManager.Instance.GetIntValue("clpcopy") = 1 Then
            CheckBox6.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("clpcopy") = 0 Then
            CheckBox6.Checked = False
        End If

        If SettingsManager.Instance.GetValue("showsdialog") = 1 Then
            CheckBox7.Checked = True
        End If

        If SettingsManager.Instance.GetValue("showsdialog") = 0 Then
            CheckBox7.Checked = False
        End If

        If SettingsManager.Instance.GetValue("rdialog") = 1 Then
            CheckBox9.Checked = True
        End If

        If SettingsManager.Instance.GetValue("rdialog") = 0 Then
            CheckBox9.Checked = False
        End If

        If SettingsManager.Instance.GetValue("enpo") = 1 Then
            CheckBox10.Checked = True
        End If

        If SettingsManager.Instance.GetValue("enpo") = 0 Then
            CheckBox10.Checked = False
        End If

        ' autosave has three states. 0 clears CheckBox8, 1 shows a plain check, and 2 shows the
        ' indeterminate mark; any other number leaves the designer state.
        If SettingsManager.Instance.GetIntValue("autosave") = 0 Then
            CheckBox8.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("autosave") = 1 Then
            CheckBox8.Checked = True
            CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        End If

        If SettingsManager.Instance.GetIntValue("autosave") = 2 Then
            ' Checked is set before CheckState; an Indeterminate checkbox still reports Checked as
            ' True, so the CheckBox7 rule below treats autosave 2 the same as 1.
            CheckBox8.Checked = True
            CheckBox8.CheckState = System.Windows.Forms.CheckState.Indeterminate
        End If

        If SettingsManager.Instance.GetValue("renkei") = 0 Then
            CheckBox11.Checked = False
        End If
        If SettingsManager.Instance.GetValue("renkei") = 1 Then
            CheckBox11.Checked = True
        End If

        If SettingsManager.Instance.GetValue("akawaku") = 0 Then
            CheckBox12.Checked = False
        End If
        If SettingsManager.Instance.GetValue("akawaku") = 1 Then
            CheckBox12.Checked = True
        End If
        If SettingsManager.Instance.GetValue("madocon") = 0 Then
            CheckBox13.Checked = False
        End If
        If SettingsManager.Instance.GetValue("madocon") = 1 Then
            CheckBox13.Checked = True
        End If


        If SettingsManager.Instance.GetValue("pin") = 0 Then
            CheckBox14.Checked = False
        End If

        If SettingsManager.Instance.GetValue("pin") = 1 Then
            CheckBox14.Checked = True
        End If

        If SettingsManager.Instance.GetValue("grid") = 0 Then
            CheckBox15.Checked = False
        End If

        If SettingsManager.Instance.GetValue("grid") = 1 Then
            CheckBox15.Checked = True
        End If

        If SettingsManager.Instance.GetValue("sound") = 0 Then
            CheckBox16.Checked = False
        End If

        If SettingsManager.Instance.GetValue("sound") = 1 Then
            CheckBox16.Checked = True
        End If

        If SettingsManager.Instance.GetValue("rensound") = 0 Then
            CheckBox17.Checked = False
        End If

        If SettingsManager.Instance.GetValue("rensound") = 1 Then
            CheckBox17.Checked = True
        End If

        If SettingsManager.Instance.GetValue("renkaku") = 0 Then
            CheckBox18.Checked = False
        End If

        If SettingsManager.Instance.GetValue("renkaku") = 1 Then
            CheckBox18.Checked = True
        End If

        ' setmode picks one of two radio buttons: 1 selects RadioButton1 and 2 selects
        ' RadioButton2. No branch clears a button, so for any other value the designer's selection
        ' stays.
        If SettingsManager.Instance.GetIntValue("setmode") = 1 Then
            RadioButton1.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("setmode") = 2 Then
            RadioButton2.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("markcomment") = 1 Then
            CheckBox19.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("markcomment") = 0 Then
            CheckBox19.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("prtemu") = 1 Then
            CheckBox20.Checked = True
        End If
        If SettingsManager.Instance.GetIntValue("prtemu") = 0 Then
            CheckBox20.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("gifw") = 1 Then
            CheckBox21.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("gifw") = 0 Then
            CheckBox21.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("focuscont") = 1 Then
            CheckBox22.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("focuscont") = 0 Then
            CheckBox22.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("contrp") = 1 Then
            CheckBox23.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("contrp") = 0 Then
            CheckBox23.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("pinp") = 1 Then
            CheckBox24.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("pinp") = 0 Then
            CheckBox24.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("popup") = 1 Then
            CheckBox25.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("popup") = 0 Then
            CheckBox25.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("renpopup") = 1 Then
            CheckBox26.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("renpopup") = 0 Then
            CheckBox26.Checked = False
        End If


        If SettingsManager.Instance.GetIntValue("useCursorCap") = 1 Then
            CheckBox27.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("useCursorCap") = 0 Then
            CheckBox27.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("clipCap") = 1 Then
            CheckBox28.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("clipCap") = 0 Then
            CheckBox28.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("autoserver") = 1 Then
            CheckBox29.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("autoserver") = 0 Then
            CheckBox29.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("hojoButton") = 1 Then
            CheckBox30.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("hojoButton") = 0 Then
            CheckBox30.Checked = False
        End If

        ' closeTask and the other keys compared with "1" or "0" are matched as text, so only
        ' exactly those strings take effect; for example, "01" or " 1" leaves the box at its
        ' designer state.
        If SettingsManager.Instance.GetValue("closeTask") = "1" Then
            CheckBox31.Checked = True
        End If

        If SettingsManager.Instance.GetValue("closeTask") = "0" Then
            CheckBox31.Checked = False
        End If

        If SettingsManager.Instance.GetValue("runTask") = "1" Then
            CheckBox32.Checked = True
        End If

        If SettingsManager.Instance.GetValue("runTask") = "0" Then
            CheckBox32.Checked = False
        End If

        If SettingsManager.Instance.GetValue("TweetWindow") = "1" Then
            CheckBox33.Checked = True
        End If

        If SettingsManager.Instance.GetValue("TweetWindow") = "0" Then
            CheckBox33.Checked = False
        End If

        If SettingsManager.Instance.GetIntValue("AutoServerUrlCopy") = 1 Then
            CheckBox34.Checked = True
        End If

        If SettingsManager.Instance.GetIntValue("AutoServerUrlCopy") = 0 Then
            CheckBox34.Checked = False
        End If

        If SettingsManager.Instance.GetValue("AutoServerPublic") = "1" Then
            CheckBox35.Checked = True
        End If

        If SettingsManager.Instance.GetValue("AutoServerPublic") = "0" Then
            CheckBox35.Checked = False
        End If

        ' The file-name template and sound file are assigned through Text, which shows the stored
        ' string directly in the combo box.
        ComboBox3.Text = SettingsManager.Instance.GetValue("fnametemp")
        ComboBox4.Text = SettingsManager.Instance.GetValue("soundfile")
        TextBox2.Text = SettingsManager.Instance.GetValue("defaultfolder")
        ' The default and continuous-capture types are chosen through SelectedItem, so the stored
        ' value has to equal one of the combo box's list entries to show as selected.
        ComboBox1.SelectedItem = SettingsManager.Instance.GetValue("defaulttype")
        TextBox3.Text = SettingsManager.Instance.GetValue("renzokufolder")
        ComboBox2.SelectedItem = SettingsManager.Instance.GetValue("renzokutype")
        TextBox4.Text = SettingsManager.Instance.GetValue("renzokukankaku")
        TextBox5.Text = SettingsManager.Instance.GetValue("renzokukaisu")

        ' Net rule: CheckBox7 is enabled only when CheckBox6 is checked and CheckBox8 is not. The
        ' third block runs last and overrides the second whenever CheckBox6 is checked. For example,
        ' clpcopy 1 with autosave 0 enables it, and clpcopy 1 with autosave 2 disables it.
        If CheckBox6.Checked = False Then
            CheckBox7.Enabled = False
        End If

        If CheckBox6.Checked = True Then
            CheckBox7.Enabled = True
        End If

        If CheckBox6.Checked = True Then
            If CheckBox8.Checked = True Then
                CheckBox7.Enabled = False
            End If

            If CheckBox8.Checked = False Then
                CheckBox7.Enabled = True
            End If
        End If

        ' CheckBox35 (AutoServerPublic) can be changed only while CheckBox29 (autoserver) is
        ' checked. Its Checked value was already loaded above, so a disabled box still shows the
        ' stored state.
        If CheckBox29.Checked = False Then
            CheckBox35.Enabled = False
        End If

        If CheckBox29.Checked = True Then
            CheckBox35.Enabled = True
        End If
        ' These assignments come after the enable rules because they only fill text fields; no
        ' enable rule below reads them.
        TextBox6.Text = SettingsManager.Instance.GetValue("settouji")
        ' D6 pads the integer with leading zeros to at least six digits: 42 becomes "000042".
        ' Longer numbers are not cut, so 1234567 stays "1234567", and -42 becomes "-000042".
        TextBox7.Text = String.Format("{0:D6}", SettingsManager.Instance.GetIntValue("renban"))
        TextBox8.Text = SettingsManager.Instance.GetValue("movex")
        TextBox9.Text = SettingsManager.Instance.GetValue("movey")
        TextBox10.Text = SettingsManager.Instance.GetValue("movew")
        TextBox11.Text = SettingsManager.Instance.GetValue("moveh")
        TextBox12.Text = SettingsManager.Instance.GetValue("rensoundif")
        TextBox15.Text = SettingsManager.Instance.GetValue("renpopupif")
        TextBox16.Text = SettingsManager.Instance.GetValue("useCursorCapWaitTime")
        ' fnameCount uses the same six-digit zero padding as renban above; for example, 7 becomes
        ' "000007".
        TextBox19.Text = String.Format("{0:D6}", SettingsManager.Instance.GetIntValue("fnameCount"))
        ' The setter converts the stored jpgquality string to the TrackBar's integer Value. The
        ' result must lie between the TrackBar's Minimum and Maximum, or the setter throws
        ' ArgumentOutOfRangeException.
        TrackBar1.Value = SettingsManager.Instance.GetValue("jpgquality")
        ' The same jpgquality value is also shown as text, so the slider and the text box start
        ' out equal.
        TextBox13.Text = SettingsManager.Instance.GetValue("jpgquality")
        TextBox14.Text = SettingsManager.Instance.GetValue("renwaittime")
        ' AccessKey and AccessToken are put into the text boxes exactly as stored.
        TextBox17.Text = SettingsManager.Instance.GetValue("AccessKey")
        TextBox18.Text = SettingsManager.Instance.GetValue("AccessToken")
        ' The four useCursorCap edge values are set through Text, like ComboBox3 and ComboBox4
        ' above.
        ComboBox5.Text = SettingsManager.Instance.GetValue("useCursorCapTop")
        ComboBox6.Text = SettingsManager.Instance.GetValue("useCursorCapBottom")
        ComboBox7.Text = SettingsManager.Instance.GetValue("useCursorCapLeft")
        ComboBox8.Text = SettingsManager.Instance.GetValue("useCursorCapRight")

        ' Each panel follows one checkbox: Panel1 follows CheckBox2, Panel2 CheckBox5, Panel3
        ' CheckBox16, Panel4 CheckBox17, Panel6 CheckBox25 and Panel5 CheckBox26. Disabling a
        ' panel also disables every control inside it, while their loaded values stay as they are.
        If CheckBox2.Checked = True Then
            Panel1.Enabled = True
        End If

        If CheckBox2.Checked = False Then
            Panel1.Enabled = False
        End If

        If CheckBox5.Checked = True Then
            Panel2.Enabled = True
        End If

        If CheckBox5.Checked = False Then
            Panel2.Enabled = False
        End If

        If CheckBox16.Checked = True Then
            Panel3.Enabled = True
        End If

        If CheckBox16.Checked = False Then
            Panel3.Enabled = False
        End If

        If CheckBox17.Checked = True Then
            Panel4.Enabled = True
        End If

        If CheckBox17.Checked = False Then
            Panel4.Enabled = False
        End If

        If CheckBox25.Checked = True Then
            Panel6.Enabled = True
        End If

        If CheckBox25.Checked = False Then
            Panel6.Enabled = False
        End If

        If CheckBox26.Checked = True Then
            Panel5.Enabled = True
        End If

        If CheckBox26.Checked = False Then
            Panel5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The search starts at ctrl.Parent, so a TabPage passed in as ctrl is not returned itself. The
    ''' loop stops at the nearest TabPage ancestor. For example, a TextBox inside a Panel on a
    ''' TabPage yields that TabPage. A control with no TabPage above it yields Nothing. ctrl itself
    ''' must not be Nothing, because ctrl.Parent is read unguarded.
    ''' </summary>
    Private Function FindTabPage(ByVal ctrl As Control) As TabPage
        Dim parent As Control = ctrl.Parent
        While parent IsNot Nothing
            If TypeOf parent Is TabPage Then
                Return CType(parent, TabPage)
            End If
            ' Moving to the next parent ends the loop at the top-level form, whose Parent is
            ' Nothing.
            parent = parent.Parent
        End While
        Return Nothing
    End Function
End Class
