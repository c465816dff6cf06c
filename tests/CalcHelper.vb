''' <summary>
''' Opens a calculator the way a user does: the main window's menu item is clicked, the Table_SS it
''' opened is taken, the inputs are typed into option column 1, and the current cell is moved so that
''' SelectionChanged runs ComputeP3ss.
''' </summary>
Friend Module CalcHelper

    ''' <summary>Finds a menu item by its Name anywhere below the given items.</summary>
    Friend Function FindItem(items As ToolStripItemCollection, itemName As String) As ToolStripMenuItem
        For Each it As ToolStripItem In items
            Dim mi As ToolStripMenuItem = TryCast(it, ToolStripMenuItem)
            If mi Is Nothing Then Continue For
            If mi.Name = itemName Then Return mi
            Dim found As ToolStripMenuItem = FindItem(mi.DropDownItems, itemName)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>Shows a new main window and clicks the named menu item; returns the calculator it opened.</summary>
    Friend Function OpenCalculator(main As MDI_SS, itemName As String) As Table_SS
        If Not main.Visible Then main.Show()
        Dim before As Integer = main.MdiChildren.Length
        FindItem(main.MainMenuStrip.Items, itemName).PerformClick()
        If main.MdiChildren.Length = before Then Return Nothing
        Return main.MdiChildren.OfType(Of Table_SS)().Last()
    End Function

    ''' <summary>
    ''' Opens the calculator, types inputs into rows 0, 1, ... of option column 1 through the cell's
    ''' editor, moves the current cell, moves it once more as a user clicks on after the results, and
    ''' returns every row of that column as text.
    ''' </summary>
    Friend Function Compute(itemName As String, ParamArray inputs() As String) As String()
        Dim main As New MDI_SS()
        Try
            Dim calc As Table_SS = OpenCalculator(main, itemName)
            Dim grid As DataGridView = calc.DGOption
            For r As Integer = 0 To inputs.Length - 1
                grid.CurrentCell = grid.Rows(r).Cells(1)
                grid.BeginEdit(False)
                grid.EditingControl.Text = inputs(r)
                grid.EndEdit()
            Next
            grid.CurrentCell = grid.Rows(0).Cells(2)
            grid.CurrentCell = grid.Rows(1).Cells(2)
            Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(row) CStr(row.Cells(1).Value)).ToArray()
        Finally
            main.Close()
            main.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Acts on the first open form of type T once a modal dialog's message loop shows it, so that a
    ''' test can answer a dialog that a menu handler opens with ShowDialog.
    ''' </summary>
    Friend Sub WhenShown(Of T As Form)(act As Action(Of T))
        Dim tmr As New Timer With {.Interval = 50}
        AddHandler tmr.Tick, Sub()
                                 Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                 If f IsNot Nothing AndAlso f.Visible Then
                                     tmr.Stop()
                                     tmr.Dispose()
                                     act(f)
                                 End If
                             End Sub
        tmr.Start()
    End Sub

End Module
