''' <summary>
''' Drives the settings dialog the way a user would and checks what reaches SettingsManager and the
''' main window. Each test opens the dialog modally through Open, edits controls on the program's
''' thread with Ui.Run, and confirms with Button2 or cancels with Button1 or Close. Closed then
''' waits for the form to hide. Any click that raises another modal window goes through Ui.Post, so
''' the test thread stays free to find and close that window.
''' </summary>
Public Class SettingsFormTests
    ''' <summary>Opens the dialog as 設定 does (modal) and returns it once it shows.</summary>
    Private Shared Function Open() As SettingsForm
        ' ShowDialog blocks until the dialog closes, so it is posted and not run; Ui.Run would
        ' wait on it forever.
        Ui.Post(Sub() Call New SettingsForm().ShowDialog())
        Return Ui.OpenForm(Of SettingsForm)()
    End Function

    Private Shared Function Closed(ByVal f As Form) As Boolean
        ' A dialog shown with ShowDialog hides on close, so becoming invisible is the sign it is
        ' done.
        Return Ui.WaitFor(Function() Not f.Visible)
    End Function

    <Fact>
    Public Sub EachKindOfControlSurvivesSaveAndReload()
        Dim f = Open()
        Dim was As Boolean = Ui.Run(Function() f.CheckBox4.Checked)
        Ui.Run(Sub()
                   f.CheckBox4.Checked = Not was
                   f.CheckBox8.CheckState = CheckState.Checked
                   f.RadioButton2.Checked = True
                   f.ComboBox1.SelectedItem = "BMP形式"
                   f.TextBox13.Text = "42"
                   f.chkHkEnable.Checked = True
                   f.chkHkDeskCtrl.Checked = True
                   f.chkHkDeskShift.Checked = True
                   f.cmbHkDeskKey.SelectedItem = "F9"
                   f.Button2.PerformClick()
               End Sub)
        Assert.True(Closed(f))
        Dim s = SettingsManager.Instance
        ' Each control maps to one key: the toggled box is stored as 0 or 1 and RadioButton2 as 2.
        ' Ctrl plus Shift gives 6, which is MOD_CONTROL 2 plus MOD_SHIFT 4, and F9 gives its
        ' virtual-key code 120.
        Assert.Equal(New Object() {If(was, 0, 1), 1, 2, 42, "BMP形式", 6, 120},
                     {"wtop", "autosave", "setmode", "jpgquality", "defaulttype", "hk_desk_mod", "hk_desk_key"}.Select(Function(k) s.GetValue(k)))
        ' The main window shows what was saved.
        Assert.Equal(Not was, Ui.Run(Function() Ui.Main.TopMost))
        ' The third state, the one-shot autosave 2, loads as Indeterminate.
        s.SetValue("autosave", 2)
        Dim g = Open()
        ' TrackBar1 is expected to read 42, the value typed into TextBox13, and the Alt box stays
        ' unchecked.
        Assert.Equal(String.Join(",", Not was, "Indeterminate,True,BMP形式,42,42,True,True,False,True,F9"),
                     Ui.Run(Function() String.Join(",", g.CheckBox4.Checked, g.CheckBox8.CheckState, g.RadioButton2.Checked, g.ComboBox1.Text,
                        g.TextBox13.Text, g.TrackBar1.Value, g.chkHkEnable.Checked, g.chkHkDeskCtrl.Checked, g.chkHkDeskAlt.Checked, g.chkHkDeskShift.Checked, g.cmbHkDeskKey.Text)))
        Ui.Run(Sub() g.Close())
    End Sub

    <Fact>
    Public Sub InvalidNumberIsRefusedOnItsTabAndCancelKeepsTheStore()
        Dim f = Open()
        Dim was = SettingsManager.Instance.GetValue("renzokukankaku")
        ' The bad value makes Button2 show a modal message box, so the click is posted and
        ' TakeMessage closes the box.
        Ui.Post(Sub()
                    f.TextBox4.Text = "abc"
                    f.Button2.PerformClick()
                End Sub)
        Ui.TakeMessage()
        ' After refusing the value, the dialog has switched to the tab that holds TextBox4.
        Assert.Equal("TabPage3", Ui.Run(Function() f.TabControl1.SelectedTab.Name))
        Ui.Run(Sub() f.Button1.PerformClick())
        Assert.True(Closed(f))
        Assert.Equal(was, SettingsManager.Instance.GetValue("renzokukankaku"))
    End Sub

    <Fact>
    Public Sub CancelledFolderBrowserKeepsTheTypedFolder()
        Dim f = Open()
        Ui.Run(Sub()
                   f.TabControl1.SelectedTab = f.TabPage2
                   ' A folder picked earlier, then a folder typed by hand.
                   f.FolderBrowserDialog1.SelectedPath = Path.GetTempPath()
                   f.TextBox2.Text = "/typed/"
               End Sub)
        Ui.Post(Sub() f.Button3.PerformClick())
        Dim d As Form = Nothing
        Assert.True(Ui.WaitFor(Function()
                                   ' The folder picker is found by its type name because the test
                                   ' has no reference to it.
                                   d = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                                   Return d IsNot Nothing
                               End Function))
        ' Closing the picker without choosing is a cancel.
        Ui.Run(Sub() d.Close())
        Assert.True(Closed(d))
        Assert.Equal("/typed/", Ui.Run(Function() f.TextBox2.Text))
        Ui.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub EnableRulesFollowTheirCheckBoxes()
        Dim f = Open()
        Dim seen = Function() Ui.Run(Function() String.Join(",", f.Panel3.Enabled, f.CheckBox35.Enabled, f.Panel5.Enabled, f.Panel6.Enabled))
        Ui.Run(Sub()
                   f.CheckBox16.Checked = False
                   f.CheckBox29.Checked = True
                   f.CheckBox25.Checked = True
                   f.CheckBox26.Checked = False
               End Sub)
        Assert.Equal("False,True,False,True", seen())
        Ui.Run(Sub()
                   f.CheckBox16.Checked = True
                   f.CheckBox29.Checked = False
                   f.CheckBox26.Checked = True
               End Sub)
        Assert.Equal("True,False,True,True", seen())
        Ui.Run(Sub()
                   f.CheckBox25.Checked = False
                   f.CheckBox20.Checked = True
                   f.CheckBox28.Checked = True
               End Sub)
        ' CheckBox20 is expected to read False even though it was just checked, with CheckBox28
        ' checked in the same step.
        Assert.Equal("True,False,False,False,False", seen() & "," & Ui.Run(Function() f.CheckBox20.Checked))
        Ui.Run(Sub() f.Close())
    End Sub
End Class
