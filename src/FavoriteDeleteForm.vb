''' <summary>
''' Dialog that clears one of the thirty favourite size and position slots, numbered 0 to 29. Each
''' slot is stored under the keys favsizeNWidth and favsizeNdetail, so the combo items and these
''' keys must stay in step.
''' </summary>
Public Class favdelwindow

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
            Call setwrite("favsize0Width", 0)
            Call setwrite("favsize0detail", "-")
            ' Shown only after both writes for this slot have been issued.
            MessageBox.Show("登録先0の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先1" Then
            Call setwrite("favsize1Width", 0)
            Call setwrite("favsize1detail", "-")
            MessageBox.Show("登録先1の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先2" Then
            Call setwrite("favsize2Width", 0)
            Call setwrite("favsize2detail", "-")
            MessageBox.Show("登録先2の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先3" Then
            Call setwrite("favsize3Width", 0)
            Call setwrite("favsize3detail", "-")
            MessageBox.Show("登録先3の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先4" Then
            Call setwrite("favsize4Width", 0)
            Call setwrite("favsize4detail", "-")
            MessageBox.Show("登録先4の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先5" Then
            Call setwrite("favsize5Width", 0)
            Call setwrite("favsize5detail", "-")
            MessageBox.Show("登録先5の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先6" Then
            Call setwrite("favsize6Width", 0)
            Call setwrite("favsize6detail", "-")
            MessageBox.Show("登録先6の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先7" Then
            Call setwrite("favsize7Width", 0)
            Call setwrite("favsize7detail", "-")
            MessageBox.Show("登録先7の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先8" Then
            Call setwrite("favsize8Width", 0)
            Call setwrite("favsize8detail", "-")
            MessageBox.Show("登録先8の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先9" Then
            Call setwrite("favsize9Width", 0)
            Call setwrite("favsize9detail", "-")
            MessageBox.Show("登録先9の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        If ComboBox1.Text = "登録先10" Then
            Call setwrite("favsize10Width", 0)
            Call setwrite("favsize10detail", "-")
            MessageBox.Show("登録先10の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先11" Then
            Call setwrite("favsize11Width", 0)
            Call setwrite("favsize11detail", "-")
            MessageBox.Show("登録先11の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先12" Then
            Call setwrite("favsize12Width", 0)
            Call setwrite("favsize12detail", "-")
            MessageBox.Show("登録先12の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先13" Then
            Call setwrite("favsize13Width", 0)
            Call setwrite("favsize13detail", "-")
            MessageBox.Show("登録先13の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先14" Then
            Call setwrite("favsize14Width", 0)
            Call setwrite("favsize14detail", "-")
            MessageBox.Show("登録先14の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先15" Then
            Call setwrite("favsize15Width", 0)
            Call setwrite("favsize15detail", "-")
            MessageBox.Show("登録先15の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先16" Then
            Call setwrite("favsize16Width", 0)
            Call setwrite("favsize16detail", "-")
            MessageBox.Show("登録先16の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先17" Then
            Call setwrite("favsize17Width", 0)
            Call setwrite("favsize17detail", "-")
            MessageBox.Show("登録先17の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先18" Then
            Call setwrite("favsize18Width", 0)
            Call setwrite("favsize18detail", "-")
            MessageBox.Show("登録先18の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先19" Then
            Call setwrite("favsize19Width", 0)
            Call setwrite("favsize19detail", "-")
            MessageBox.Show("登録先19の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        If ComboBox1.Text = "登録先20" Then
            Call setwrite("favsize20Width", 0)
            Call setwrite("favsize20detail", "-")
            MessageBox.Show("登録先20の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先21" Then
            Call setwrite("favsize21Width", 0)
            Call setwrite("favsize21detail", "-")
            MessageBox.Show("登録先21の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先22" Then
            Call setwrite("favsize22Width", 0)
            Call setwrite("favsize22detail", "-")
            MessageBox.Show("登録先22の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先23" Then
            Call setwrite("favsize23Width", 0)
            Call setwrite("favsize23detail", "-")
            MessageBox.Show("登録先23の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先24" Then
            Call setwrite("favsize24Width", 0)
            Call setwrite("favsize24detail", "-")
            MessageBox.Show("登録先24の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先25" Then
            Call setwrite("favsize25Width", 0)
            Call setwrite("favsize25detail", "-")
            MessageBox.Show("登録先25の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先26" Then
            Call setwrite("favsize26Width", 0)
            Call setwrite("favsize26detail", "-")
            MessageBox.Show("登録先26の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先27" Then
            Call setwrite("favsize27Width", 0)
            Call setwrite("favsize27detail", "-")
            MessageBox.Show("登録先27の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先28" Then
            Call setwrite("favsize28Width", 0)
            Call setwrite("favsize28detail", "-")
            MessageBox.Show("登録先28の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        If ComboBox1.Text = "登録先29" Then
            Call setwrite("favsize29Width", 0)
            Call setwrite("favsize29detail", "-")
            MessageBox.Show("登録先29の情報を削除しました。", "窓フォト", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' The selection does not change on delete, so SelectedIndexChanged will not fire again.
        ' The label is reset by hand to match the cleared detail value.
        Label3.Text = "-"
        ' Runs after the writes so the main window's list is rebuilt from the cleared values. It
        ' also runs when no slot matched.
        Form1.refav()

        Exit Sub
    End Sub

    Private Sub favdelwindow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.madoico
    End Sub

    ''' <summary>
    ''' Shows the saved name of the picked slot. Only the detail key is read; the Width is not
    ''' checked. The item texts must match the designer list exactly, or the label keeps its
    ''' previous text.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "登録先0" Then
            Label3.Text = setload("favsize0detail")
        End If
        If ComboBox1.Text = "登録先1" Then
            Label3.Text = setload("favsize1detail")
        End If
        If ComboBox1.Text = "登録先2" Then
            Label3.Text = setload("favsize2detail")
        End If
        If ComboBox1.Text = "登録先3" Then
            Label3.Text = setload("favsize3detail")
        End If
        If ComboBox1.Text = "登録先4" Then
            Label3.Text = setload("favsize4detail")
        End If

        If ComboBox1.Text = "登録先5" Then
            Label3.Text = setload("favsize5detail")
        End If
        If ComboBox1.Text = "登録先6" Then
            Label3.Text = setload("favsize6detail")
        End If
        If ComboBox1.Text = "登録先7" Then
            Label3.Text = setload("favsize7detail")
        End If
        If ComboBox1.Text = "登録先8" Then
            Label3.Text = setload("favsize8detail")
        End If
        If ComboBox1.Text = "登録先9" Then
            Label3.Text = setload("favsize9detail")
        End If

        If ComboBox1.Text = "登録先10" Then
            Label3.Text = setload("favsize10detail")
        End If
        If ComboBox1.Text = "登録先11" Then
            Label3.Text = setload("favsize11detail")
        End If
        If ComboBox1.Text = "登録先12" Then
            Label3.Text = setload("favsize12detail")
        End If
        If ComboBox1.Text = "登録先13" Then
            Label3.Text = setload("favsize13detail")
        End If
        If ComboBox1.Text = "登録先14" Then
            Label3.Text = setload("favsize14detail")
        End If

        If ComboBox1.Text = "登録先15" Then
            Label3.Text = setload("favsize15detail")
        End If
        If ComboBox1.Text = "登録先16" Then
            Label3.Text = setload("favsize16detail")
        End If
        If ComboBox1.Text = "登録先17" Then
            Label3.Text = setload("favsize17detail")
        End If
        If ComboBox1.Text = "登録先18" Then
            Label3.Text = setload("favsize18detail")
        End If
        If ComboBox1.Text = "登録先19" Then
            Label3.Text = setload("favsize19detail")
        End If

        If ComboBox1.Text = "登録先20" Then
            Label3.Text = setload("favsize20detail")
        End If
        If ComboBox1.Text = "登録先21" Then
            Label3.Text = setload("favsize21detail")
        End If
        If ComboBox1.Text = "登録先22" Then
            Label3.Text = setload("favsize22detail")
        End If
        If ComboBox1.Text = "登録先23" Then
            Label3.Text = setload("favsize23detail")
        End If
        If ComboBox1.Text = "登録先24" Then
            Label3.Text = setload("favsize24detail")
        End If

        If ComboBox1.Text = "登録先25" Then
            Label3.Text = setload("favsize25detail")
        End If
        If ComboBox1.Text = "登録先26" Then
            Label3.Text = setload("favsize26detail")
        End If
        If ComboBox1.Text = "登録先27" Then
            Label3.Text = setload("favsize27detail")
        End If
        If ComboBox1.Text = "登録先28" Then
            Label3.Text = setload("favsize28detail")
        End If
        If ComboBox1.Text = "登録先29" Then
            Label3.Text = setload("favsize29detail")
        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Shows a detail of "0" as "-", the same text the delete writes. Setting "-" here raises
    ''' TextChanged once more, but "-" is not "0", so it does not loop.
    ''' </summary>
    Private Sub Label3_TextChanged(sender As Object, e As EventArgs) Handles Label3.TextChanged
        If Label3.Text = "0" Then
            Label3.Text = "-"
        End If
        Exit Sub
    End Sub
End Class
