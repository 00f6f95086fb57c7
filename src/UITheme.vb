''' <summary>
''' アプリケーション全体のUIテーマ定義。
''' Windows標準に寄せたモダンなデザインを提供します。
''' </summary>
Public Module UITheme

    ' ===== カラーパレット =====
    Public ReadOnly BackgroundColor As Color = Color.FromArgb(243, 243, 243)
    Public ReadOnly SurfaceColor As Color = Color.FromArgb(255, 255, 255)
    Public ReadOnly AccentColor As Color = Color.FromArgb(0, 120, 212)
    Public ReadOnly AccentHoverColor As Color = Color.FromArgb(0, 103, 184)
    Public ReadOnly TextColor As Color = Color.FromArgb(26, 26, 26)
    Public ReadOnly SubTextColor As Color = Color.FromArgb(96, 96, 96)
    Public ReadOnly BorderColor As Color = Color.FromArgb(209, 209, 209)
    Public ReadOnly DisabledColor As Color = Color.FromArgb(160, 160, 160)
    Public ReadOnly PanelColor As Color = Color.FromArgb(249, 249, 249)
    Public ReadOnly GroupBoxColor As Color = Color.FromArgb(243, 243, 243)

    ' ===== フォント定義 =====
    Public ReadOnly DefaultFont As New Font("Segoe UI", 9.0F, FontStyle.Regular, GraphicsUnit.Point)
    ''' <summary>
    ''' Each font is one shared instance, and every styled control gets that same Font object.
    ''' </summary>
    Public ReadOnly SmallFont As New Font("Segoe UI", 8.0F, FontStyle.Regular, GraphicsUnit.Point)
    Public ReadOnly BoldFont As New Font("Segoe UI", 9.0F, FontStyle.Bold, GraphicsUnit.Point)
    Public ReadOnly TitleFont As New Font("Segoe UI", 11.0F, FontStyle.Regular, GraphicsUnit.Point)

    ''' <summary>
    ''' フォームにテーマを適用します。
    ''' </summary>
    Public Sub Apply(ByVal form As Form)
        form.BackColor = BackgroundColor
        form.ForeColor = TextColor
        form.Font = DefaultFont
        ' The form is styled first, and its controls are then walked recursively.
        ApplyToControls(form.Controls)
    End Sub

    Private Sub ApplyToControls(ByVal controls As Control.ControlCollection)
        For Each ctrl As Control In controls
            ' Select Case True takes the first TypeOf that matches, so order matters. LinkLabel
            ' derives from Label and must come before it. MenuStrip and StatusStrip derive from
            ' ToolStrip and must come before it. A LinkLabel stops at the LinkLabel case and never
            ' gets the Label style.
            Select Case True
                Case TypeOf ctrl Is Button : StyleButton(CType(ctrl, Button))
                Case TypeOf ctrl Is TextBox : StyleTextBox(CType(ctrl, TextBox))
                Case TypeOf ctrl Is ComboBox : StyleComboBox(CType(ctrl, ComboBox))
                Case TypeOf ctrl Is CheckBox : StyleCheckBox(CType(ctrl, CheckBox))
                Case TypeOf ctrl Is RadioButton : StyleRadioButton(CType(ctrl, RadioButton))
                Case TypeOf ctrl Is GroupBox : StyleGroupBox(CType(ctrl, GroupBox))
                Case TypeOf ctrl Is Panel : StylePanel(CType(ctrl, Panel))
                Case TypeOf ctrl Is TabControl : StyleTabControl(CType(ctrl, TabControl))
                Case TypeOf ctrl Is LinkLabel : StyleLinkLabel(CType(ctrl, LinkLabel))
                Case TypeOf ctrl Is Label : StyleLabel(CType(ctrl, Label))
                Case TypeOf ctrl Is ListBox : StyleListBox(CType(ctrl, ListBox))
                Case TypeOf ctrl Is ListView : StyleListView(CType(ctrl, ListView))
                Case TypeOf ctrl Is ProgressBar : StyleProgressBar(CType(ctrl, ProgressBar))
                Case TypeOf ctrl Is TrackBar : StyleTrackBar(CType(ctrl, TrackBar))
                Case TypeOf ctrl Is MenuStrip : StyleMenuStrip(CType(ctrl, MenuStrip))
                Case TypeOf ctrl Is StatusStrip : StyleStatusStrip(CType(ctrl, StatusStrip))
                Case TypeOf ctrl Is ToolStrip : StyleToolStrip(CType(ctrl, ToolStrip))
                Case Else
                    ' Any control type not listed gets only the default font and text color. Its
                    ' background is left unchanged.
                    ctrl.Font = DefaultFont
                    ctrl.ForeColor = TextColor
            End Select
            ' Children are styled after their container, which is how controls inside GroupBoxes,
            ' Panels and tab pages are reached. TabPage derives from Panel, so each page takes the
            ' Panel case and gets PanelColor.
            If ctrl.HasChildren Then ApplyToControls(ctrl.Controls)
        Next
    End Sub

    Private Sub StyleButton(ByVal btn As Button)
        btn.FlatStyle = FlatStyle.Flat
        btn.FlatAppearance.BorderColor = BorderColor
        btn.FlatAppearance.BorderSize = 1
        btn.BackColor = SurfaceColor
        btn.ForeColor = TextColor
        btn.Font = DefaultFont
        btn.Cursor = Cursors.Hand
        ' These light blue hover and pressed shades belong to the neutral look. Accent buttons
        ' overwrite them below.
        btn.FlatAppearance.MouseOverBackColor = Color.FromArgb(229, 241, 251)
        btn.FlatAppearance.MouseDownBackColor = Color.FromArgb(204, 228, 247)

        ' ========================================================
        ' 破壊的操作・キャンセル操作は、既定の配色のままにする
        ' ========================================================
        Dim neutralKeywords() As String = {
            "ない", "しない", "キャンセル", "Cancel", "閉じる", "戻る", "いいえ", "中止"
        }

        ' Neutral words are checked first so that they win. For example, "保存しない" contains both
        ' "保存" and "しない", and it stays on the neutral white style. Contains is a case-sensitive
        ' substring test, so "cancel" in lower case does not match.
        Dim isNeutral As Boolean = False
        For Each kw As String In neutralKeywords
            If btn.Text.Contains(kw) Then
                isNeutral = True
                Exit For
            End If
        Next

        ' 「しない」等を含まない場合のみ、アクセントカラー判定へ
        If Not isNeutral Then
            ' All accent keywords apply the same colors, so the first match is enough and Exit For
            ' only stops the scan. Because the test matches substrings, any text that contains
            ' "OK" anywhere also turns accent.
            Dim accentKeywords() As String = {
                "OK", "保存", "実行", "適用", "送信", "登録", "スタート", "Start"
            }

            For Each kw As String In accentKeywords
                If btn.Text.Contains(kw) Then
                    btn.BackColor = AccentColor
                    btn.ForeColor = Color.White
                    btn.FlatAppearance.BorderColor = AccentColor
                    btn.FlatAppearance.MouseOverBackColor = AccentHoverColor
                    btn.FlatAppearance.MouseDownBackColor = Color.FromArgb(0, 90, 158)
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub StyleTextBox(ByVal tb As TextBox)
        tb.BackColor = SurfaceColor
        tb.ForeColor = TextColor
        tb.Font = DefaultFont
        tb.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub StyleComboBox(ByVal cb As ComboBox)
        cb.BackColor = SurfaceColor
        cb.ForeColor = TextColor
        cb.Font = DefaultFont
        cb.FlatStyle = FlatStyle.Flat
    End Sub

    Private Sub StyleCheckBox(ByVal chk As CheckBox)
        chk.ForeColor = TextColor
        ' A transparent background shows the parent's color, such as GroupBoxColor inside a group
        ' box or PanelColor on a panel.
        chk.BackColor = Color.Transparent
        chk.Font = DefaultFont
        chk.FlatStyle = FlatStyle.Flat
    End Sub

    Private Sub StyleRadioButton(ByVal rb As RadioButton)
        rb.ForeColor = TextColor
        rb.BackColor = Color.Transparent
        rb.Font = DefaultFont
        rb.FlatStyle = FlatStyle.Flat
    End Sub

    Private Sub StyleGroupBox(ByVal gb As GroupBox)
        gb.BackColor = GroupBoxColor
        ' The small gray font applies to the group box caption. The controls inside still get
        ' their own explicit DefaultFont from the recursion.
        gb.ForeColor = SubTextColor
        gb.Font = SmallFont
    End Sub

    Private Sub StylePanel(ByVal pnl As Panel)
        ' Only the background is set here. The font and text color come from the form, or are set
        ' on each child when the recursion styles it.
        pnl.BackColor = PanelColor
    End Sub

    Private Sub StyleTabControl(ByVal tc As TabControl)
        tc.Font = DefaultFont
    End Sub

    Private Sub StyleLabel(ByVal lbl As Label)
        lbl.ForeColor = TextColor
        lbl.BackColor = Color.Transparent
        lbl.Font = DefaultFont
    End Sub

    Private Sub StyleLinkLabel(ByVal ll As LinkLabel)
        ll.ForeColor = AccentColor
        ll.BackColor = Color.Transparent
        ll.Font = DefaultFont
        ' Normal, active and visited links all use accent shades, so a visited link looks the same
        ' as a fresh one.
        ll.LinkColor = AccentColor
        ll.ActiveLinkColor = AccentHoverColor
        ll.VisitedLinkColor = AccentColor
    End Sub

    Private Sub StyleListBox(ByVal lb As ListBox)
        lb.BackColor = SurfaceColor
        lb.ForeColor = TextColor
        lb.Font = DefaultFont
        lb.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub StyleListView(ByVal lv As ListView)
        lv.BackColor = SurfaceColor
        lv.ForeColor = TextColor
        lv.Font = DefaultFont
        lv.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub StyleProgressBar(ByVal pb As ProgressBar)
        pb.ForeColor = AccentColor
    End Sub

    Private Sub StyleTrackBar(ByVal tb As TrackBar)
        tb.BackColor = BackgroundColor
    End Sub

    Private Sub StyleMenuStrip(ByVal ms As MenuStrip)
        ' ToolStrip items are not Controls, so ApplyToControls never reaches them and they are
        ' styled in this loop. Only top-level Items are visited, not the entries of drop-down
        ' menus.
        ms.BackColor = SurfaceColor
        ms.ForeColor = TextColor
        ms.Font = DefaultFont
        ms.RenderMode = ToolStripRenderMode.System
        For Each item As ToolStripItem In ms.Items
            item.BackColor = SurfaceColor
            item.ForeColor = TextColor
            item.Font = DefaultFont
        Next
    End Sub

    Private Sub StyleToolStrip(ByVal ts As ToolStrip)
        ts.BackColor = SurfaceColor
        ts.ForeColor = TextColor
        ts.Font = DefaultFont
        ' System render mode draws the strip with plain system visuals instead of the default
        ' gradient renderer.
        ts.RenderMode = ToolStripRenderMode.System
        For Each item As ToolStripItem In ts.Items
            item.BackColor = SurfaceColor
            item.ForeColor = TextColor
            item.Font = DefaultFont
        Next
    End Sub

    Private Sub StyleStatusStrip(ByVal ss As StatusStrip)
        ' The status bar uses a gray (230) slightly darker than the window background (243), with
        ' small secondary text, to set it apart from the content above.
        ss.BackColor = Color.FromArgb(230, 230, 230)
        ss.ForeColor = SubTextColor
        ss.Font = SmallFont
        ss.RenderMode = ToolStripRenderMode.System
        For Each item As ToolStripItem In ss.Items
            item.BackColor = Color.FromArgb(230, 230, 230)
            item.ForeColor = SubTextColor
            item.Font = SmallFont
        Next
    End Sub

End Module
