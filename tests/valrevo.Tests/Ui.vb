Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program as MainForm.Main starts it, on a thread of its own, and hands the tests
''' that thread: every form, default instance and timer lives there.
''' </summary>
Public Module Ui
    Private _main As MainForm

    ''' <summary>
    ''' The running main window; started through MainForm.Main on first use.
    ''' </summary>
    Public ReadOnly Property Main As MainForm
        Get
            If _main Is Nothing OrElse _main.IsDisposed Then Start()
            Return _main
        End Get
    End Property

    Public Sub Start()
        Dim t As New Thread(Sub() MainForm.Main())
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        _main = Nothing
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of MainForm)().Any(Function(f) f.IsHandleCreated AndAlso f.Visible), 20000, False), "MainForm did not start")
        _main = Application.OpenForms.OfType(Of MainForm)().First(Function(f) f.IsHandleCreated AndAlso f.Visible)
        ' Load shows other windows, and Mono pumps messages meanwhile: wait until Shown, after Load.
        Dim shown = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.True(WaitFor(Function() CBool(shown.GetValue(_main)) AndAlso _main.InvokeRequired, 20000, False), "MainForm was not shown")
    End Sub

    ''' <summary>
    ''' Closes the main window as 終了 does and waits for its thread's loop to end.
    ''' </summary>
    Public Sub [Stop]()
        If _main Is Nothing OrElse _main.IsDisposed Then Return
        Dim m As MainForm = _main
        Post(Sub() m.Close())
        WaitFor(Function() m.IsDisposed OrElse Not m.Visible, 10000, False)
        _main = Nothing
    End Sub

    ''' <summary>Runs f on the program's thread and returns its result.</summary>
    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Public Sub Run(ByVal a As Action)
        Main.Invoke(a)
    End Sub

    ''' <summary>Starts a on the program's thread without waiting, for what opens a modal window.</summary>
    Public Sub Post(ByVal a As Action)
        Main.BeginInvoke(a)
    End Sub

    ''' <summary>Polls cond (on the program's thread when onUi) until it holds or the time runs out.</summary>
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal timeoutMs As Integer = 5000, Optional ByVal onUi As Boolean = True) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(timeoutMs)
        Do
            If If(onUi, Run(cond), cond()) Then Return True
            If Date.Now > until Then Return False
            Thread.Sleep(50)
        Loop
    End Function

    ''' <summary>Waits for Mono's message box, closes it and returns its text.</summary>
    Public Function TakeMessage() As String
        Dim box As Form = Nothing
        Assert.True(WaitFor(Function()
                                box = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm")
                                Return box IsNot Nothing
                            End Function, 10000), "no message box")
        Return Run(Function()
                       box.Close()
                       Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                   End Function)
    End Function

    ''' <summary>The open form of type TForm once one is visible, or Nothing.</summary>
    Public Function OpenForm(Of TForm As Form)(Optional ByVal timeoutMs As Integer = 5000) As TForm
        Dim found As TForm = Nothing
        WaitFor(Function()
                    found = Application.OpenForms.OfType(Of TForm)().FirstOrDefault(Function(f) f.Visible)
                    Return found IsNot Nothing
                End Function, timeoutMs)
        Return found
    End Function
End Module
