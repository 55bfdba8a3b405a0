''' <summary>
''' Drives the real menu on top of the Writer form and checks how its two tabs stay in step. The New
''' Draft and Open Draft tabs share their goal text and their block choice, and each Start button is
''' enabled only when its settings pass. Pressing Enter in the goal box raises a message box, and
''' answering No leaves the menu open. The Open Draft tab adds a file's word count to the goal, and
''' only for .txt files. A key hook swallows window-switching keys, and only while the menu is open.
''' OnKeyDown marks the same kind of keys as handled.
''' </summary>
Public Class MenuTests
    <Fact>
    Sub StartFollowsTheSettingsRulesAndTheTabsMirrorEachOther()
        OnUiThread(Sub()
                       OpenMenu(Sub(menu)
                                                ' Typing into newGoal also fills openGoal. Both
                                                ' Start buttons are enabled only for "1" and "9998";
                                                ' empty, non-numeric, "0" and "9999" disable them,
                                                ' so the accepted edges tested are 1 and 9998. The
                                                ' loop ends with "9998" left in the box, and the
                                                ' steps below rely on that.
                                                For Each goal In {"", "abc", "0", "9999", "1", "9998"}
                                                    menu.newGoal.Text = goal
                                                    Assert.Equal(goal, menu.openGoal.Text)
                                                    Assert.Equal(goal = "1" Or goal = "9998", menu.newStart.Enabled And menu.openStart.Enabled)
                                                Next
                                                ' The block choice mirrors the same way: checking o2
                                                ' on the Open tab checks n2 on the New tab.
                                                menu.o2.Checked = True
                                                Assert.True(menu.n2.Checked)
                                                SelectTab(menu, 1)
                                                ' The goal of 9998 is valid, but the Open tab's
                                                ' Start stays disabled until a path is given.
                                                Assert.False(menu.openStart.Enabled)
                                                menu.openPath.Text = "draft.txt"
                                                ' Any non-empty path enables Start; no file is read
                                                ' at this point.
                                                Assert.True(menu.openStart.Enabled)
                                                menu.openPath.Text = ""
                                                menu.openGoal.Text = ""
                                                menu.o3.Checked = True
                                                ' With no block chosen the goal box hides, and the
                                                ' empty path still keeps Start disabled.
                                                Assert.False(menu.openStart.Enabled Or menu.openGoal.Visible)
                                                SelectTab(menu, 0)
                                                ' The New tab needs no path, so with no block it can
                                                ' start even though the goal is empty.
                                                Assert.True(menu.n3.Checked And menu.newStart.Enabled)
                                                Assert.False(menu.newGoal.Visible)
                                                menu.Close()
                                            End Sub)
                       ' Closing the menu without starting returns to Writer_Shown with method
                       ' still 0, so the Writer stays as the one open form and its timers never
                       ' start.
                       WaitFor(Function() Application.OpenForms.Count = 1)
                   End Sub)
    End Sub

    <Fact>
    Sub EnterInTheGoalBoxAsksAndNoGoesBackToTheMenu()
        OnUiThread(Sub()
                       Dim asked = False
                       Dim writer = OpenMenu(Sub(menu)
                                                menu.newGoal.Text = "5"
                                                menu.newGoal.Focus()
                                                ' The message box is modal, so SendWait does not
                                                ' return until it closes. The No click therefore has
                                                ' to be armed beforehand, and it runs from a timer
                                                ' inside the box's message loop.
                                                WhenOpen("MessageBoxForm", Sub(box)
                                                                               asked = True
                                                                               box.Controls.OfType(Of Button)().First(Function(b) b.Text = "No").PerformClick()
                                                                           End Sub)
                                                SendKeys.SendWait("{ENTER}")
                                                WaitFor(Function() asked)
                                                Assert.True(menu.Visible)
                                                menu.Close()
                                            End Sub)
                       WaitFor(Function() Application.OpenForms.Count = 1)
                       ' Answering No and closing the menu leaves method at 0 and the text area
                       ' hidden.
                       Assert.Equal(0, writer.method)
                       Assert.False(writer.textAreaPanel.Visible)
                   End Sub)
    End Sub

    ' Opens path on the Open Draft tab with a word goal of 300, as a user would.
    Private Function OpenDraft(path As String) As Global.Writer.Writer
        ' A start with a block asks for confirmation first, so the Yes answer is armed before the
        ' menu opens.
        Answer("Yes")
        Dim writer = OpenMenu(Sub(menu)
                                  SelectTab(menu, 1)
                                  menu.openPath.Text = path
                                  menu.openGoal.Text = "300"
                                  menu.openStart.PerformClick()
                              End Sub)
        WaitFor(Function() writer.method = 1)
        Return writer
    End Function

    <Fact>
    Sub OpenDraftLoadsATxtFileAndAddsItsWordsToTheGoal()
        ' The draft holds 1200 words, so a goal of 300 typed on the Open tab should become 1200 +
        ' 300 = 1500.
        Dim text = String.Join(" ", Enumerable.Repeat("word", 1200))
        Dim draft = IO.Path.GetTempFileName() & ".txt"
        ' This name ends in ".txt.md", so it checks that the extension, not the name, decides
        ' whether a file is loaded.
        Dim notTxt = draft & ".md"
        IO.File.WriteAllText(draft, text)
        IO.File.WriteAllText(notTxt, text)
        OnUiThread(Sub()
                       Dim writer = OpenDraft(draft)
                       Assert.Equal(1500, writer.goal)
                       ' The loaded text gains a trailing space, ready for the next typed word.
                       Assert.Equal(text & " ", writer.textArea.Text)
                       Assert.Equal(draft, writer.openedFile)
                   End Sub)
        OnUiThread(Sub()
                       Dim writer = OpenDraft(notTxt)
                       Assert.Equal(300, writer.goal)
                       ' A file that is not .txt is not loaded, and the goal stays at the typed
                       ' 300.
                       Assert.Equal("", writer.textArea.Text)
                   End Sub)
    End Sub

    <Fact>
    Sub HookEatsSwitchingKeysWhileTheMenuIsOpen()
        OnUiThread(Sub()
                       Dim answers As New List(Of Integer)
                       OpenMenu(Sub(menu)
                                    ' Alt+Tab, Alt+Esc (key up), Esc, left and right Windows keys; then A and a bare Tab.
                                    For Each key In {({256, 9, 32}), ({261, 27, 32}), ({256, 27, 0}), ({260, 91, 1}), ({257, 92, 1}), ({256, 65, 0}), ({256, 9, 0})}
                                        answers.Add(PlayKeyEvent(key(0), key(1), key(2)))
                                    Next
                                    menu.Close()
                                End Sub)
                       WaitFor(Function() Application.OpenForms.Count = 1)
                       answers.Add(PlayKeyEvent(256, 27, 0))
                       ' The five switching keys are answered with 1 and the plain keys with 0.
                       ' Once the menu has closed the same Esc gets -1, which shows the hook lives
                       ' only as long as the menu.
                       Assert.Equal({1, 1, 1, 1, 1, 0, 0, -1}, answers)
                   End Sub)
    End Sub

    <Fact>
    Sub MenuIgnoresAltF4AltTabAndTheWindowsKeys()
        ' OnKeyDown is protected, so the test reaches it through reflection to feed the menu key
        ' events directly.
        Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        OnUiThread(Sub()
                       OpenMenu(Sub(menu)
                                    For Each key In {Keys.Alt Or Keys.F4, Keys.Alt Or Keys.Tab, Keys.LWin, Keys.RWin, Keys.F4, Keys.A}
                                        Dim e As New KeyEventArgs(key)
                                        onKeyDown.Invoke(menu, {e})
                                        ' Alt+F4, Alt+Tab and both Windows keys must come back
                                        ' both handled and suppressed, while a bare F4 and A pass
                                        ' through untouched.
                                        Assert.Equal(key <> Keys.F4 And key <> Keys.A, e.Handled And e.SuppressKeyPress)
                                    Next
                                    menu.Close()
                                End Sub)
                       WaitFor(Function() Application.OpenForms.Count = 1)
                   End Sub)
    End Sub
End Class
