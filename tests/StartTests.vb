''' <summary>
''' Starts the whole program through its generated Main and checks what the user first meets: the
''' menu opens over the Writer, centred on the primary screen. The tab control comes from an
''' embedded assembly that has no file, and the key hook answers only while the menu is open.
''' </summary>
Public Class StartTests
    <Fact>
    Sub StartShowsWriterWithMenuCentredAndTabsFromCore()
        OnUiThread(Sub()
                       Dim owner As String = Nothing, centre As Point, tabs As Reflection.Assembly = Nothing, hooked As Integer
                       WhenOpen("Menu", Sub(menu)
                                            owner = menu.Owner.Name
                                            ' Doubling the menu's left edge and adding its width
                                            ' gives twice its centre. The Writer fills the primary
                                            ' screen, so this should equal the screen width: for
                                            ' example 760 × 2 + 400 = 1920.
                                            centre = New Point(menu.Left * 2 + menu.Width, menu.Top * 2 + menu.Height)
                                            tabs = menu.Controls("tabs").GetType().Assembly
                                            hooked = PlayKeyEvent(256, 27, 0)
                                            menu.Close()
                                            WhenOpen("Writer", Sub(writer) writer.Close())
                                        End Sub)
                       ' Main runs the message loop and returns only after the Writer has closed,
                       ' so the assertions below see the finished run.
                       Global.Writer.My.MyApplication.Main(New String() {})
                       Dim screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds
                       Assert.Equal("Writer", owner)
                       Assert.InRange(centre.X - screen.Width, -1, 1)
                       Assert.InRange(centre.Y - screen.Height, -1, 1)
                       ' Loaded by Core from the bytes embedded in Writer.exe, so it has no file.
                       Assert.Equal("JacksonSoft.CustomTabControl", tabs.GetName().Name)
                       Assert.Equal("", tabs.Location)
                       ' Core answers only for the embedded assembly; other names stay missing.
                       Assert.Throws(Of IO.FileNotFoundException)(Function() Reflection.Assembly.Load("Writer.Missing"))
                       Assert.Equal(1, hooked)
                       ' After the menu has closed the same Esc goes unhooked and answers -1.
                       Assert.Equal(-1, PlayKeyEvent(256, 27, 0))
                   End Sub)
    End Sub
End Class
