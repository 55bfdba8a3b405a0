''' <summary>
''' Exercises the Writer form after the menu starts a session, for each mode. With a word goal,
''' progress counts the words typed. With a time goal, progress counts progressTimer ticks. Until
''' the goal is reached, closing is refused and Save and Quit stays hidden. No block shows Save and
''' Snooze at once. Further tests check saving to the opened file, auto-saving into My Documents and
''' the strip's highlight colour.
''' </summary>
Public Class WriterTests
    ''' <summary>
    ''' Starting with no block raises no confirmation box, so no answer is armed here.
    ''' </summary>
    Private Function StartNoBlock() As Global.Writer.Writer
        Dim writer = OpenMenu(Sub(menu)
                                  menu.n3.Checked = True
                                  menu.newStart.PerformClick()
                              End Sub)
        WaitFor(Function() writer.method = 3)
        Return writer
    End Function

    <Fact>
    Sub WordGoalBlocksClosingUntilTheWordsAreTyped()
        OnUiThread(Sub()
                       Answer("Yes")
                       Dim writer = OpenMenu(Sub(menu)
                                                ' FormatNumber writes "3.0" in the current culture's
                                                ' decimal format, so the goal box must accept a
                                                ' locale-formatted number.
                                                menu.newGoal.Text = FormatNumber(3, 1)
                                                menu.newStart.PerformClick()
                                            End Sub)
                       WaitFor(Function() writer.method = 1)
                       Assert.InRange(CType(writer.logo.Image, Bitmap).GetPixel(0, 0).A, 63, 64)
                       ' Splitting on space, CR and LF and dropping empties counts two words here,
                       ' so the bar shows 2 * 100 \ 3 = 66.
                       writer.textArea.Text = "one  two" & vbCrLf
                       WaitFor(Function() writer.progressBar.Value = 66)
                       ' FormClosing cancels this close because Save and Quit is not yet
                       ' available, so the form stays visible.
                       writer.Close()
                       Assert.True(writer.Visible)
                       Assert.False(writer.saveAndQuit.Available)
                       ' A third word reaches the goal: the bar caps at 100 and Save and Quit
                       ' appears.
                       writer.textArea.Text &= "three"
                       WaitFor(Function() writer.saveAndQuit.Available)
                       Assert.Equal(100, writer.progressBar.Value)
                       ' With the goal reached the close goes through, and the shown form is
                       ' disposed.
                       writer.Close()
                       Assert.True(writer.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Sub TimeGoalIsReachedBySecondsElapsed()
        OnUiThread(Sub()
                       Answer("Yes")
                       Dim writer = OpenMenu(Sub(menu)
                                                menu.n2.Checked = True
                                                menu.newGoal.Text = FormatNumber(1.5, 1)
                                                menu.newStart.PerformClick()
                                            End Sub)
                       WaitFor(Function() writer.method = 2)
                       ' The goal of 1.5 is stored as seconds: 1.5 × 60 = 90.
                       Assert.Equal(90, writer.goal)
                       ' Lowering the goal lets the test finish quickly: each tick adds one to
                       ' elapsed, and two ticks give 2 * 100 \ 2 = 100.
                       writer.goal = 2
                       WaitFor(Function() writer.saveAndQuit.Available)
                       Assert.Equal(100, writer.progressBar.Value)
                   End Sub)
    End Sub

    <Fact>
    Sub NoBlockShowsSaveAndSnoozeAtOnceAndNeverBlocks()
        OnUiThread(Sub()
                       Dim writer = StartNoBlock()
                       Assert.True(writer.textAreaPanel.Visible)
                       ' With no block there is no goal to reach, so Save and Quit shows from the
                       ' start and the close below is never refused.
                       Assert.True(writer.snooze.Available And writer.saveAndQuit.Available)
                       writer.Close()
                       Assert.True(writer.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Sub SnoozeMinimisesTheWriter()
        OnUiThread(Sub()
                       Dim writer = StartNoBlock()
                       writer.snooze.PerformClick()
                       WaitFor(Function() writer.WindowState = FormWindowState.Minimized)
                   End Sub)
    End Sub

    <Fact>
    Sub SaveAndQuitWritesTheOpenedFileAndCloses()
        Dim path = IO.Path.GetTempFileName() & ".txt"
        IO.File.WriteAllText(path, "an old draft")
        OnUiThread(Sub()
                       Dim writer = OpenMenu(Sub(menu)
                                                SelectTab(menu, 1)
                                                menu.openPath.Text = path
                                                menu.o3.Checked = True
                                                ' Opening with no block skips the confirmation box
                                                ' and keeps the file path as openedFile.
                                                menu.openStart.PerformClick()
                                            End Sub)
                       WaitFor(Function() writer.method = 3)
                       writer.textArea.AppendText("and more")
                       ' Because openedFile is set, no save dialog appears: the text is written
                       ' straight to that file and the form closes.
                       writer.saveAndQuit.PerformClick()
                       Assert.True(writer.IsDisposed)
                   End Sub)
        ' The loaded text ended with an added space, so the appended words join it as "an old
        ' draft and more".
        Assert.Equal("an old draft and more", IO.File.ReadAllText(path))
    End Sub

    <Fact>
    Sub AutoSaveWritesTheTextIntoMyDocuments()
        ' Mono reads HOME once, at start: the README's test command points it at a temporary folder.
        Dim documents = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' The auto-save file is named for the session's start time, so the test finds it by
        ' comparing against the files that were already there.
        Dim before = IO.Directory.GetFiles(documents)
        Dim saved As Func(Of String()) = Function() IO.Directory.GetFiles(documents).Except(before).ToArray()
        OnUiThread(Sub()
                       Dim writer = StartNoBlock()
                       ' Shortening the interval makes an auto-save happen within the wait.
                       writer.autoSaveTimer.Interval = 100
                       writer.textArea.Text = "saved for me"
                       WaitFor(Function() saved().Length = 1 AndAlso IO.File.ReadAllText(saved()(0)) = "saved for me")
                   End Sub)
        IO.File.Delete(saved()(0))
    End Sub

    <Fact>
    Sub StripHighlightsTheSelectedItem()
        OnUiThread(Sub()
                       Dim writer = StartNoBlock()
                       writer.saveAndQuit.Select()
                       Dim image As New Bitmap(writer.strip.Width, writer.strip.Height)
                       writer.strip.DrawToBitmap(image, New Rectangle(Point.Empty, image.Size))
                       Dim inside = writer.saveAndQuit.Bounds
                       ' After Save and Quit is selected, a point just inside its bounds must be
                       ' painted in the highlight colour.
                       Assert.Equal(Color.FromArgb(208, 235, 250).ToArgb(), image.GetPixel(inside.Left + 3, inside.Top + 3).ToArgb())
                   End Sub)
    End Sub
End Class
