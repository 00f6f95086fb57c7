''' <summary>
''' Exercises the secondary windows reached from the main menu and checks their effect on the main
''' window and the settings. Controls and menu items are looked up by name on the program's thread.
''' A control is found by a recursive search of a form. A menu item is found by a depth-first walk
''' of every menu level. Place reads the main window's desktop position and size, which most tests
''' compare before and after. Button presses that may raise a message box are posted rather than
''' run, and TakeMessage then consumes the message.
''' </summary>
Public Class CompanionTests
    ''' <summary>
    ''' Controls.Find with True also searches nested containers. Indexing (0) takes the first match
    ''' and expects the name to exist.
    ''' </summary>
    Private Shared Function C(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return Ui.Run(Function() CType(f.Controls.Find(name, True)(0), T))
    End Function

    Private Shared Function Item(ByVal name As String) As ToolStripMenuItem
        Return Ui.Run(Function() Find(Ui.Main.MainMenuStrip.Items, name))
    End Function

    Private Shared Function Find(ByVal items As ToolStripItemCollection, ByVal name As String) As ToolStripMenuItem
        For Each i In items.OfType(Of ToolStripMenuItem)()
            ' An item's own Name is checked before its drop-down items, so the first match in menu
            ' order wins. Nothing comes back when no level has the name.
            Dim r = If(i.Name = name, i, Find(i.DropDownItems, name))
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    Private Shared Function Place() As Rectangle
        ' DesktopLocation is used, so positions are compared in working-area coordinates.
        Return Ui.Run(Function() New Rectangle(Ui.Main.DesktopLocation, Ui.Main.Size))
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal button As String)
        Ui.Post(Sub() C(Of Button)(f, button).PerformClick())
    End Sub

    <Fact>
    Public Sub FavouriteRegisteredAppliedAndDeleted()
        ' The favourite is compared with Place read back after setting the bounds, not with the
        ' requested rectangle, since the window may adjust it.
        Ui.Run(Sub() Ui.Main.Bounds = New Rectangle(100, 120, 400, 300))
        Dim want As Rectangle = Place()
        Ui.Run(Sub() Item("favreg").PerformClick())
        Dim reg = Ui.OpenForm(Of favwindow)()
        ' 横長 becomes the favourite's menu text, which is checked on fav0 below.
        Ui.Run(Sub() C(Of TextBox)(reg, "TextBox1").Text = "横長")
        Click(reg, "Button1")
        Ui.TakeMessage()
        Assert.Equal("横長", Ui.Run(Function() Item("fav0").Text))
        Ui.Run(Sub()
                   ' Moving the window away first shows that clicking fav0 really restores the
                   ' saved bounds.
                   Ui.Main.Bounds = New Rectangle(10, 10, 300, 200)
                   Item("fav0").PerformClick()
               End Sub)
        Assert.Equal(want, Place())
        Ui.Post(Sub() Item("削除ToolStripMenuItem").PerformClick())
        Dim del = Ui.OpenForm(Of FavoriteDeleteForm)()
        Ui.Run(Sub() C(Of ComboBox)(del, "ComboBox1").SelectedIndex = 0)
        Click(del, "Button1")
        Ui.TakeMessage()
        ' Deleting slot 0 must reset fav0's text to 未登録. WaitFor allows the menu to change after
        ' the posted click.
        Assert.True(Ui.WaitFor(Function() Item("fav0").Text = "未登録"))
        Ui.Run(Sub() del.Close())
    End Sub

    <Fact>
    Public Sub PinRegisteredAndApplied()
        Ui.Run(Sub() Ui.Main.Bounds = New Rectangle(50, 60, 420, 310))
        Dim want As Rectangle = Place()
        Dim mi = Item("ピンPToolStripMenuItem")
        ' Clicks only when unchecked, so the pin list opens whatever state earlier tests left.
        Ui.Run(Sub() If Not mi.Checked Then mi.PerformClick())
        Dim pins = Ui.OpenForm(Of PinListForm)()
        Click(pins, "Button1")
        Dim reg = Ui.OpenForm(Of pinreg)()
        ' Registers the current bounds. The new pin is expected at the end of the list, so the
        ' last ListView row is selected before Button2 applies it.
        Ui.Run(Sub() C(Of Button)(reg, "Button1").PerformClick())
        Ui.Run(Sub()
                   Ui.Main.Bounds = New Rectangle(0, 0, 300, 200)
                   Dim list = C(Of ListView)(pins, "ListView1")
                   list.Items(list.Items.Count - 1).Selected = True
                   C(Of Button)(pins, "Button2").PerformClick()
               End Sub)
        Assert.Equal(want, Place())
    End Sub

    <Fact>
    Public Sub ManualSizePutsPanel1OnTheRectangle()
        Ui.Run(Sub() Item("キャプチャエリアの範囲指定ToolStripMenuItem").PerformClick())
        Dim f = Ui.OpenForm(Of ManualSizeForm)()
        Ui.Run(Sub()
                   ' Values go to NumericUpDown1 to 4 as X, Y, width and height, matching the
                   ' expected rectangle 200,150,320,240.
                   Dim v = {200, 150, 320, 240}
                   For i = 1 To 4
                       C(Of NumericUpDown)(f, "NumericUpDown" & i).Value = v(i - 1)
                   Next
                   C(Of Button)(f, "Button1").PerformClick()
                   f.Close()
               End Sub)
        Dim p1 = C(Of Panel)(Ui.Main, "Panel1")
        ' Panel1's client area on screen, not the window, must land exactly on the typed
        ' rectangle.
        Assert.True(Ui.WaitFor(Function() p1.RectangleToScreen(p1.ClientRectangle) = New Rectangle(200, 150, 320, 240)))
    End Sub

    <Fact>
    Public Sub ControllerCheckBoxAndMenuItemStayInStep()
        Dim mi = Item("マウスカーソルもキャプチャするMToolStripMenuItem")
        Dim show = Item("窓フォトコントローラCToolStripMenuItem")
        ' Ensures the controller is shown before its CheckBox2 is looked up.
        Ui.Run(Sub() If Not show.Checked Then show.PerformClick())
        Dim box = C(Of CheckBox)(Ui.OpenForm(Of ControlPanelForm)(), "CheckBox2")
        ' The opposite of the menu item's current state, so the change shows whichever way it
        ' starts.
        Dim want As Boolean = Ui.Run(Function() Not mi.Checked)
        Ui.Run(Sub() box.Checked = want)
        Assert.Equal(want, Ui.Run(Function() mi.Checked))
        ' The cursor setting stores the state as 1 or 0.
        Assert.Equal(If(want, 1, 0), SettingsManager.Instance.GetIntValue("cursor"))
        Ui.Run(Sub() mi.PerformClick())
        ' The link works both ways: clicking the menu item updates the checkbox.
        Assert.Equal(Not want, Ui.Run(Function() box.Checked))
    End Sub

    <Fact>
    Public Sub MoveResizeButtonsChangeOnePixel()
        Dim mi = Item("位置サイズ変更補助ボタンVToolStripMenuItem")
        Ui.Run(Sub() If Not mi.Checked Then mi.PerformClick())
        Dim f = Ui.OpenForm(Of MoveResizeHandleForm)()
        Dim before As Rectangle = Place()
        Ui.Run(Sub()
                   For Each b In {"Button2", "Button4", "Button6", "Button7"}
                       C(Of Button)(f, b).PerformClick()
                   Next
               End Sub)
        ' Pressed together, the four buttons give X+1, Y+1, width+1 and height-1. For example,
        ' 100,120,400,300 becomes 101,121,401,299.
        Assert.Equal(New Rectangle(before.X + 1, before.Y + 1, before.Width + 1, before.Height - 1), Place())
    End Sub

    <Fact>
    Public Sub TutorialBoxStoresTushow()
        ' tushow is stored as the string "0" and must read back as the integer 1 once the box is
        ' ticked.
        SettingsManager.Instance.SetValue("tushow", "0")
        Ui.Run(Sub() Item("チュートリアルToolStripMenuItem").PerformClick())
        Dim f = Ui.OpenForm(Of TutorialForm)()
        Ui.Run(Sub() C(Of CheckBox)(f, "CheckBox1").Checked = True)
        Assert.Equal(1, SettingsManager.Instance.GetIntValue("tushow"))
        Ui.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub CompatibilityNoticeShowsItsTextAndStoresXpmode()
        SettingsManager.Instance.SetValue("xpmode", 0)
        Dim f As CompatibilityModeForm = Ui.Run(Function() New CompatibilityModeForm())
        ' ShowDialog only returns when the dialog closes, so it is posted. OpenForm must then find
        ' the same instance created above.
        Ui.Post(Sub() f.ShowDialog())
        Assert.Same(f, Ui.OpenForm(Of CompatibilityModeForm)())
        Assert.Contains("Windows NT 5.x", Ui.Run(Function() f.Label2.Text))
        ' Button1 must store xpmode 1 and hide the dialog.
        Ui.Run(Sub() f.Button1.PerformClick())
        Assert.Equal(1, SettingsManager.Instance.GetIntValue("xpmode"))
        Assert.False(Ui.Run(Function() f.Visible))
    End Sub
End Class
