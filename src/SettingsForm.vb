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
        FolderBrowserDialog1.ShowDialog()
        ' An empty SelectedPath means no folder has been picked, so the box keeps its current
        ' text.
        If FolderBrowserDialog1.SelectedPath <> "" Then
            ' Appends "\" to the chosen path: "D:\Shots" becomes "D:\Shots\", and a drive root
            ' "C:\" becomes "C:\\".
            TextBox2.Text = FolderBrowserDialog1.SelectedPath & "\"
        End If
    End Sub

End Class
