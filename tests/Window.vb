''' <summary>
''' Test helper: the window as the program makes it (My.Forms' default instance, shown so that its
''' Load runs), the steps a user takes on tab 1, and the closing of the modal dialogs that jobs open.
''' </summary>
Module Window

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "fertilizercalc-tests")

    Function Open() As fertilizer_calc.all_forms
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        fertilizer_calc.My.MyProject.Forms.all_forms = Nothing
        Dim form = fertilizer_calc.My.MyProject.Forms.all_forms
        form.Show()
        ' Each new window of a process opens lower on the screen than the last; the program has one.
        form.Location = Point.Empty
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Picks each crop in the list, adds it with + and types its yield.</summary>
    Sub AddCrops(form As fertilizer_calc.all_forms, ParamArray cropsAndYields As Object())
        For c = 0 To cropsAndYields.Length - 1 Step 2
            form.ComboBox1.SelectedItem = cropsAndYields(c)
            form.Button1d.PerformClick()
            form.Crop_info.Item(1, form.Crop_info.RowCount - 1).Value = cropsAndYields(c + 1).ToString()
        Next
    End Sub

    ''' <summary>Chickpea then wheat on a sandy loam with P 12, K 150, 2 % organic matter, strategy 2
    ''' and tillage, taken to the NPK row with ▶.</summary>
    Function TwoCropRotation() As fertilizer_calc.all_forms
        Dim form = Open()
        AddCrops(form, "Chickpea", 3750, "Wheat", 6000)
        form.P_soil.Value = 12
        form.K_soil.Value = 150
        form.OrgMat.Value = 2
        form.strat.SelectedIndex = 1
        form.CheckBox1.Checked = True
        form.Button2.PerformClick()
        Return form
    End Function

    ''' <summary>Lets the window take and paint what has come, as it does between a user's steps.</summary>
    Sub Wait(seconds As Double)
        Dim until = Date.Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
        Loop While Date.Now < until
    End Sub

    ''' <summary>Clicks a grid's cell and presses keys there on the test's display with Debian's
    ''' xdotool, as a user does; the window takes each event as it comes.</summary>
    Sub ClickAndPress(grid As DataGridView, column As Integer, row As Integer, ParamArray keys As String())
        Wait(0.3)
        Dim cell = grid.GetCellDisplayRectangle(column, row, False)
        Dim middle = grid.PointToScreen(New Point(cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2))
        Dim xdotool = Process.Start("xdotool", $"mousemove {middle.X} {middle.Y} click 1 sleep 0.2 " & String.Join(" sleep 0.1 ", keys))
        Do Until xdotool.HasExited
            Wait(0.05)
        Loop
        Wait(0.3)
    End Sub

    Function Csv() As String
        Return File.ReadAllText(Path.Combine(Folder, "output.csv"))
    End Function

    ''' <summary>Runs a step that opens a modal dialog, reads the dialog with look and closes it.</summary>
    Function Dialog(Of T)(stepThatOpensIt As Action, look As Func(Of Form, T)) As T
        Dim result As T
        Dim seen = False
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open.Modal AndAlso Not seen Then
                        seen = True
                        result = look(open)
                        open.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        stepThatOpensIt()
        timer.Stop()
        timer.Dispose()
        Assert.True(seen, "no dialog opened")
        Return result
    End Function

    ''' <summary>The caption and the text of the message box that a step opens.</summary>
    Function Message(stepThatOpensIt As Action) As String
        Return Dialog(stepThatOpensIt,
            Function(box) box.Text & vbLf & box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box).ToString())
    End Function
End Module
