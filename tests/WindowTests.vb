''' <summary>Print and the Info menu of each tab.</summary>
Public Class WindowTests

    <Fact>
    Sub Print_previews_the_drawn_window_on_the_default_printer()
        ' TwoCropRotation stops on tab 2 with the NPK row, and Button3c fills the results grid, so
        ' the printed page has tank colours to draw.
        Dim form = Window.TwoCropRotation()
        form.Button3c.PerformClick()
        ' Lets the window paint the new grid before printing captures it.
        Window.Wait(0.5)
        Dim page = Window.Dialog(Sub() form.button_p.PerformClick(),
            Function(dialog)
                Dim document = CType(dialog, PrintPreviewDialog).Document
                Assert.True(document.PrinterSettings.IsDefaultPrinter)
                Assert.True(document.DefaultPageSettings.Landscape)
                ' The preview dialog's document is printed again through a PreviewPrintController,
                ' which yields the page as an image instead of paper.
                Dim preview As New Printing.PreviewPrintController()
                document.PrintController = preview
                document.Print()
                ' Single fails if the window spills onto more than one page.
                Return preview.GetPreviewPageInfo().Single().Image
            End Function)
        ' Tank 1's colour: only the results grid and its legend draw it, not the form's background.
        Dim bitmap As New Bitmap(page)
        ' Scanning every eighth pixel row, over all columns, keeps the GetPixel loop short.
        Assert.Contains(Enumerable.Range(0, bitmap.Width).SelectMany(Function(x) Enumerable.Range(0, bitmap.Height).Where(Function(y) y Mod 8 = 0).Select(Function(y) bitmap.GetPixel(x, y).ToArgb())), Function(argb) argb = Color.LightBlue.ToArgb())
    End Sub

    <Fact>
    Sub Every_Info_menu_shows_credits_manual_reading_and_about()
        Dim viewer = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "viewer"))
        ' The viewer folder, three levels above the test binaries, goes first on the
        ' colon-separated PATH, so programs started by name are found there first.
        Environment.SetEnvironmentVariable("PATH", viewer & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim form = Window.Open()
        Dim opened = Path.Combine(Window.Folder, "opened")
        For Each menu In {form.InfoToolStripMenuItem, form.InfoToolStripMenuItem1, form.InfoToolStripMenuItem2}
            Dim items = menu.DropDownItems
            ' Deleting the log first makes the lines read below come from this menu's clicks only.
            File.Delete(opened)
            Assert.StartsWith("Credits  " & vbLf & "* Brinley T.", Window.Message(Sub() items(0).PerformClick()))
            items(1).PerformClick()
            ' Window.Open made Window.Folder the current directory, so the embedded PDFs are
            ' written there.
            Assert.Equal(fertilizer_calc.My.Resources.manual, File.ReadAllBytes(Path.Combine(Window.Folder, "test1.pdf")))
            items(2).PerformClick()
            Assert.Equal(fertilizer_calc.My.Resources.reading, File.ReadAllBytes(Path.Combine(Window.Folder, "test.pdf")))
            Assert.Contains("Copyright ©2020. Alex Example.", Window.Message(Sub() items(3).PerformClick()))
            ' Each opener runs in its own process, so they may note their files in either order.
            Dim until = Date.Now.AddSeconds(5)
            ' Waits at most five seconds for both file names to be noted.
            Do While (Not File.Exists(opened) OrElse File.ReadAllLines(opened).Length < 2) AndAlso Date.Now < until
                Window.Wait(0.1)
            Loop
            Assert.Equal({"test.pdf", "test1.pdf"}, File.ReadAllLines(opened).OrderBy(Function(name) name))
        Next
    End Sub
End Class
