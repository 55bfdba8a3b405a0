' Forms and My.Forms belong to one thread: each test runs its body on a fresh STA thread, and
' acts inside the program's modal dialogs from timers of that thread's message loop.
Module Ui
    Declare Function PlayKeyEvent Lib "user32" (message As Integer, vkCode As Integer, flags As Integer) As Integer

    Private failure As Exception

    Sub OnUiThread(body As Action)
        failure = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         If failure Is Nothing Then failure = ex
                                     End Try
                                     For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         f.Dispose()
                                     Next
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' Once a form of the given type shows, runs act on it; a failure closes that form.
    Sub WhenOpen(typeName As String, act As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = typeName AndAlso x.Visible)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   Try
                                       act(f)
                                   Catch ex As Exception
                                       If failure Is Nothing Then failure = ex
                                       f.Close()
                                   End Try
                               End Sub
        timer.Start()
    End Sub

    Sub Answer(caption As String)
        WhenOpen("MessageBoxForm", Sub(box) box.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick())
    End Sub

    ' The program's own way in: Startup's Core call, then the Writer shows and opens the menu,
    ' where inMenu acts.
    Function OpenMenu(inMenu As Action(Of Global.Writer.Menu)) As Global.Writer.Writer
        Global.Writer.Core.EnsureInitialized()
        WhenOpen("Menu", Sub(menu) inMenu(CType(menu, Global.Writer.Menu)))
        Dim writer = Global.Writer.My.MyProject.Forms.Writer
        writer.Show()
        Return writer
    End Function

    Sub WaitFor(done As Func(Of Boolean))
        Dim limit = Now.AddSeconds(15)
        Do Until done() OrElse failure IsNot Nothing
            If Now > limit Then Throw New TimeoutException()
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Sub SelectTab(menu As Global.Writer.Menu, index As Integer)
        CType(menu.Controls("tabs"), TabControl).SelectedIndex = index
    End Sub
End Module
