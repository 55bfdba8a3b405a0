Public Class Writer

    ' Set by the menu: 1 word goal, 2 time goal (goal in seconds), 3 no block.
    Public goal As Integer
    Public method As Integer
    Public openedFile As String = ""
    Dim elapsed As Integer
    Dim autoSaveFile As String

    Private Sub Writer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Bounds = Screen.PrimaryScreen.Bounds
    End Sub

    ' Inside a Form a bare Menu is Form.Menu, so the menu form is reached through My.Forms.
    Private Sub Writer_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        My.Forms.Menu.ShowDialog(Me)
        If method <> 0 Then
            ' The auto-save file is named for the session's start, so no earlier one is overwritten.
            autoSaveFile = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Writer draft " & Now.ToString("yyyy-MM-dd HH.mm.ss") & ".txt")
            progressTimer.Start()
            autoSaveTimer.Start()
        End If
    End Sub

    Private Sub progressTimer_Tick(sender As Object, e As EventArgs) Handles progressTimer.Tick
        Dim done As Integer
        elapsed += 1
        If method = 1 Then
            done = textArea.Text.Split(New Char() {" "c, ChrW(13), ChrW(10)}, StringSplitOptions.RemoveEmptyEntries).Length
        ElseIf method = 2 Then
            done = elapsed
        Else
            Exit Sub
        End If
        progressBar.Value = Math.Min(100, done * 100 \ goal)
        If done >= goal Then
            saveAndQuit.Visible = True
        End If
    End Sub

    ' Until the goal is reached and Save and Quit shows, a block refuses every close.
    Private Sub Writer_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If (method = 1 Or method = 2) And Not saveAndQuit.Available Then
            e.Cancel = True
        End If
    End Sub

    Private Sub saveAndQuit_Click(sender As Object, e As EventArgs) Handles saveAndQuit.Click
        If StrComp(openedFile, "") = 0 Then
            Dim fd As SaveFileDialog = New SaveFileDialog()
            fd.Title = "Save Draft"
            fd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            fd.Filter = "Text files (*.txt)|*.txt"
            If fd.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            openedFile = fd.FileName
        End If
        IO.File.WriteAllText(openedFile, textArea.Text)
        Me.Close()
    End Sub

    Private Sub snooze_Click(sender As Object, e As EventArgs) Handles snooze.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub autoSaveTimer_Tick(sender As Object, e As EventArgs) Handles autoSaveTimer.Tick
        IO.File.WriteAllText(autoSaveFile, textArea.Text)
    End Sub

    ''' <summary>
    ''' Returns a copy of the image drawn with its alpha scaled by opacity (0 to 1).
    ''' </summary>
    Public Function SetOpacity(ByVal image As Image, ByVal opacity As Single) As Image
        Dim result As New Bitmap(image.Width, image.Height)
        Dim matrix As New Imaging.ColorMatrix()
        matrix.Matrix33 = opacity
        Dim attributes As New Imaging.ImageAttributes()
        attributes.SetColorMatrix(matrix, Imaging.ColorMatrixFlag.Default, Imaging.ColorAdjustType.Bitmap)
        Using g As Graphics = Graphics.FromImage(result)
            g.DrawImage(image, New Rectangle(0, 0, image.Width, image.Height), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attributes)
        End Using
        Return result
    End Function
End Class
