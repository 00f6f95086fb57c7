Partial Public Class settingwindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled from the waittime key on load and given a white background there. WithEvents lets a
    ''' method declared with Handles on any of these controls receive its events, and Friend makes
    ''' each control reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Takes the defaultfolder value as text. ComboBox1 below takes defaulttype by item selection,
    ''' so the stored value must equal one of its list items to show.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' TextBox3, TextBox4 and TextBox5 take renzokufolder, renzokukankaku and renzokukaisu as text,
    ''' while ComboBox2 takes renzokutype by item selection.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CheckBox5 holds autofilename and decides whether Panel2 is enabled on load. It is the one
    ''' checkbox given a white background.
    ''' </summary>
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox7 holds showsdialog. It is the only control here whose Enabled state depends on two
    ''' other checkboxes: CheckBox6, which holds clpcopy, and CheckBox8, which holds autosave.
    ''' </summary>
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBox8 is the one checkbox loaded into three states rather than two.
    ''' </summary>
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TextBox7 shows renban padded to six digits, and TextBox6 shows settouji as stored.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' TextBox8 to TextBox11 take movex, movey, movew and moveh in that order, which runs opposite
    ''' to the order they are declared here.
    ''' </summary>
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Both radio buttons take their state from the single setmode key.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TrackBar1 and TextBox13 both show jpgquality, and TextBox14 shows renwaittime.
    ''' </summary>
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ComboBox4 takes soundfile through Text, and TextBox12 takes rensoundif. CheckBox16 and
    ''' CheckBox17 decide whether Panel3 and Panel4 are enabled.
    ''' </summary>
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ComboBox5 to ComboBox8 take the top, bottom, left and right values for useCursorCap in that
    ''' order, each through Text. TextBox16 takes the matching wait time.
    ''' </summary>
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TabPage5 is held as a field so the load code can remove this exact page from TabControl1 by
    ''' reference.
    ''' </summary>
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox28 As CheckBox
    ''' <summary>
    ''' TextBox18 gets AccessToken and TextBox17 gets AccessKey. Both are given a white background
    ''' on load.
    ''' </summary>
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents CheckBox29 As CheckBox
    Friend WithEvents CheckBox30 As CheckBox
    Friend WithEvents CheckBox31 As CheckBox
    ''' <summary>
    ''' TextBox19 shows fnameCount padded to six digits, the same way TextBox7 shows renban.
    ''' </summary>
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents CheckBox32 As CheckBox
    Friend WithEvents CheckBox33 As CheckBox
    Friend WithEvents CheckBox34 As CheckBox
    ''' <summary>
    ''' CheckBox35 holds AutoServerPublic. On load it is enabled or disabled from CheckBox29, which
    ''' holds autoserver.
    ''' </summary>
    Friend WithEvents CheckBox35 As CheckBox

    ''' <summary>
    ''' Copies every stored preference into its control, then enables or disables the dependent
    ''' controls. The enable checks come after all values are loaded because they read the checkbox
    ''' states set here. Values other than those tested below leave a control in its designer state.
    ''' </summary>
    Private Sub settingwindow_Load(sender As Object, e As EventArgs)
        ' The icon is taken from the project resources each time the dialog loads.
        Me.Icon = My.Resources.madoico
        ' The page is taken off the tab strip each time the dialog loads. Its controls remain
        ' fields of the form, so the lines below still fill them.
        TabControl1.TabPages.Remove(TabPage5)
        ' An explicit BackColor overrides the gray that WinForms gives a ReadOnly TextBox, so
        ' these boxes stay white.
        TextBox11.BackColor = Color.White
        TextBox10.BackColor = Color.White
        TextBox9.BackColor = Color.White
        TextBox8.BackColor = Color.White
        ' Setting BackColor on a CheckBox paints the area behind its box and caption, so this
        ' checkbox also shows white.
        CheckBox5.BackColor = Color.White

        TextBox2.BackColor = Color.White
        TextBox7.BackColor = Color.White
        TextBox6.BackColor = Color.White
        TextBox5.BackColor = Color.White
        TextBox4.BackColor = Color.White
        TextBox1.BackColor = Color.White

        TextBox17.BackColor = Color.White
        TextBox18.BackColor = Color.White

        ComboBox3.BackColor = Color.White

        ' The stored waittime text goes into the box as it is, with no range or number check.
        TextBox1.Text = setload("waittime")
        ' Each flag changes its checkbox only when the stored value is exactly 0 or 1. An empty or
        ' other value leaves the box as designed. Some keys are compared with the number and
        ' others with the string.
        If setload("cursor") = 1 Then
            CheckBox1.Checked = True
        End If
        If setload("cursor") = 0 Then
            CheckBox1.Checked = False
        End If
        If setload("activewindow") = 1 Then
            CheckBox2.Checked = True
        End If
        If setload("activewindow") = 0 Then
            CheckBox2.Checked = False
        End If
        If setload("rehandle") = 1 Then
            CheckBox3.Checked = True
        End If
        If setload("rehandle") = 0 Then
            CheckBox3.Checked = False
        End If
        If setload("wtop") = 1 Then
            CheckBox4.Checked = True
        End If
        If setload("wtop") = 0 Then
            CheckBox4.Checked = False
        End If
        If setload("autofilename") = 1 Then
            CheckBox5.Checked = True
        End If
        If setload("autofilename") = 0 Then
            CheckBox5.Checked = False
        End If
        If setload("clpcopy") = 1 Then
            CheckBox6.Checked = True
        End If

        If setload("clpcopy") = 0 Then
            CheckBox6.Checked = False
        End If
        If setload("showsdialog") = 1 Then
            CheckBox7.Checked = True
        End If
        If setload("showsdialog") = 0 Then
            CheckBox7.Checked = False
        End If
        If setload("rdialog") = 1 Then
            CheckBox9.Checked = True
        End If
        If setload("rdialog") = 0 Then
            CheckBox9.Checked = False
        End If

        If setload("enpo") = 1 Then
            CheckBox10.Checked = True
        End If

        If setload("enpo") = 0 Then
            CheckBox10.Checked = False
        End If
        ' autosave has three states: 0 is unchecked, 1 is checked and 2 is indeterminate. An
        ' indeterminate box still reports Checked = True, so later tests of CheckBox8.Checked
        ' treat 1 and 2 alike.
        If setload("autosave") = 0 Then
            CheckBox8.Checked = False
        End If
        If setload("autosave") = 1 Then
            ' For autosave 1, Checked and CheckState both end at Checked. Setting Checked to True
            ' alone already moves CheckState to Checked.
            CheckBox8.Checked = True
            CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        End If

        If setload("autosave") = 2 Then
            ' Order matters here. Assigning Checked = True sets CheckState to Checked, so the
            ' Indeterminate assignment has to come after it, or the box would end up plainly
            ' checked.
            CheckBox8.Checked = True
            CheckBox8.CheckState = System.Windows.Forms.CheckState.Indeterminate
        End If
        If setload("renkei") = 0 Then
            CheckBox11.Checked = False
        End If
        If setload("renkei") = 1 Then
            CheckBox11.Checked = True
        End If
        If setload("akawaku") = 0 Then
            CheckBox12.Checked = False
        End If
        If setload("akawaku") = 1 Then
            CheckBox12.Checked = True
        End If

        If setload("madocon") = 0 Then
            CheckBox13.Checked = False
        End If
        If setload("madocon") = 1 Then
            CheckBox13.Checked = True
        End If
        If setload("pin") = 0 Then
            CheckBox14.Checked = False
        End If
        If setload("pin") = 1 Then
            CheckBox14.Checked = True
        End If

        If setload("grid") = 0 Then
            CheckBox15.Checked = False
        End If
        If setload("grid") = 1 Then
            CheckBox15.Checked = True
        End If
        If setload("sound") = 0 Then
            CheckBox16.Checked = False
        End If
        If setload("sound") = 1 Then
            CheckBox16.Checked = True
        End If
        If setload("rensound") = 0 Then
            CheckBox17.Checked = False
        End If
        If setload("rensound") = 1 Then
            CheckBox17.Checked = True
        End If

        If setload("renkaku") = 0 Then
            CheckBox18.Checked = False
        End If
        If setload("renkaku") = 1 Then
            CheckBox18.Checked = True
        End If
        ' setmode picks one of two radio buttons, 1 or 2. Any other value keeps whichever button
        ' the designer checked.
        If setload("setmode") = 1 Then
            ' When AutoCheck is on, checking a RadioButton unchecks the other radio buttons in the
            ' same container. Only one of the two is left checked after either branch runs.
            RadioButton1.Checked = True
        End If

        If setload("setmode") = "2" Then
            RadioButton2.Checked = True
        End If

        If setload("markcomment") = "1" Then
            CheckBox19.Checked = True
        End If

        If setload("markcomment") = "0" Then
            CheckBox19.Checked = False
        End If
        If setload("prtemu") = "1" Then
            CheckBox20.Checked = True
        End If
        If setload("prtemu") = "0" Then
            CheckBox20.Checked = False
        End If
        If setload("gifw") = "1" Then
            CheckBox21.Checked = True
        End If
        If setload("gifw") = "0" Then
            CheckBox21.Checked = False
        End If

        If setload("focuscont") = "1" Then
            CheckBox22.Checked = True
        End If
        If setload("focuscont") = "0" Then
            CheckBox22.Checked = False
        End If
        If setload("contrp") = "1" Then
            CheckBox23.Checked = True
        End If
        If setload("contrp") = "0" Then
            CheckBox23.Checked = False
        End If

        If setload("pinp") = "1" Then
            CheckBox24.Checked = True
        End If
        If setload("pinp") = "0" Then
            CheckBox24.Checked = False
        End If
        If setload("popup") = "1" Then
            CheckBox25.Checked = True
        End If
        If setload("popup") = "0" Then
            CheckBox25.Checked = False
        End If
        If setload("renpopup") = "1" Then
            CheckBox26.Checked = True
        End If
        If setload("renpopup") = "0" Then
            CheckBox26.Checked = False
        End If
        ' useCursorCap is the flag for the four margin combo boxes and the wait time box that are
        ' filled further down.
        If setload("useCursorCap") = "1" Then
            CheckBox27.Checked = True
        End If
        If setload("useCursorCap") = "0" Then
            CheckBox27.Checked = False
        End If
        If setload("clipCap") = "1" Then
            CheckBox28.Checked = True
        End If
        If setload("clipCap") = "0" Then
            CheckBox28.Checked = False
        End If
        ' autoserver is loaded here, before the CheckBox35 enable test further down that reads
        ' CheckBox29.
        If setload("autoserver") = "1" Then
            CheckBox29.Checked = True
        End If
        If setload("autoserver") = "0" Then
            CheckBox29.Checked = False
        End If
        If setload("hojoButton") = "1" Then
            CheckBox30.Checked = True
        End If
        If setload("hojoButton") = "0" Then
            CheckBox30.Checked = False
        End If
        If setload("closeTask") = "1" Then
            CheckBox31.Checked = True
        End If
        If setload("closeTask") = "0" Then
            CheckBox31.Checked = False
        End If
        If setload("runTask") = "1" Then
            CheckBox32.Checked = True
        End If
        If setload("runTask") = "0" Then
            CheckBox32.Checked = False
        End If
        If setload("TweetWindow") = "1" Then
            CheckBox33.Checked = True
        End If
        If setload("TweetWindow") = "0" Then
            CheckBox33.Checked = False
        End If
        If setload("AutoServerUrlCopy") = "1" Then
            CheckBox34.Checked = True
        End If
        If setload("AutoServerUrlCopy") = "0" Then
            CheckBox34.Checked = False
        End If
        If setload("AutoServerPublic") = "1" Then
            CheckBox35.Checked = True
        End If
        If setload("AutoServerPublic") = "0" Then
            CheckBox35.Checked = False
        End If

        ' In an editable combo box, a Text assignment shows the stored string even when it is not
        ' one of the list items. SelectedItem would not show it.
        ComboBox3.Text = setload("fnametemp")
        ComboBox4.Text = setload("soundfile")

        TextBox2.Text = setload("defaultfolder")

        ' SelectedItem only selects an entry that is already in the list. ComboBox3 and ComboBox4
        ' are given their value through Text instead.
        ComboBox1.SelectedItem = setload("defaulttype")

        TextBox3.Text = setload("renzokufolder")
        ' renzokutype follows the same rule as defaulttype: the stored string must equal an item
        ' in ComboBox2's list to become the selection.
        ComboBox2.SelectedItem = setload("renzokutype")
        ' The interval and count are shown as stored text and are not parsed here.
        TextBox4.Text = setload("renzokukankaku")
        TextBox5.Text = setload("renzokukaisu")
        ' CheckBox7 ends up enabled only when CheckBox6 is checked and CheckBox8 is not. Because
        ' CheckBox8 counts as checked when indeterminate, autosave 1 and 2 both disable it. This
        ' relies on both boxes being loaded above.
        If CheckBox6.Checked = False Then
            CheckBox7.Enabled = False
        End If
        If CheckBox6.Checked = True Then
            CheckBox7.Enabled = True
        End If
        ' Example: clpcopy 1 and autosave 2 leave CheckBox6 checked and CheckBox8 indeterminate.
        ' The line above enables CheckBox7, then this nested test disables it again. With autosave
        ' 0, CheckBox7 stays enabled.
        If CheckBox6.Checked = True Then
            If CheckBox8.Checked = True Then
                CheckBox7.Enabled = False
            End If
            If CheckBox8.Checked = False Then
                CheckBox7.Enabled = True
            End If
        End If
        ' CheckBox35 can only be changed while CheckBox29 is checked.
        If CheckBox29.Checked = False Then
            CheckBox35.Enabled = False
        End If
        If CheckBox29.Checked = True Then
            CheckBox35.Enabled = True
        End If

        ' settouji is shown as stored, while the two counters below go through setintload and are
        ' formatted.
        TextBox6.Text = setload("settouji")
        ' D6 pads to six digits: 42 becomes "000042". Values over six digits are shown in full, so
        ' 1234567 stays "1234567".
        TextBox7.Text = String.Format("{0:D6}", setintload("renban"))
        ' The four move values fill the boxes given a white background at the top of this method.
        TextBox8.Text = setload("movex")
        TextBox9.Text = setload("movey")
        TextBox10.Text = setload("movew")
        TextBox11.Text = setload("moveh")
        TextBox12.Text = setload("rensoundif")
        TextBox15.Text = setload("renpopupif")
        TextBox16.Text = setload("useCursorCapWaitTime")
        ' fnameCount uses the same six-digit padding, so 7 shows as "000007" and 1234567 stays
        ' whole.
        TextBox19.Text = String.Format("{0:D6}", setintload("fnameCount"))
        ' TrackBar.Value throws ArgumentOutOfRangeException for a value outside Minimum..Maximum.
        ' If that happens, TextBox13 and every line after it are left unset. The text box gets the
        ' same stored value so the two show one number.
        TrackBar1.Value = setload("jpgquality")
        TextBox13.Text = setload("jpgquality")
        TextBox14.Text = setload("renwaittime")
        ' AccessKey and AccessToken go into their boxes as plain text, like the other string
        ' settings.
        TextBox17.Text = setload("AccessKey")
        TextBox18.Text = setload("AccessToken")

        ' The four useCursorCap margins are set through Text. In an editable combo box, a stored
        ' value that is not in the list still appears.
        ComboBox5.Text = setload("useCursorCapTop")
        ComboBox6.Text = setload("useCursorCapBottom")
        ComboBox7.Text = setload("useCursorCapLeft")
        ComboBox8.Text = setload("useCursorCapRight")
        ' Disabling a Panel also disables every control inside it. Each panel follows the checkbox
        ' for its option: CheckBox2 drives Panel1, CheckBox5 Panel2, CheckBox16 Panel3, CheckBox17
        ' Panel4, CheckBox25 Panel6 and CheckBox26 Panel5.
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
        ' Each panel is set in both directions, so the Enabled value from the designer is replaced
        ' on every load.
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

End Class
