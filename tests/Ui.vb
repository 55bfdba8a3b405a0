Imports System.Threading

' Forms and My.Forms belong to one thread: each test runs its body on a fresh STA thread.
Module Ui
    Declare Function PlayKeyEvent Lib "user32" (message As Integer, vkCode As Integer, flags As Integer) As Integer

    Sub OnUiThread(body As Action)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' Once a form of the given type opens, runs act on it from a timer of this thread's loop.
    Sub WhenOpen(typeName As String, act As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer() With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name = typeName AndAlso f.Visible Then
                                           timer.Stop()
                                           act(f)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub
End Module
