''' <summary>
''' Startup form that collects a session mode and goal for either a new draft or an opened .txt
''' draft, then sets up the Writer form's state and closes. On load it centres itself and installs a
''' system-wide low-level keyboard hook, which is removed in the Closing handler. Paired option
''' boxes (n1–n3 on the new-draft tab, o1–o3 on the open tab) and the two goal boxes mirror each
''' other. Every change funnels into validateSettings, which decides whether the Start buttons are
''' enabled. start then fills Writer.goal and Writer.method, using the opened file's word count
''' where it applies.
''' </summary>
Public Class Menu

    Dim fileName As String = ""
    Dim intLLKey As IntPtr

    Private Const WH_KEYBOARD_LL = 13
    ''' <summary>
    ''' The delegate is kept in a field so the garbage collector cannot reclaim it while native code
    ''' still holds a pointer to it for the lifetime of the hook.
    ''' </summary>
    Private hooker As LowLevelKeyboardProcDelegate = AddressOf LowLevelKeyboardProc

    Public Delegate Function LowLevelKeyboardProcDelegate(nCode As Integer, wParam As Integer, ByRef lParam As KBDLLHOOKSTRUCT) As Integer

    Public Declare Function SetWindowsHookEx Lib "user32" Alias "SetWindowsHookExA" (ByVal idHook As Integer, ByVal lpfn As LowLevelKeyboardProcDelegate, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Public Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hHook As IntPtr) As Boolean
    Public Declare Function CallNextHookEx Lib "user32" (ByVal hHook As IntPtr, ByVal nCode As Integer, ByVal wParam As Integer, ByRef lParam As KBDLLHOOKSTRUCT) As Integer

    Public Structure KBDLLHOOKSTRUCT
        Public vkCode As Integer
        Public scanCode As Integer
        Public flags As Integer
        Public time As Integer
        Public dwExtraInfo As Integer
    End Structure

    Private Sub Menu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim screenWidth = Screen.PrimaryScreen.Bounds.Width
        Dim screenHeight = Screen.PrimaryScreen.Bounds.Height
        Dim xPos = screenWidth - Me.Width
        Dim yPos = screenHeight - Me.Height
        ' Centres the form on the primary screen. For example, a 1920-wide screen and a 600-wide
        ' form give xPos 1320, so the left edge is at 660.
        Me.Location = New Point(xPos / 2, yPos / 2)
        ' A thread id of 0 hooks keyboard input from every thread on the desktop. Windows calls
        ' LowLevelKeyboardProc on this UI thread's message loop.
        intLLKey = SetWindowsHookEx(WH_KEYBOARD_LL, hooker, System.IntPtr.Zero, 0)
    End Sub

    Private Sub Menu_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Without this, the hook would stay installed until the process exits.
        UnhookWindowsHookEx(intLLKey)
    End Sub

    'Block Alt+Tab, Alt+Esc, Esc and the Windows keys
    Private Function LowLevelKeyboardProc(nCode As Integer, wParam As Integer, ByRef lParam As KBDLLHOOKSTRUCT) As Integer
        Dim blnEat As Boolean = False

        ' 256/257 and 260/261 are the key-down/key-up and system-key-down/system-key-up messages.
        ' Any other message passes straight through.
        Select Case wParam
            Case 256, 257, 260, 261
                ' Flags 32 is the Alt-down bit. The flags must match exactly, so any other
                ' flag bit lets the key pass.
                If lParam.vkCode = Keys.Tab AndAlso lParam.flags = 32 Then
                    blnEat = True
                ElseIf lParam.vkCode = Keys.Escape AndAlso lParam.flags = 32 Then
                    blnEat = True
                ElseIf lParam.vkCode = Keys.Escape AndAlso lParam.flags = 0 Then
                    blnEat = True
                ElseIf lParam.vkCode = Keys.LWin AndAlso lParam.flags = 1 Then
                    blnEat = True
                ElseIf lParam.vkCode = Keys.RWin AndAlso lParam.flags = 1 Then
                    blnEat = True
                End If
        End Select

        If blnEat = True Then
            ' A nonzero return swallows the keystroke so that no other window receives it.
            Return 1
        Else
            Return CallNextHookEx(System.IntPtr.Zero, nCode, wParam, lParam)
        End If

    End Function

    ''' <summary>
    ''' Enables both Start buttons only when the settings are usable. In the third mode no goal is
    ''' needed, so the goal fields are hidden and only an empty path on the open tab blocks
    ''' starting. Otherwise both goal boxes must be non-empty numbers and newGoal must lie strictly
    ''' between 0 and 9999. For example, "10" enables the buttons, while "9999", "0" or "abc"
    ''' disable them.
    ''' </summary>
    Private Sub validateSettings()
        If n3.Checked = True And o3.Checked = True Then
            newGoal.Visible = False
            nText.Visible = False
            openGoal.Visible = False
            oText.Visible = False
            If (tabs.SelectedIndex = 1 And StrComp(openPath.Text, "") = 0) Then
                newStart.Enabled = False
                openStart.Enabled = False
            Else
                newStart.Enabled = True
                openStart.Enabled = True
            End If
        Else
            newGoal.Visible = True
            nText.Visible = True
            openGoal.Visible = True
            oText.Visible = True
            If IsNumeric(newGoal.Text) = True And IsNumeric(openGoal.Text) = True And StrComp(newGoal.Text, "") <> 0 And StrComp(openGoal.Text, "") <> 0 Then
                ' Only newGoal is range-checked; openGoal is kept equal to it by the TextChanged
                ' handlers.
                If newGoal.Text > 0 And newGoal.Text < 9999 Then
                    If (n1.Checked = True Or n2.Checked = True) And (o1.Checked = True Or o2.Checked = True) Then
                        If (tabs.SelectedIndex = 1 And StrComp(openPath.Text, "") = 0) Then
                            newStart.Enabled = False
                            openStart.Enabled = False
                        Else
                            newStart.Enabled = True
                            openStart.Enabled = True
                        End If
                    Else
                        newStart.Enabled = False
                        openStart.Enabled = False
                    End If
                Else
                    newStart.Enabled = False
                    openStart.Enabled = False
                End If
            Else
                newStart.Enabled = False
                openStart.Enabled = False
            End If

        End If
    End Sub

    Private Sub start(sender As Object, e As EventArgs) Handles newStart.Click, openStart.Click
        ' Reset first, because the open-tab branch may seed the goal with the file's existing word
        ' count.
        Writer.goal = 0
        If n3.Checked = False Then
            Dim response As Windows.Forms.DialogResult = MessageBox.Show("You won't be able to quit Cold Turkey Writer until you reach your goal." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Are you sure you want to start this block?", "Cold Turkey Writer", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If response = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        If (tabs.SelectedIndex = 1) Then
            fileName = openPath.Text
            Try
                If System.IO.File.Exists(fileName) Then
                    ' Files not ending in ".txt" skip loading, so the goal stays 0 and the session
                    ' still starts with whatever text the editor holds.
                    If (StrComp(System.IO.Path.GetFileName(fileName).Substring(System.IO.Path.GetFileName(fileName).Length - 4, 4), ".txt") <> 0) Then
                        Exit Try
                    End If
                    Writer.textArea.Text = System.IO.File.ReadAllText(fileName)
                    ' Counts words by splitting on spaces, CR and LF, with empty pieces dropped.
                    ' "a  b\r\nc" therefore gives 3.
                    Dim words() As String = Writer.textArea.Text.Split(New Char() {" "c, ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
                    Writer.goal = words.Length
                End If

            Catch ex As Exception
                MsgBox("The file you selected couldn't be opened by Cold Turkey Writer. Please check it's file permissions and ensure the file uses utf-8 encoding." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Cold Turkey Writer will now quit.", , "Error Opening File")
                End
            End Try
        End If

        If n1.Checked = True Then
            Writer.method = 1
            ' The entered goal is added to the existing count. A 250-word file with a goal of 500
            ' gives Writer.goal 750.
            Writer.goal = Writer.goal + CInt(newGoal.Text)
            Writer.textAreaPanel.Visible = True
            Writer.progressBar.Visible = True
            Writer.logo.Image = Writer.SetOpacity(My.Resources.logo, 0.25F)
        ElseIf n2.Checked = True Then
            Writer.method = 2
            ' This mode replaces any file word count with the entered number times 60. For
            ' example, 25 becomes 1500.
            Writer.goal = CInt(newGoal.Text * 60)
            Writer.textAreaPanel.Visible = True
            Writer.progressBar.Visible = True
            Writer.logo.Image = Writer.SetOpacity(My.Resources.logo, 0.25F)
        Else
            Writer.method = 3
            Writer.progressBar.Value = 100
            Writer.textAreaPanel.Visible = True
            Writer.snooze.Visible = True
            Writer.saveAndQuit.Visible = True
        End If

        ' The opened path is recorded only when the loaded text is longer than 5 characters.
        ' Shorter files are not remembered as openedFile.
        If (tabs.SelectedIndex = 1) And Writer.textArea.Text.Length > 5 Then
            Writer.textArea.AppendText(" ")
            Writer.openedFile = fileName
        End If
        Writer.textArea.ScrollToCaret()
        Writer.textArea.Focus()

        ' Closing raises Menu_Closing, which removes the keyboard hook.
        Me.Close()
    End Sub

    Private Sub Menu_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Form-level suppression of Alt+F4 and Alt+Tab, alongside the global hook.
        If e.KeyCode = Keys.F4 And e.Modifiers = Keys.Alt Then
            e.SuppressKeyPress = True
            e.Handled = True
        End If
        If e.KeyCode = Keys.Tab And e.Modifiers = Keys.Alt Then
            e.SuppressKeyPress = True
            e.Handled = True
        End If
        If (e.KeyCode = Keys.LWin Or e.KeyCode = Keys.RWin Or e.Modifiers = Keys.LWin Or e.Modifiers = Keys.RWin) Then
            e.SuppressKeyPress = True
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Quitting from the menu ends the process directly rather than closing the form.
    ''' </summary>
    Private Sub newQuit_Click(sender As Object, e As EventArgs) Handles newQuit.Click
        End
    End Sub

    Private Sub openQuit_Click(sender As Object, e As EventArgs) Handles openQuit.Click
        End
    End Sub

    ''' <summary>
    ''' Checking an option checks its partner on the other tab. The partner's handler then sets this
    ''' one again, but it is already checked, so no further event fires and the round trip stops.
    ''' </summary>
    Private Sub n1_CheckedChanged(sender As Object, e As EventArgs) Handles n1.CheckedChanged
        If n1.Checked = True Then
            o1.Checked = True
            validateSettings()
        End If
    End Sub

    Private Sub n2_CheckedChanged(sender As Object, e As EventArgs) Handles n2.CheckedChanged
        If n2.Checked = True Then
            o2.Checked = True
            validateSettings()
        End If
    End Sub

    Private Sub n3_CheckedChanged(sender As Object, e As EventArgs) Handles n3.CheckedChanged
        If n3.Checked = True Then
            o3.Checked = True
            validateSettings()
        End If
    End Sub

    Private Sub o1_CheckedChanged(sender As Object, e As EventArgs) Handles o1.CheckedChanged
        If o1.Checked = True Then
            n1.Checked = True
            validateSettings()

        End If
    End Sub

    Private Sub o2_CheckedChanged(sender As Object, e As EventArgs) Handles o2.CheckedChanged
        If o2.Checked = True Then
            n2.Checked = True
            validateSettings()
        End If
    End Sub

    Private Sub o3_CheckedChanged(sender As Object, e As EventArgs) Handles o3.CheckedChanged
        If o3.Checked = True Then
            n3.Checked = True
            validateSettings()
        End If
    End Sub

    Private Sub newGoal_TextChanged(sender As Object, e As EventArgs) Handles newGoal.TextChanged
        ' Copies the text to the other tab's box. The copied value is unchanged on the way back,
        ' so the mutual TextChanged handlers stop after one round.
        openGoal.Text = newGoal.Text
        validateSettings()
    End Sub

    Private Sub openGoal_TextChanged(sender As Object, e As EventArgs) Handles openGoal.TextChanged
        newGoal.Text = openGoal.Text
        validateSettings()
    End Sub

    Private Sub tabs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabs.SelectedIndexChanged
        validateSettings()
    End Sub

    ''' <summary>
    ''' Also fires when openBrowse fills the path, so a picked file re-enables Start.
    ''' </summary>
    Private Sub openPath_TextChanged(sender As Object, e As EventArgs) Handles openPath.TextChanged
        validateSettings()
    End Sub

    Private Sub openBrowse_Click(sender As Object, e As EventArgs) Handles openBrowse.Click
        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.Title = "Open Draft"
        fd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ' Limits the picker to .txt files, matching the extension check in start.
        fd.Filter = "Text files (*.txt)|*.txt"
        fd.FilterIndex = 1
        fd.RestoreDirectory = True
        If fd.ShowDialog() = DialogResult.OK Then
            openPath.Text = fd.FileName
        End If
    End Sub


    Private Sub Menu_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        newGoal.Focus()
    End Sub

    Private Sub newGoal_KeyDown(sender As Object, e As KeyEventArgs) Handles newGoal.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' PerformClick does nothing while the button is disabled, so Enter cannot bypass
            ' validateSettings.
            newStart.PerformClick()
        End If
    End Sub

    Private Sub openGoal_KeyDown(sender As Object, e As KeyEventArgs) Handles openGoal.KeyDown
        If e.KeyCode = Keys.Enter Then
            openStart.PerformClick()
        End If
    End Sub
End Class
