''' <summary>
''' Dialog that clears one of the thirty favourite size and position slots, numbered 0 to 29. Each
''' slot is stored under the keys favsizeNWidth and favsizeNdetail, so the combo items and these
''' keys must stay in step.
''' </summary>
Public Class FavoriteDeleteForm

    ''' <summary>
    ''' Clears the chosen slot. The Width is set to 0 and the detail to "-", and nothing else about
    ''' the slot is written here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Equality test, not prefix match, so "登録先1" never catches "登録先10" to "登録先19". At most one
        ' branch runs per click. If nothing is selected, Text is empty, no branch runs, and no
        ' message is shown.
        If ComboBox1.Text = "登録先0" Then
            ' The key index must equal the number in the item text, for example item "登録先7" pairs
            ' with "favsize7Width" and "favsize7detail". A mismatch would clear a different slot
            ' from the one the user chose.
            Call SettingsManager.Instance.SetValue("favsize0Width", 0)
            ' A Width of 0 is what FavoriteWindowSizeManager.RefreshMenuItems tests when it labels
            ' an item 未登録, so that menu entry reads 未登録 whatever the detail holds; the "-" matters
            ' for Label3 in this dialog.
            Call SettingsManager.Instance.SetValue("favsize0detail", "-")
            ' Shown only after both writes for this slot have been issued.
            MessageBox.Show("登録先0の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Each slot has its own If rather than ElseIf, so all thirty comparisons are evaluated on
        ' every click, even after one has matched.
        If ComboBox1.Text = "登録先1" Then
            ' The Width is written as the Integer 0, which RefreshMenuItems reads back with
            ' GetIntValue; the detail is written as a string and read back with GetValue by
            ' ComboBox1_SelectedIndexChanged.
            Call SettingsManager.Instance.SetValue("favsize1Width", 0)
            Call SettingsManager.Instance.SetValue("favsize1detail", "-")
            ' The slot name in the message is typed out again in each block, so renaming a combo
            ' item means changing the test, both keys and this text together.
            MessageBox.Show("登録先1の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先2" Then
            Call SettingsManager.Instance.SetValue("favsize2Width", 0)
            Call SettingsManager.Instance.SetValue("favsize2detail", "-")
            MessageBox.Show("登録先2の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先3" Then
            Call SettingsManager.Instance.SetValue("favsize3Width", 0)
            Call SettingsManager.Instance.SetValue("favsize3detail", "-")
            MessageBox.Show("登録先3の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先4" Then
            Call SettingsManager.Instance.SetValue("favsize4Width", 0)
            Call SettingsManager.Instance.SetValue("favsize4detail", "-")
            MessageBox.Show("登録先4の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先5" Then
            Call SettingsManager.Instance.SetValue("favsize5Width", 0)
            Call SettingsManager.Instance.SetValue("favsize5detail", "-")
            MessageBox.Show("登録先5の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先6" Then
            Call SettingsManager.Instance.SetValue("favsize6Width", 0)
            Call SettingsManager.Instance.SetValue("favsize6detail", "-")
            MessageBox.Show("登録先6の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先7" Then
            Call SettingsManager.Instance.SetValue("favsize7Width", 0)
            Call SettingsManager.Instance.SetValue("favsize7detail", "-")
            MessageBox.Show("登録先7の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先8" Then
            Call SettingsManager.Instance.SetValue("favsize8Width", 0)
            Call SettingsManager.Instance.SetValue("favsize8detail", "-")
            MessageBox.Show("登録先8の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' Slot 9 ends the single-digit group; the blank lines that follow only separate the tens
        ' and change nothing in how the tests run.
        If ComboBox1.Text = "登録先9" Then
            Call SettingsManager.Instance.SetValue("favsize9Width", 0)
            Call SettingsManager.Instance.SetValue("favsize9detail", "-")
            MessageBox.Show("登録先9の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        ' Slots 10 to 19 use the two-digit number in the key as it stands, with no padding, as in
        ' favsize10Width; in the same way, slot 5 is favsize5Width, not favsize05Width.
        If ComboBox1.Text = "登録先10" Then
            Call SettingsManager.Instance.SetValue("favsize10Width", 0)
            Call SettingsManager.Instance.SetValue("favsize10detail", "-")
            MessageBox.Show("登録先10の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先11" Then
            Call SettingsManager.Instance.SetValue("favsize11Width", 0)
            Call SettingsManager.Instance.SetValue("favsize11detail", "-")
            MessageBox.Show("登録先11の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先12" Then
            Call SettingsManager.Instance.SetValue("favsize12Width", 0)
            Call SettingsManager.Instance.SetValue("favsize12detail", "-")
            MessageBox.Show("登録先12の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先13" Then
            Call SettingsManager.Instance.SetValue("favsize13Width", 0)
            Call SettingsManager.Instance.SetValue("favsize13detail", "-")
            MessageBox.Show("登録先13の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先14" Then
            Call SettingsManager.Instance.SetValue("favsize14Width", 0)
            Call SettingsManager.Instance.SetValue("favsize14detail", "-")
            MessageBox.Show("登録先14の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先15" Then
            Call SettingsManager.Instance.SetValue("favsize15Width", 0)
            Call SettingsManager.Instance.SetValue("favsize15detail", "-")
            MessageBox.Show("登録先15の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先16" Then
            Call SettingsManager.Instance.SetValue("favsize16Width", 0)
            Call SettingsManager.Instance.SetValue("favsize16detail", "-")
            MessageBox.Show("登録先16の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先17" Then
            Call SettingsManager.Instance.SetValue("favsize17Width", 0)
            Call SettingsManager.Instance.SetValue("favsize17detail", "-")
            MessageBox.Show("登録先17の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先18" Then
            Call SettingsManager.Instance.SetValue("favsize18Width", 0)
            Call SettingsManager.Instance.SetValue("favsize18detail", "-")
            MessageBox.Show("登録先18の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先19" Then
            Call SettingsManager.Instance.SetValue("favsize19Width", 0)
            Call SettingsManager.Instance.SetValue("favsize19detail", "-")
            MessageBox.Show("登録先19の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        ' Slots 20 to 29 form the last group. The highest index written in this form is 29, so
        ' another slot would need a new block here, another in ComboBox1_SelectedIndexChanged and
        ' a matching combo item.
        If ComboBox1.Text = "登録先20" Then
            Call SettingsManager.Instance.SetValue("favsize20Width", 0)
            Call SettingsManager.Instance.SetValue("favsize20detail", "-")
            MessageBox.Show("登録先20の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先21" Then
            Call SettingsManager.Instance.SetValue("favsize21Width", 0)
            Call SettingsManager.Instance.SetValue("favsize21detail", "-")
            MessageBox.Show("登録先21の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先22" Then
            Call SettingsManager.Instance.SetValue("favsize22Width", 0)
            Call SettingsManager.Instance.SetValue("favsize22detail", "-")
            MessageBox.Show("登録先22の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先23" Then
            Call SettingsManager.Instance.SetValue("favsize23Width", 0)
            Call SettingsManager.Instance.SetValue("favsize23detail", "-")
            MessageBox.Show("登録先23の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先24" Then
            Call SettingsManager.Instance.SetValue("favsize24Width", 0)
            Call SettingsManager.Instance.SetValue("favsize24detail", "-")
            MessageBox.Show("登録先24の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先25" Then
            Call SettingsManager.Instance.SetValue("favsize25Width", 0)
            Call SettingsManager.Instance.SetValue("favsize25detail", "-")
            MessageBox.Show("登録先25の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先26" Then
            Call SettingsManager.Instance.SetValue("favsize26Width", 0)
            Call SettingsManager.Instance.SetValue("favsize26detail", "-")
            MessageBox.Show("登録先26の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先27" Then
            Call SettingsManager.Instance.SetValue("favsize27Width", 0)
            Call SettingsManager.Instance.SetValue("favsize27detail", "-")
            MessageBox.Show("登録先27の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先28" Then
            Call SettingsManager.Instance.SetValue("favsize28Width", 0)
            Call SettingsManager.Instance.SetValue("favsize28detail", "-")
            MessageBox.Show("登録先28の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' If ComboBox1's text matches none of the thirty tests, no setting is written and no
        ' message appears, but Label3 is still reset and refav still runs below.
        If ComboBox1.Text = "登録先29" Then
            Call SettingsManager.Instance.SetValue("favsize29Width", 0)
            Call SettingsManager.Instance.SetValue("favsize29detail", "-")
            MessageBox.Show("登録先29の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The selection does not change on delete, so SelectedIndexChanged will not fire again.
        ' The label is reset by hand to match the cleared detail value.
        Label3.Text = "-"
        ' Runs after the writes so the main window's list is rebuilt from the cleared values. It
        ' also runs when no slot matched.
        MainForm.refav()

        Exit Sub
    End Sub

    Private Sub FavoriteDeleteForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UITheme.Apply(Me)
        Me.Icon = My.Resources.madoico
    End Sub

    ''' <summary>
    ''' Shows the saved name of the picked slot. Only the detail key is read; the Width is not
    ''' checked. The item texts must match the designer list exactly, or the label keeps its
    ''' previous text.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only the matched slot's detail is read. A slot cleared by Button1 gives "-". A slot
        ' whose Width is 0 but whose detail still holds a name would show that name here, while
        ' the menu shows 未登録 for it.
        If ComboBox1.Text = "登録先0" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize0detail")
        End If
        If ComboBox1.Text = "登録先1" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize1detail")
        End If
        If ComboBox1.Text = "登録先2" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize2detail")
        End If
        If ComboBox1.Text = "登録先3" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize3detail")
        End If
        If ComboBox1.Text = "登録先4" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize4detail")
        End If

        If ComboBox1.Text = "登録先5" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize5detail")
        End If
        If ComboBox1.Text = "登録先6" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize6detail")
        End If
        If ComboBox1.Text = "登録先7" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize7detail")
        End If
        If ComboBox1.Text = "登録先8" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize8detail")
        End If
        If ComboBox1.Text = "登録先9" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize9detail")
        End If

        ' As in Button1_Click, every test runs even after a match, and the label takes the value
        ' from the single block whose text matches.
        If ComboBox1.Text = "登録先10" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize10detail")
        End If
        If ComboBox1.Text = "登録先11" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize11detail")
        End If
        If ComboBox1.Text = "登録先12" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize12detail")
        End If
        If ComboBox1.Text = "登録先13" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize13detail")
        End If
        If ComboBox1.Text = "登録先14" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize14detail")
        End If

        If ComboBox1.Text = "登録先15" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize15detail")
        End If
        If ComboBox1.Text = "登録先16" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize16detail")
        End If
        If ComboBox1.Text = "登録先17" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize17detail")
        End If
        If ComboBox1.Text = "登録先18" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize18detail")
        End If
        If ComboBox1.Text = "登録先19" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize19detail")
        End If

        ' The keys for slots 20 to 29 follow the same favsize{n}detail form as the ones
        ' Button1_Click writes, so after a delete the label reads "-" for that slot.
        If ComboBox1.Text = "登録先20" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize20detail")
        End If
        If ComboBox1.Text = "登録先21" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize21detail")
        End If
        If ComboBox1.Text = "登録先22" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize22detail")
        End If
        If ComboBox1.Text = "登録先23" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize23detail")
        End If
        If ComboBox1.Text = "登録先24" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize24detail")
        End If

        If ComboBox1.Text = "登録先25" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize25detail")
        End If
        If ComboBox1.Text = "登録先26" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize26detail")
        End If
        If ComboBox1.Text = "登録先27" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize27detail")
        End If
        If ComboBox1.Text = "登録先28" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize28detail")
        End If
        ' favsize29detail must carry the same number as the key Button1_Click clears for 登録先29; if
        ' they differ, this label would show another slot's name after a delete.
        If ComboBox1.Text = "登録先29" Then
            Label3.Text = SettingsManager.Instance.GetValue("favsize29detail")
        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Shows a detail of "0" as "-", the same text the delete writes. Setting "-" here raises
    ''' TextChanged once more, but "-" is not "0", so it does not loop.
    ''' </summary>
    Private Sub Label3_TextChanged(sender As Object, e As EventArgs) Handles Label3.TextChanged
        ' Example: picking a slot whose stored detail is "0" sets Label3 to "0". This handler then
        ' replaces it with "-", which raises TextChanged a second time; the test fails, and
        ' nothing more changes.
        If Label3.Text = "0" Then
            Label3.Text = "-"
        End If
        Exit Sub
    End Sub
End Class
