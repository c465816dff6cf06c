<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The main window, its menu, the calculator window it opens and its two dialogs.</summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Shows the window before checking so the menu strip and icon are read from a live form; the
    ''' menu check compares the three top-level captions in order, ampersands included, so renaming
    ''' or reordering any of them fails it.
    ''' </summary>
    <Fact>
    Public Sub MainWindowStartsWithItsMenu()
        Using main As New MDI_SS()
            main.Show()
            Assert.True(main.IsMdiContainer)
            Assert.Equal("Sample Sizes for Clinical, Laboratory and Epidemiology Studies", main.Text)
            Assert.Equal({"Sample Size Calculator", "&Windows", "&Help"},
                         main.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(it) it.Text).ToArray())
            Assert.NotNull(main.Icon)
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MenuItemOpensItsCalculatorWithLabelsAndGuide()
        Using main As New MDI_SS()
            Dim calc As Table_SS = OpenCalculator(main, "ComparisonOfTwoProportionsToolStripMenuItem")
            ' The expected values come from Para_Collection for code 31 rather than fixed text:
            ' the asserts treat pr(0) as the window title, the remaining entries as row labels in
            ' grid order, and the row pv(2) names as read-only.
            Dim pr(-1) As String, pv(-1) As Integer
            Call Para_Collection(31, pr, pv)
            Assert.Equal(31, calc.p3code)
            Assert.Equal(pr(0), calc.Text)
            Assert.Equal(pr.Length - 1, calc.DGOption.RowCount)
            Assert.Equal("Significance level, α", CStr(calc.DGOption.Rows(0).Cells(0).Value))
            Assert.Equal(pr(pr.Length - 1), CStr(calc.DGOption.Rows(calc.DGOption.RowCount - 1).Cells(0).Value))
            Assert.True(calc.DGOption.Rows(pv(2)).ReadOnly)
            ' Making row 2 current should fill the guide box; the expected requirement text comes
            ' from RTBp3_ParaGuide with the same code and that row's label, and the guide must
            ' also start with the calculator's title.
            calc.DGOption.CurrentCell = calc.DGOption.Rows(2).Cells(1)
            Dim rq As String = ""
            RTBp3_ParaGuide(31, CStr(calc.DGOption.Rows(2).Cells(0).Value), 3, rq)
            Assert.StartsWith(pr(0), calc.RTBp3_Guide.Text)
            Assert.Contains(rq, calc.RTBp3_Guide.Text)
            main.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The key filter lets "1.2.3" and ".0" through. Leaving the cell shows an "Invalid Input"
    ''' message, no number for the first and α outside (0, 1) for the second, and keeps the text in
    ''' the editor.
    ''' </summary>
    <Theory>
    <InlineData("1.2.3")>
    <InlineData(".0")>
    Public Sub TextThatIsNoValidNumberIsRefused(typed As String)
        Using main As New MDI_SS()
            Dim calc As Table_SS = OpenCalculator(main, "ComparisonOfTwoProportionsToolStripMenuItem")
            Dim grid As DataGridView = calc.DGOption
            Dim caption As String = Nothing
            ' Under Mono a message box is a form of its own, closed here once it shows.
            Dim tmr As New Timer With {.Interval = 50}
            ' The check runs every 50 ms because the message box blocks the cell change below; on
            ' the first box it finds, the timer stops itself, records the caption and closes the
            ' box so validation can return.
            AddHandler tmr.Tick, Sub()
                                     Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                     If box IsNot Nothing Then
                                         tmr.Stop()
                                         caption = box.Text
                                         box.Close()
                                     End If
                                 End Sub
            tmr.Start()
            ' Editing α in row 0 and then moving to row 1 triggers validation on leaving the cell;
            ' the asserts expect the current cell to stay in row 0 with the typed text still in
            ' the editor.
            grid.CurrentCell = grid.Rows(0).Cells(1)
            grid.BeginEdit(False)
            grid.EditingControl.Text = typed
            grid.CurrentCell = grid.Rows(1).Cells(1)
            ' Disposing stops the timer, so it cannot close message boxes raised by later tests.
            tmr.Dispose()
            Assert.Equal("Invalid Input", caption)
            Assert.Equal(0, grid.CurrentCell.RowIndex)
            Assert.Equal(typed, grid.EditingControl.Text)
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ProportionalOddsOpensTheChosenCategoryCountAndCancelOpensNone()
        Using main As New MDI_SS()
            main.Show()
            ' WhenShown sets the dialog's reply before the click that opens it modally; choosing 4
            ' categories and OK leads to code 424, while the second reply cancels and no
            ' calculator opens.
            WhenShown(Of DialogOrdinal)(Sub(d)
                                            d.NUD_CatGrps.Value = 4
                                            d.BTOrd_OK.PerformClick()
                                        End Sub)
            Dim calc As Table_SS = OpenCalculator(main, "ProportionalOddsToolStripMenuItem")
            Assert.NotNull(calc)
            Assert.Equal(424, calc.p3code)
            WhenShown(Of DialogOrdinal)(Sub(d) d.BTOrd_Cancel.PerformClick())
            Assert.Null(OpenCalculator(main, "ProportionalOddsToolStripMenuItem"))
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CloseAllClosesTheOpenCalculators()
        Using main As New MDI_SS()
            OpenCalculator(main, "TwoSampleTTestEqualVarianceToolStripMenuItem")
            OpenCalculator(main, "PearsonToolStripMenuItem")
            ' Two different menu items give two MDI children, and the close-all item must leave
            ' none.
            Assert.Equal(2, main.MdiChildren.Length)
            main.CloseAllToolStripMenuItem.PerformClick()
            Assert.Empty(main.MdiChildren)
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutBox()
        Using main As New MDI_SS()
            main.Show()
            Dim shown As String = Nothing
            ' The reply reads the about box's name label and clicks OK so the modal box returns;
            ' that label must equal the main window's title.
            WhenShown(Of AboutForm)(Sub(f)
                                        shown = f.LBAbout_Name.Text
                                        f.BTAbout_OK.PerformClick()
                                    End Sub)
            main.AboutToolStripMenuItem.PerformClick()
            Assert.Equal(main.Text, shown)
            main.Close()
        End Using
    End Sub

    <Fact>
    Public Sub WebLinkHandsItsUrlToTheBrowser()
        ' BROWSER names a script that writes the URL it is given into a file, as xdg-open hands it on.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(dir)
        Dim script As String = IO.Path.Combine(dir, "browser.sh")
        Dim opened As String = IO.Path.Combine(dir, "opened.txt")
        ' The script writes to a .part file and then moves it into place, so the polling loop
        ' below never reads a half-written URL.
        IO.File.WriteAllText(script, "printf '%s' ""$1"" > """ & opened & ".part"" && mv """ & opened & ".part"" """ & opened & """" & vbLf)
        ' The old BROWSER value is kept and restored in Finally, along with deleting the temp
        ' folder, because environment variables are process-wide.
        Dim before As String = Environment.GetEnvironmentVariable("BROWSER")
        Environment.SetEnvironmentVariable("BROWSER", "sh " & script)
        Try
            Using main As New MDI_SS()
                Dim calc As Table_SS = OpenCalculator(main, "ComparisonOfTwoProportionsToolStripMenuItem")
                Dim link As LinkLabel = calc.LinkLabel1
                ' OnLinkClicked is not public, so it is invoked by reflection with the label's
                ' first link, running the same handler a user's click would.
                GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                Dim waited As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
                ' Waits up to about five seconds because the browser command runs as a separate
                ' process; if the file never appears, the read below throws and the test fails.
                Do Until IO.File.Exists(opened) OrElse waited.Elapsed.TotalSeconds > 5
                    Threading.Thread.Sleep(100)
                Loop
                Assert.Equal("https://samplesize-author-pages.example", IO.File.ReadAllText(opened))
                main.Close()
            End Using
        Finally
            Environment.SetEnvironmentVariable("BROWSER", before)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

End Class
