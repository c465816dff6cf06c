''' <summary>
''' Hosts the grid dialog in which the user enters the inputs of one sample-size method, in up to
''' eight option columns side by side, and sees the computed sizes appear beneath them. The method
''' code set through p3code drives everything: Para_Collection turns it into the title, the row
''' labels, the label-column width, the number of input rows and the row that holds the one- or
''' two-sided choice, and ComputeP3ss turns it into fixed row positions for reading inputs and
''' writing results. Typing goes through a key filter and then CellValidating, which picks range
''' rules by searching the row label for phrases. A changed input blanks its column's result rows in
''' CellValueChanged, and the next selection change computes every column whose inputs are complete
''' and whose last row is blank, then refreshes the guide text. Apart from the grid itself, the
''' method code is the only state the handlers share.
''' </summary>
Public Class Table_SS

    ''' <summary>
    ''' Method code that selects the title, the row layout, the form size and the branch taken in
    ''' ComputeP3ss. Every grid handler reads it again through Para_Collection instead of keeping
    ''' its own copy, so it must hold its final value before the form is shown.
    ''' </summary>
    Dim mfm_p3choice As Integer
    Dim mfm_p3paraTF As Boolean

    ''' <summary>
    ''' The caller sets the method code here before showing the form. Load reads it once to size the
    ''' form and build the grid, so a value set after Load has run leaves the grid laid out for the
    ''' earlier code while later handlers already use the new one. The getter returns the same field
    ''' unchanged.
    ''' </summary>
    Public Property p3code() As Integer
        Set(value As Integer)
            mfm_p3choice = value
        End Set
        Get
            p3code = mfm_p3choice
        End Get
    End Property

    ''' <summary>
    ''' Sizes the form for a few method codes and then builds the grid. Any code not tested here
    ''' keeps the size set in the designer. The grid must be built here, after the code is known,
    ''' because every later handler looks up rows by the layout that Show_P3Grid creates.
    ''' </summary>
    Private Sub Table_SS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Makes the first 40 characters of the label text one link whose LinkData carries the
        ' address that LinkLabel1_LinkClicked opens.
        LinkLabel1.Links.Add(0, 40, "https://samplesize-author-pages.example")

        ' In each sized branch the grid is kept 40 pixels narrower than the form, so a form 1130
        ' wide gives a grid 1090 wide. Codes 741 and 742 get the largest size.
        If mfm_p3choice = 741 Or mfm_p3choice = 742 Then
            Me.Width = 1130
            Me.Height = 670
            DGOption.Width = Me.Width - 40
            DGOption.Height = 459
        ElseIf mfm_p3choice = 731 Then
            ' Code 731 only widens the form and grid; both heights stay as designed.
            Me.Width = 1100
            DGOption.Width = Me.Width - 40
        ElseIf mfm_p3choice = 435 Then
            Me.Width = 1000
            Me.Height = 630
            DGOption.Width = Me.Width - 40
            DGOption.Height = 420
        End If

        ' Fills the labels, title, read-only result rows and start guide text for the current
        ' code.
        Show_P3Grid(DGOption)    'Show Grid

    End Sub

    Private Sub DGOption_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGOption.CellContentClick
    End Sub


    ''' <summary>
    ''' Runs whenever the current cell moves, including after the user leaves a cell. It looks up
    ''' the layout again, turns the side row into a drop-down, computes each option column whose
    ''' inputs are all filled and whose last row is still blank, and shows the guide text for the
    ''' selected parameter. Computing on selection rather than on each keystroke means a column is
    ''' computed once its last input has been entered and the selection moves on.
    ''' </summary>
    Private Sub DGOption_SelectionChanged(sender As Object, e As EventArgs) Handles DGOption.SelectionChanged
        ' A new combo cell is built on every call, but it is placed in the grid only when the side
        ' row is the current row.
        Dim ComboboxCell As New DataGridViewComboBoxCell   'One sided and two sided cell
        ' k(j) counts the filled input cells of option column j. The loop uses indexes 1 to 8 to
        ' match the option columns, and the array is new on each call, so counts always start at
        ' zero.
        Dim y, x As Integer, i, j As Integer, k(8) As Integer
        ' Empty arrays that Para_Collection fills: pr with the title followed by the row labels,
        ' pv with layout numbers, of which this handler reads pv(2) and pv(3).
        Dim pr(-1) As String, pv(-1) As Integer

        ' Both indexes are zero-based; column 0 holds the labels, so option columns start at X =
        ' 1.
        y = DGOption.CurrentCellAddress.Y   ' Row 
        x = DGOption.CurrentCellAddress.X   ' Column

        ' The layout is fetched afresh on every selection change, so this handler depends only on
        ' mfm_p3choice and the grid contents.
        Call Para_Collection(mfm_p3choice, pr, pv)

        '1) Parameters

        Dim nInputs As Integer = pv(2)

        '2) One sided and two sided selection 
        Dim sidedRow As Integer = pv(3)
        ' pv(3) is the row index of the one-/two-sided choice; 0 or less means the method has
        ' none. Outside Mono a fresh combo cell replaces the current cell the first time that row
        ' is selected, and keeps the chosen side after that.
        If sidedRow > 0 And y = sidedRow Then
            ' ComputeP3ss compares the side cell with the exact text "One-sided" to choose one
            ' side, so these item texts must stay as they are.
            ComboboxCell.Items.Add("One-sided")
            ComboboxCell.Items.Add("Two-sided")
            ' Column 0 holds the labels and must stay a text cell. Under Mono the swap inserts the
            ' combo cell beside the old one instead of replacing it, and its drop-down can't be
            ' edited anyway, so there the cell stays a text cell that takes One-sided or Two-sided
            ' typed in.
            If x > 0 AndAlso Type.GetType("Mono.Runtime") Is Nothing AndAlso Not TypeOf DGOption.Item(x, y) Is DataGridViewComboBoxCell Then
                ' The new cell starts with no value, so the side must be picked from the list;
                ' until then ComputeP3ss treats the blank cell as two-sided.
                DGOption.Item(x, y) = ComboboxCell
            End If
        End If

        '3) Generate Text 
        For j = 1 To 8
            ' Rows 0 to nInputs - 1 are the input rows. With nInputs = 6, column j counts as
            ' complete only when all six of its input cells hold text.
            For i = 0 To nInputs - 1
                ' A cell that was never set holds Nothing, which VB string comparison treats as
                ' equal to "", so it counts as empty just like a cell that CellValueChanged has
                ' cleared.
                If Not DGOption.Rows(i).Cells(j).Value = "" Then
                    k(j) = k(j) + 1
                End If
            Next
            ' After the inner loop i equals nInputs, the first result row. A blank last row marks
            ' a column not yet computed since its inputs last changed, because CellValueChanged
            ' blanks it on any input edit. With six inputs all filled in column 3 and an empty
            ' last row, ComputeP3ss(3, 6) runs; once that row holds a result, later selection
            ' changes leave the column alone.
            If k(j) = nInputs AndAlso DGOption.Rows(DGOption.RowCount - 1).Cells(j).Value = "" Then
                ' The results land in read-only rows at or below nInputs, so the CellValueChanged
                ' events they raise don't clear anything.
                ComputeP3ss(j, i)
            End If
        Next

        '4)Guide 
        Dim rq As String = ""
        ' The guide routine gets the label text that names the parameter and the row number,
        ' one-based.
        RTBp3_ParaGuide(mfm_p3choice, DGOption.Rows(y).Cells(0).Value, y + 1, rq)

        ' Replaces the start text that Show_P3Grid put in the guide box with the form title, a
        ' blank line and the text RTBp3_ParaGuide returned for the current row.
        RTBp3_Guide.Text = Me.Text & vbCrLf & vbCrLf & rq & vbCrLf
    End Sub

    ''' <summary>
    ''' Keeps results in step with inputs: when an input cell changes, every result row of that
    ''' column is blanked. That also empties the column's last row, which is what lets
    ''' SelectionChanged compute the column afresh on the next selection change.
    ''' </summary>
    Private Sub DGOption_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGOption.CellValueChanged
        ' The guard skips the event while the grid has no rows.
        If DGOption.Rows.Count > 0 Then
            Dim firstResultRow, nn As Integer
            Dim pr(-1) As String, pv(-1) As Integer

            Call Para_Collection(mfm_p3choice, pr, pv)
            ' pv(2) is the number of input rows and therefore the index of the first result row;
            ' for a method with six inputs, rows 6 onward hold results.
            firstResultRow = pv(2)

            ' Changes in result rows, both the values ComputeP3ss writes and the blanks written
            ' below, fail this test, so the handler never sets off a chain of clears.
            If e.RowIndex < firstResultRow Then
                For nn = firstResultRow To DGOption.RowCount - 1
                    ' Only the edited option column is blanked; other columns keep their results.
                    DGOption.Rows(nn).Cells(e.ColumnIndex).Value = ""
                Next
            End If

        End If

    End Sub

    '-------------------------------------------------- KeyPress for textbox : Entering Parameters

    Private Sub DGOption_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGOption.EditingControlShowing
        ' Same layout lookup as in SelectionChanged; only the side row, zv(3), is used here.
        Dim z() As String, zv() As Integer
        ReDim z(-1)
        ReDim zv(-1)

        Call Para_Collection(mfm_p3choice, z, zv)

        Dim sidedRow As Integer = zv(3)

        ' On the side row the editor can be a ComboBox once the drop-down cell is in place, and
        ' the CType to TextBox below would fail there, so that row is left out. Under Mono this
        ' also leaves the side row without the key filter, which is what allows the letters of
        ' One-sided or Two-sided to be typed.
        If DGOption.CurrentCell.RowIndex <> sidedRow Then
            ' Every other editable cell uses a TextBox editor, which gets the digit-and-point
            ' filter. The grid reuses that editor, so the filter is taken off before it is hooked
            ' on again.
            RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_keyPress1
            ' Removing a handler that isn't attached does nothing, so each editor ends up with
            ' exactly one copy of the filter whether or not it was hooked before.
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_keyPress1
        End If

    End Sub

    ''' <summary>
    ''' Digits-only filter: a key marked Handled is not inserted into the TextBox, and backspace,
    ''' which is not a digit, is blocked as well.
    ''' </summary>
    Private Sub TextBox_keyPress(sender As Object, e As KeyPressEventArgs)

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Filter hooked on the grid's text editors. A digit, a point or backspace passes; any other
    ''' key, including a minus sign or a comma, is dropped, so negative values can't be typed:
    ''' typing "-0.5" leaves "0.5" in the cell. Keys.Back is 8, the code Asc returns for backspace.
    ''' </summary>
    Private Sub TextBox_keyPress1(sender As Object, e As KeyPressEventArgs)
        If Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or Asc(e.KeyChar) = Keys.Back) Then
            e.Handled = True
        End If
    End Sub
    '-------------------------------------------------- Cell Validation

    Private Sub DGOption_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DGOption.CellValidating
        ' Rules run only when the text starts with a digit or a point. An empty cell converts to
        ' Chr(0) and the drop-down text starts with a letter, so both pass with no checks.
        If Char.IsDigit(CChar(e.FormattedValue)) Or CChar(e.FormattedValue) = "." Then

            ' The column 0 text of the row being validated decides which rules apply. Each rule
            ' searches the label with InStr, so one label can match several rules, and each
            ' failing rule shows its own message and sets Cancel. A cancelled cell stays in edit
            ' mode with its text, so the user can't leave it until every matched rule passes.
            Dim label As String = DGOption.Rows(e.RowIndex).Cells(0).Value
            ' The text is converted once to Double here, and all range tests below use that
            ' number. The key filter lets through text such as "1.2.3" or ".", which is no number.
            Dim entered As Double
            ' On failure the cell stays in edit mode and none of the label rules below run.
            If Not Double.TryParse(e.FormattedValue, entered) Then
                MessageBox.Show("Please enter a number", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End If

            ' Each variable holds an InStr result: 0 when the label lacks the phrase, otherwise
            ' the 1-based position where it starts. Only zero versus non-zero matters.
            Dim runIn, raters, groups, clusterM, autoCorr, sigLevel, power, proportion, probability, incidence, typeErr, kappa, interval, correlation As Integer

            'At un-negative indicators
            runIn = InStr(label, "Number of run-in periods, b")

            If runIn <> 0 Then
                ' The number is turned back into text for TryParse, so whole values pass and
                ' fractions fail. "3" and "3.0" both become 3 and are accepted; 2.5 is rejected.
                If Not (Integer.TryParse(entered, Nothing)) Or entered < 0 Then
                    MessageBox.Show("Please enter an integer that is at least 0", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If


            'At 2+ indicators
            raters = InStr(label, "Number of raters per subject")
            groups = InStr(label, "Number of groups, g")
            clusterM = InStr(label, "Cluster size, m")

            ' These labels also contain "Number" or "Cluster size", so the whole-number-above-0
            ' rule further down applies to them as well. An entry of 1 fails only this rule; an
            ' entry of 0 fails both and shows two messages.
            If raters <> 0 Or groups <> 0 Or clusterM <> 0 Then
                If Not (Integer.TryParse(entered, Nothing)) Or entered < 2 Then
                    MessageBox.Show("Please enter an integer that is at least 2", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            'At auto-correlation indicators
            autoCorr = InStr(label, "auto-correlation")
            ' Both ends count as valid here: 0 and 1 pass, 1.2 fails.
            If autoCorr <> 0 And (entered < 0 Or entered > 1) Then
                MessageBox.Show("Please enter a number between 0.0 and 1.0 inclusive.", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If

            'At Un-one indicators
            sigLevel = InStr(label, "Significance level")
            power = InStr(label, "Power")
            ' Math.Max of the two searches is non-zero when either capitalisation occurs; for a
            ' label such as "Event proportion" the lower-case search gives 7 and the other gives
            ' 0, so proportion is 7.
            proportion = Math.Max(InStr(label, "Proportion"), InStr(label, "proportion"))
            probability = Math.Max(InStr(label, "Probability"), InStr(label, "probability"))
            incidence = Math.Max(InStr(label, "Incidence"), InStr(label, "incidence"))
            typeErr = InStr(label, "Type")
            kappa = InStr(label, "Kappa")
            interval = InStr(label, "Interval")
            correlation = Math.Max(InStr(label, "Correlation"), InStr(label, "correlation"))
            Dim rate As Integer = Math.Max(InStr(label, "Rate"), InStr(label, "rate"))
            Dim sens As Integer = Math.Max(InStr(label, "Sensitivity"), InStr(label, "sensitivity"))
            Dim rel As Integer = Math.Max(InStr(label, "Reliability"), InStr(label, "reliability"))
            Dim cv As Integer = InStr(label, "Coefficient of variation")

            ' "Number of raters per subject" contains "rate" inside "raters". Without clearing it,
            ' the rater count would also fall under the open 0 to 1 rule below, and every value
            ' allowed above, which is at least 2, would be rejected there.
            If raters <> 0 Then rate = 0
            ' "auto-correlation" contains "correlation". Clearing correlation keeps such a row on
            ' the closed 0 to 1 rule above, instead of also rejecting exactly 0 and 1 here.
            If autoCorr <> 0 Then correlation = 0

            ' All terms are zero or positive, so the sum is non-zero exactly when at least one
            ' phrase was found. Both bounds are open here: 0 and 1 are rejected, while 0.001 and
            ' 0.999 pass.
            If (sigLevel + power + proportion + probability + incidence + typeErr + kappa + interval + correlation + rate + sens + rel + cv) <> 0 Then
                If entered <= 0 Or entered >= 1 Then
                    MessageBox.Show("Please enter a number between 0.0 and 1.0.", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If


            'At just-above-1 indicators 
            Dim rr As Integer = Math.Max(InStr(label, "Ratio"), InStr(label, "ratio"))
            Dim dm As Integer = InStr(label, "Difference in Means")
            Dim sd As Integer = Math.Max(InStr(label, "Standard Deviation"), InStr(label, "Standard deviation"))
            Dim time As Integer = Math.Max(InStr(label, "Time"), InStr(label, "time"))
            Dim duration As Integer = Math.Max(InStr(label, "Duration"), InStr(label, "duration"))
            ' Labels containing "ratio" include the odds, hazard and risk ratio rows, which the
            ' next rule checks again more strictly; for those rows 1 passes here but fails there.
            ' Times and durations only need to be positive, so 0.5 passes and 0 fails.
            If rr <> 0 Or dm <> 0 Or sd <> 0 Or time <> 0 Or duration <> 0 Then
                If entered <= 0 Then
                    MessageBox.Show("Please enter a value that is greater than 0", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            Dim odds As Integer = Math.Max(InStr(label, "Odds Ratio"), InStr(label, "Odds ratio"))
            Dim hr As Integer = Math.Max(InStr(label, "Hazard Ratio"), InStr(label, "Hazard ratio"))
            Dim rskR As Integer = Math.Max(InStr(label, "Risk Ratio"), InStr(label, "Risk ratio"))

            If odds <> 0 Or hr <> 0 Or rskR <> 0 Then
                ' An entry of 1 fails only this rule; an entry of 0 fails both this and the rule
                ' above, so two messages appear.
                If entered <= 0 Or entered = 1 Then
                    MessageBox.Show("Please enter a ratio that is greater than 0 and not 1 (null value)", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            'Others

            Dim number As Integer = Math.Max(InStr(label, "Number"), InStr(label, "number"))
            Dim cls As Integer = Math.Max(InStr(label, "Cluster Size"), InStr(label, "Cluster size"))

            ' The run-in label contains "Number" but allows 0, so its match is cleared to leave it
            ' under the at-least-0 rule alone; without this, 0 would be rejected here.
            If runIn <> 0 Then number = 0

            If number <> 0 Or cls <> 0 Then
                ' Same whole-number test as for run-in periods: 4 and 4.0 pass, 0 and 2.5 fail.
                If Not (Integer.TryParse(entered, Nothing)) Or entered <= 0 Then
                    MessageBox.Show("Please enter an integer and greater than 0", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

        End If

    End Sub

    '-------------------------------------------------- Functions

    Private Sub Show_P3Grid(FG As DataGridView)

        'Parameters
        Dim z() As String, zv() As Integer
        ' Builds the grid from the layout Para_Collection returns for the current code: z(0) is
        ' the title and z(1) onward the row labels, zv(1) is the width of the label column and
        ' zv(2) the number of input rows. Rows from that number on are made read-only so only
        ' inputs can be typed, and the start text goes into the guide box.
        ReDim z(-1)
        ReDim zv(-1)
        Call Para_Collection(mfm_p3choice, z, zv)


        FG.ClearSelection()
        ' Nine columns: the labels and eight option columns, each an independent set of inputs
        ' computed on its own; SelectionChanged loops over exactly these eight.
        FG.ColumnCount = 9

        FG.Columns(0).Name = "Parameter"
        ' Sorting is off in every column because ComputeP3ss reads inputs and writes results by
        ' fixed row index; a sort would reorder rows so that those indexes pointed at the wrong
        ' parameters.
        FG.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

        For i = 1 To FG.ColumnCount - 1
            FG.Columns(i).Name = "Option " & i
            FG.Columns(i).Width = 90
            FG.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' One row per label, since the title entry is not a row: with 11 entries in z the grid
        ' gets 10 rows, and the loop below copies z(1) to z(10) into rows 0 to 9.
        FG.RowCount = z.Length - 1

        FG.Columns(0).Width = zv(1)

        ' The row count must already be set here, because this loop and the label loop index rows
        ' by number; rows before zv(2) stay editable.
        For i = zv(2) To FG.RowCount - 1

            FG.Rows(i).ReadOnly = True

        Next

        ' The title becomes the caption, which SelectionChanged places at the top of each guide
        ' text.
        Me.Text = z(0)

        For i = 0 To z.Length - 2
            FG.Rows(i).Cells(0).Value = z(i + 1)
        Next

        FG.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' This start text stays until the first selection change replaces it.
        RTBp3_Guide.Text = z(0) & vbCrLf & vbCrLf & "Kindly click on the grid to enter the trial parameter values. A brief explanation of the selected input parameter will be shown here."

    End Sub

#Region "Compute Sample Size"
    ''' <summary>
    ''' Computes one option column. gCol picks the column, and the Select Case on the method code
    ''' fixes which rows hold which inputs and which result rows get the output. Each branch
    ''' converts the column's cell text into Single, Long or Double variables by implicit
    ''' conversion, usually turns the power row into beta as 1 minus its value, reads the side row,
    ''' calls the matching routine and writes each result back as text. Input rows are never
    ''' written.
    ''' </summary>
    Private Sub ComputeP3ss(gCol As Integer, gRow As Integer)

        ' Shared by most branches. Inputs used by one branch only are declared inside its Case,
        ' where VB scopes them to that block, so names such as orPlan or meanDiff can be declared
        ' again in other cases.
        Dim alpha, beta, p1, p2, ratio As Single
        Dim nSided As Integer
        Dim n1, n2, NT As Long

        ' A code with no matching Case writes nothing, so its result rows stay blank.
        Select Case mfm_p3choice
            Case 31
                Dim n1c, n2c, NTc As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                ' Row 1 holds the power: 0.8 there gives beta = 0.2. Most hypothesis-test cases
                ' read row 1 this way.
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                ' Only the exact text "One-sided" gives one side; "Two-sided", a blank cell or any
                ' other text gives two. Every side check in this routine except case 2121 follows
                ' this rule.
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Six outputs: n1, n2 and NT go to rows 8 to 10 and the second trio n1c, n2c and
                ' NTc to rows 13 to 15; rows 6, 7, 11 and 12 are not written.
                Call X2Test(alpha, beta, p1, p2, ratio, nSided, n1, n2, NT, n1c, n2c, NTc)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n1c)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n2c)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(NTc)

            ' Same rows as case 31, except that row 3 holds an odds ratio in place of the second
            ' proportion and the routine is X2Test_OR.
            Case 311
                Dim oddsR As Single
                Dim n1c, n2c, NTc As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                oddsR = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call X2Test_OR(alpha, beta, p1, oddsR, ratio, nSided, n1, n2, NT, n1c, n2c, NTc)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n1c)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n2c)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(NTc)

            Case 33
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                If DGOption.Rows.Item(4).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' OnePKnown returns the count itself, so it is written straight into row 6 without
                ' going through the n1, n2 and NT variables.
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(OnePKnown(alpha, beta, p1, p2, nSided))

            Case 41
                Dim orPlan, gam As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                orPlan = DGOption.Rows.Item(2).Cells(gCol).Value
                gam = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Row 6 is not written; the three counts fill rows 7 to 9.
                Call Ordinal_Gamma(alpha, beta, orPlan, gam, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 423
                ' Cases 423 to 427 share one layout that grows by one row per category: the odds
                ' ratio in row 2, one proportion row per category from row 3, then the ratio row,
                ' the side row, one unwritten row and three result rows. For 423 that means
                ' proportions in rows 3 to 5, ratio in 6, side in 7 and results in 9 to 11; for
                ' 427, proportions in 3 to 9, ratio in 10, side in 11 and results in 13 to 15.
                Dim orPlan, piS1, piS2, piS3 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                orPlan = DGOption.Rows.Item(2).Cells(gCol).Value
                piS1 = DGOption.Rows.Item(3).Cells(gCol).Value
                piS2 = DGOption.Rows.Item(4).Cells(gCol).Value
                piS3 = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds3(alpha, beta, orPlan, piS1, piS2, piS3, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 424
                Dim orPlan, piS1, piS2, piS3, piS4 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                orPlan = DGOption.Rows.Item(2).Cells(gCol).Value
                piS1 = DGOption.Rows.Item(3).Cells(gCol).Value
                piS2 = DGOption.Rows.Item(4).Cells(gCol).Value
                piS3 = DGOption.Rows.Item(5).Cells(gCol).Value
                piS4 = DGOption.Rows.Item(6).Cells(gCol).Value
                ratio = DGOption.Rows.Item(7).Cells(gCol).Value
                If DGOption.Rows.Item(8).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds4(alpha, beta, orPlan, piS1, piS2, piS3, piS4, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(NT)

            Case 425
                Dim orPlan, piS1, piS2, piS3, piS4, piS5 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                orPlan = DGOption.Rows.Item(2).Cells(gCol).Value
                piS1 = DGOption.Rows.Item(3).Cells(gCol).Value
                piS2 = DGOption.Rows.Item(4).Cells(gCol).Value
                piS3 = DGOption.Rows.Item(5).Cells(gCol).Value
                piS4 = DGOption.Rows.Item(6).Cells(gCol).Value
                piS5 = DGOption.Rows.Item(7).Cells(gCol).Value
                ratio = DGOption.Rows.Item(8).Cells(gCol).Value
                If DGOption.Rows.Item(9).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds5(alpha, beta, orPlan, piS1, piS2, piS3, piS4, piS5, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 426
                Dim orPlan, piS1, piS2, piS3, piS4, piS5, piS6 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                orPlan = DGOption.Rows.Item(2).Cells(gCol).Value
                piS1 = DGOption.Rows.Item(3).Cells(gCol).Value
                piS2 = DGOption.Rows.Item(4).Cells(gCol).Value
                piS3 = DGOption.Rows.Item(5).Cells(gCol).Value
                piS4 = DGOption.Rows.Item(6).Cells(gCol).Value
                piS5 = DGOption.Rows.Item(7).Cells(gCol).Value
                piS6 = DGOption.Rows.Item(8).Cells(gCol).Value
                ratio = DGOption.Rows.Item(9).Cells(gCol).Value
                If DGOption.Rows.Item(10).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds6(alpha, beta, orPlan, piS1, piS2, piS3, piS4, piS5, piS6, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(NT)

            Case 427
                Dim orPlan, piS1, piS2, piS3, piS4, piS5, piS6, piS7 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                orPlan = DGOption.Rows.Item(2).Cells(gCol).Value
                piS1 = DGOption.Rows.Item(3).Cells(gCol).Value
                piS2 = DGOption.Rows.Item(4).Cells(gCol).Value
                piS3 = DGOption.Rows.Item(5).Cells(gCol).Value
                piS4 = DGOption.Rows.Item(6).Cells(gCol).Value
                piS5 = DGOption.Rows.Item(7).Cells(gCol).Value
                piS6 = DGOption.Rows.Item(8).Cells(gCol).Value
                piS7 = DGOption.Rows.Item(9).Cells(gCol).Value
                ratio = DGOption.Rows.Item(10).Cells(gCol).Value
                If DGOption.Rows.Item(11).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds7(alpha, beta, orPlan, piS1, piS2, piS3, piS4, piS5, piS6, piS7, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(NT)

            Case 433
                ' Cases 433 to 435 read two groups of category proportions, piS and then piT, each
                ' as long as the last digit of the code: 3, 4 or 5. The ratio and side rows
                ' follow, then one unwritten row and the three results, so case 433 writes rows 11
                ' to 13 and case 435 rows 15 to 17.
                Dim piS1, piS2, piS3, piT1, piT2, piT3 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                piS1 = DGOption.Rows.Item(2).Cells(gCol).Value
                piS2 = DGOption.Rows.Item(3).Cells(gCol).Value
                piS3 = DGOption.Rows.Item(4).Cells(gCol).Value
                piT1 = DGOption.Rows.Item(5).Cells(gCol).Value
                piT2 = DGOption.Rows.Item(6).Cells(gCol).Value
                piT3 = DGOption.Rows.Item(7).Cells(gCol).Value
                ratio = DGOption.Rows.Item(8).Cells(gCol).Value
                If DGOption.Rows.Item(9).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_NP_Odds3(alpha, beta, piS1, piS2, piS3, piT1, piT2, piT3, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 434
                Dim piS1, piS2, piS3, piS4, piT1, piT2, piT3, piT4 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                piS1 = DGOption.Rows.Item(2).Cells(gCol).Value
                piS2 = DGOption.Rows.Item(3).Cells(gCol).Value
                piS3 = DGOption.Rows.Item(4).Cells(gCol).Value
                piS4 = DGOption.Rows.Item(5).Cells(gCol).Value
                piT1 = DGOption.Rows.Item(6).Cells(gCol).Value
                piT2 = DGOption.Rows.Item(7).Cells(gCol).Value
                piT3 = DGOption.Rows.Item(8).Cells(gCol).Value
                piT4 = DGOption.Rows.Item(9).Cells(gCol).Value
                ratio = DGOption.Rows.Item(10).Cells(gCol).Value
                If DGOption.Rows.Item(11).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_NP_Odds4(alpha, beta, piS1, piS2, piS3, piS4, piT1, piT2, piT3, piT4, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(NT)

            Case 435
                Dim piS1, piS2, piS3, piS4, piS5, piT1, piT2, piT3, piT4, piT5 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                piS1 = DGOption.Rows.Item(2).Cells(gCol).Value
                piS2 = DGOption.Rows.Item(3).Cells(gCol).Value
                piS3 = DGOption.Rows.Item(4).Cells(gCol).Value
                piS4 = DGOption.Rows.Item(5).Cells(gCol).Value
                piS5 = DGOption.Rows.Item(6).Cells(gCol).Value
                piT1 = DGOption.Rows.Item(7).Cells(gCol).Value
                piT2 = DGOption.Rows.Item(8).Cells(gCol).Value
                piT3 = DGOption.Rows.Item(9).Cells(gCol).Value
                piT4 = DGOption.Rows.Item(10).Cells(gCol).Value
                piT5 = DGOption.Rows.Item(11).Cells(gCol).Value
                ratio = DGOption.Rows.Item(12).Cells(gCol).Value
                If DGOption.Rows.Item(13).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_NP_Odds5(alpha, beta, piS1, piS2, piS3, piS4, piS5, piT1, piT2, piT3, piT4, piT5, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(17).Cells(gCol).Value = CStr(NT)

            Case 51
                Dim meanDiff, sd As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Two-sample layout that case 54 shares: mean difference in row 2, SD in row 3,
                ' ratio in row 4, side in row 5 and results in rows 7 to 9.
                Call TwoSample_tTest_EV(alpha, beta, meanDiff, sd, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 52
                Dim meanDiff, sdS, tau As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sdS = DGOption.Rows.Item(3).Cells(gCol).Value
                tau = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value
                If DGOption.Rows.Item(6).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' The extra tau input in row 4 pushes the ratio, the side and the results one row
                ' lower than in case 51.
                Call TwoSample_tTest_uEV(alpha, beta, meanDiff, sdS, tau, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 53
                Dim meanDiff, sd As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                If DGOption.Rows.Item(4).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' The returned count goes straight into row 6; there is no ratio row.
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(OneSample_tTest(alpha, beta, meanDiff, sd, nSided))

            Case 54
                Dim meanDiff, sd As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Same rows as case 51; only the routine differs.
                Call TwoSample_MWTest(alpha, beta, meanDiff, sd, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 55
                Dim pSup As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                pSup = DGOption.Rows.Item(2).Cells(gCol).Value
                ratio = DGOption.Rows.Item(3).Cells(gCol).Value
                If DGOption.Rows.Item(4).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' With a single effect input in row 2, every later row sits one row higher than in
                ' case 54.
                Call TwoSample_MWTest_NT(alpha, beta, pSup, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 61
                Dim rateS, rateT As Single
                Dim nP1, nP2, nPT As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rateS = DGOption.Rows.Item(2).Cells(gCol).Value
                rateT = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' The Poisson cases keep their counts in nP1, nP2 and nPT; results go to rows 8 to
                ' 10, leaving rows 6 and 7 unwritten.
                Call Pois(alpha, beta, rateS, rateT, ratio, nSided, nP1, nP2, nPT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nP1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(nP2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(nPT)

            Case 611
                Dim rateS, rateRatio As Single
                Dim nP1, nP2, nPT As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rateS = DGOption.Rows.Item(2).Cells(gCol).Value
                rateRatio = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Same rows as case 61, with a rate ratio in row 3 in place of the second rate.
                Call Pois_RR(alpha, beta, rateS, rateRatio, ratio, nSided, nP1, nP2, nPT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nP1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(nP2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(nPT)

            Case 65
                Dim lambda, power As Single
                Dim nReact As Integer
                ' Row 0 is read as lambda, row 1 as nReact and row 2 as power; there is no
                ' significance-level row.
                lambda = DGOption.Rows.Item(0).Cells(gCol).Value
                nReact = DGOption.Rows.Item(1).Cells(gCol).Value
                power = DGOption.Rows.Item(2).Cells(gCol).Value
                beta = 1 - power

                ' The arguments go in the order nReact, lambda, beta, which is not the row order,
                ' and the returned total is written to row 4.
                NT = PMS_NoBkgrd(nReact, lambda, beta)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 66
                Dim lambdaBack, epsPlan As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                lambdaBack = DGOption.Rows.Item(2).Cells(gCol).Value
                epsPlan = DGOption.Rows.Item(3).Cells(gCol).Value
                If DGOption.Rows.Item(4).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' The returned count goes straight into row 6.
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(PMS_BkGrd(alpha, beta, lambdaBack, epsPlan, nSided))

            Case 67
                Dim lambdaC, epsPlan, k As Single
                Dim nCases, nControls As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                lambdaC = DGOption.Rows.Item(2).Cells(gCol).Value
                epsPlan = DGOption.Rows.Item(3).Cells(gCol).Value
                k = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Controls are written to row 8 and cases to row 9, the reverse of their order in
                ' the call; NT goes to row 10.
                Call PMS_unknBkGrd(alpha, beta, lambdaC, epsPlan, k, nSided, nCases, nControls, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(nCases)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nControls)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 68
                Dim lambdaC, epsPlan, m As Single
                Dim nCases, nControls As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                lambdaC = DGOption.Rows.Item(2).Cells(gCol).Value
                epsPlan = DGOption.Rows.Item(3).Cells(gCol).Value
                m = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Same rows and outputs as case 67; here row 4 is read as m and the routine is
                ' PMS_MCaseControl.
                Call PMS_MCaseControl(alpha, beta, lambdaC, epsPlan, m, nSided, nCases, nControls, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(nCases)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nControls)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 71
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' The event count comes back first and is shown in row 7, above n1, n2 and NT in
                ' rows 8 to 10.
                Call Freedman(alpha, beta, p1, p2, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 72
                Dim hazRatio As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                hazRatio = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Same rows as case 71, with a hazard ratio in row 3 in place of the second
                ' proportion.
                Call FreedmanHR(alpha, beta, p1, hazRatio, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 731
                Dim hazRatio, cmiMainS, cmiMainT, censS, censT As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                hazRatio = DGOption.Rows.Item(2).Cells(gCol).Value
                cmiMainS = DGOption.Rows.Item(3).Cells(gCol).Value
                cmiMainT = DGOption.Rows.Item(4).Cells(gCol).Value
                censS = DGOption.Rows.Item(5).Cells(gCol).Value
                censT = DGOption.Rows.Item(6).Cells(gCol).Value
                ratio = DGOption.Rows.Item(7).Cells(gCol).Value
                If DGOption.Rows.Item(8).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Seven inputs are followed by the ratio in row 7 and the side in row 8; events
                ' and the three counts fill rows 10 to 13.
                Call sub_dist_HR(alpha, beta, hazRatio, cmiMainS, cmiMainT, censS, censT, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 732
                Dim hazRatio, cmiMain, tPoint, tAccrual, tFollow As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                hazRatio = DGOption.Rows.Item(2).Cells(gCol).Value
                cmiMain = DGOption.Rows.Item(3).Cells(gCol).Value
                tPoint = DGOption.Rows.Item(4).Cells(gCol).Value
                tAccrual = DGOption.Rows.Item(5).Cells(gCol).Value
                tFollow = DGOption.Rows.Item(6).Cells(gCol).Value
                ratio = DGOption.Rows.Item(7).Cells(gCol).Value
                If DGOption.Rows.Item(8).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Same positions as case 731, with different inputs in rows 3 to 6, and the same
                ' result rows 10 to 13.
                Call sub_dist_avg_HR(alpha, beta, hazRatio, cmiMain, tPoint, tAccrual, tFollow, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 741
                Dim hazRatio, cmiMainS, cmiMainT, cmiCrS, cmiCrT, tPoint, tAccrual, tFollow As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                hazRatio = DGOption.Rows.Item(2).Cells(gCol).Value
                cmiMainS = DGOption.Rows.Item(3).Cells(gCol).Value
                cmiMainT = DGOption.Rows.Item(4).Cells(gCol).Value
                cmiCrS = DGOption.Rows.Item(5).Cells(gCol).Value
                cmiCrT = DGOption.Rows.Item(6).Cells(gCol).Value
                tPoint = DGOption.Rows.Item(7).Cells(gCol).Value
                tAccrual = DGOption.Rows.Item(8).Cells(gCol).Value
                tFollow = DGOption.Rows.Item(9).Cells(gCol).Value
                ratio = DGOption.Rows.Item(10).Cells(gCol).Value
                If DGOption.Rows.Item(11).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Ten inputs lead to the side in row 11; events and counts fill rows 13 to 16.
                Call Causespecific_1CR_HR(alpha, beta, hazRatio, cmiMainS, cmiMainT, cmiCrS, cmiCrT, tPoint, tAccrual, tFollow, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(NT)

            Case 742
                Dim hazRatio, cmiMainS, cmiMainT, cmiCr1S, cmiCr1T, cmiCr2S, cmiCr2T, tPoint, tAccrual, tFollow As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                hazRatio = DGOption.Rows.Item(2).Cells(gCol).Value
                cmiMainS = DGOption.Rows.Item(3).Cells(gCol).Value
                cmiMainT = DGOption.Rows.Item(4).Cells(gCol).Value
                cmiCr1S = DGOption.Rows.Item(5).Cells(gCol).Value
                cmiCr1T = DGOption.Rows.Item(6).Cells(gCol).Value
                cmiCr2S = DGOption.Rows.Item(7).Cells(gCol).Value
                cmiCr2T = DGOption.Rows.Item(8).Cells(gCol).Value
                tPoint = DGOption.Rows.Item(9).Cells(gCol).Value
                tAccrual = DGOption.Rows.Item(10).Cells(gCol).Value
                tFollow = DGOption.Rows.Item(11).Cells(gCol).Value
                ratio = DGOption.Rows.Item(12).Cells(gCol).Value
                If DGOption.Rows.Item(13).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' The second competing cause adds two rows compared with case 741, so the later
                ' inputs, the side row and the results in rows 15 to 18 all move down by two.
                Call Causespecific_2CR_HR(alpha, beta, hazRatio, cmiMainS, cmiMainT, cmiCr1S, cmiCr1T, cmiCr2S, cmiCr2T, tPoint, tAccrual, tFollow, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(17).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(18).Cells(gCol).Value = CStr(NT)

            Case 81
                Dim pDisc, oddsR As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                pDisc = DGOption.Rows.Item(2).Cells(gCol).Value
                oddsR = DGOption.Rows.Item(3).Cells(gCol).Value
                If DGOption.Rows.Item(4).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Paired_BinaryData takes the odds ratio before the discordant proportion, the
                ' reverse of the row order.
                NT = Paired_BinaryData(alpha, beta, oddsR, pDisc, nSided)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(NT)

            Case 82
                Dim oddsR As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                oddsR = DGOption.Rows.Item(2).Cells(gCol).Value
                If DGOption.Rows.Item(3).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' The single returned count is kept in n1 and written to row 5.
                n1 = Ndis_PairedBinary(alpha, beta, oddsR, nSided)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(n1)

            Case 83
                Dim meanDiff, sd As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                If DGOption.Rows.Item(4).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Cases 83 and 84 read the same rows and call the same routine, so equal inputs
                ' give equal results in both.
                NT = Paired_ContData(alpha, beta, meanDiff, sd, nSided)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(NT)

            Case 84
                Dim meanDiff, sd As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                If DGOption.Rows.Item(4).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                NT = Paired_ContData(alpha, beta, meanDiff, sd, nSided)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(NT)

            Case 91
                Dim conf, ciWidth As Single
                ' Row 0 is turned into 1 minus its value before the call, so 0.95 there is passed
                ' as 0.05. Cases 91 to 98 all read row 0 this way, and none has a power or side
                ' row.
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value

                ' The returned NT goes to row 4; row 3 is not written.
                Call CI_largePop(conf, ciWidth, p1, NT)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 92
                Dim conf, ciWidth As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value

                Call CI_extremeP(conf, ciWidth, p1, NT)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 93
                Dim conf, ciWidth As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value

                ' The two proportions are passed before conf and ciWidth, unlike their row order.
                Call CI_2Sample_unpaired(p1, p2, conf, ciWidth, ratio, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 94
                Dim conf, eps As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ' Row 1 is read into eps, which CI_OR_Independent receives right after conf, where
                ' the other interval cases pass a width.
                eps = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value

                Call CI_OR_Independent(conf, eps, p1, p2, ratio, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 95
                Dim conf, ciWidth, rho As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value

                ' The routine fills n1 and n2; only n1 is written, to row 6.
                Call CI_2Sample_paired(p1, p2, conf, ciWidth, rho, n1, n2)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)

            Case 96
                Dim conf, ciWidth, sd As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                sd = DGOption.Rows.Item(2).Cells(gCol).Value

                ' In this case and in case 98 the single result comes back in n2 and is written to
                ' row 4.
                Call CI_singleMean(conf, ciWidth, sd, n2)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(n2)

            Case 97
                Dim conf, ciWidth, sd As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                sd = DGOption.Rows.Item(2).Cells(gCol).Value
                ratio = DGOption.Rows.Item(3).Cells(gCol).Value

                Call CI_Diff2Means_Independent(conf, ciWidth, sd, ratio, n1, n2, NT)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 98
                Dim conf, ciWidth, sd As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                sd = DGOption.Rows.Item(2).Cells(gCol).Value

                Call CI_Diff2Means_Matched(conf, ciWidth, sd, n2)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(n2)

            Case 101
                Dim meanDiff, sd, rho As Single
                Dim nPre, nPost As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                ' nPre and nPost are Integers, so a typed fraction is rounded on conversion, with
                ' halves going to the even number: 2.5 becomes 2.
                nPre = DGOption.Rows.Item(4).Cells(gCol).Value
                nPost = DGOption.Rows.Item(5).Cells(gCol).Value
                rho = DGOption.Rows.Item(6).Cells(gCol).Value
                ratio = DGOption.Rows.Item(7).Cells(gCol).Value
                If DGOption.Rows.Item(8).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Prepost_Means(alpha, beta, meanDiff, sd, nPre, nPost, rho, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(NT)

            Case 102
                Dim slopeDiff, sd, rho, dt2 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                slopeDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                dt2 = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Post_Rslope(alpha, beta, slopeDiff, sd, rho, dt2, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 103
                Dim meanDiff, sd, rWeight As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rWeight = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value
                If DGOption.Rows.Item(6).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Post_Rweight(alpha, beta, meanDiff, sd, rWeight, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 1112        ' Noninferiority tests, matched 2 means, difference version
                Dim stdDiff, stdLimit As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                ' In the noninferiority cases 1112, 1121, 1122, 1131, 11111 and 11112, row 1 is
                ' passed as beta unchanged, without the "1 -" step the other cases use.
                beta = DGOption.Rows.Item(1).Cells(gCol).Value
                stdDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                stdLimit = DGOption.Rows.Item(3).Cells(gCol).Value

                Call NI_Diff2Means_Matched(alpha, beta, stdDiff, stdLimit, NT)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 1121        ' Noninferiority tests, 2 proportions, independent
                Dim eta As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                eta = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value

                ' eta sits in row 4 and the ratio in row 5; results fill rows 7 to 9.
                Call NI_Diff2Ps_Independent(alpha, beta, p1, p2, eta, ratio, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 1122        ' Noninferiority tests, 2 proportions, matched
                Dim eta, pi11 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ' pi11 is read from row 4 before eta in row 5, and both are passed in that order
                ' after the two proportions.
                pi11 = DGOption.Rows.Item(4).Cells(gCol).Value
                eta = DGOption.Rows.Item(5).Cells(gCol).Value

                Call NI_Diff2Ps_Matched(alpha, beta, p1, p2, pi11, eta, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 1131
                Dim hr0, hr1, lambdaS, accrual, followUp, censRate As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = DGOption.Rows.Item(1).Cells(gCol).Value
                hr0 = DGOption.Rows.Item(2).Cells(gCol).Value
                hr1 = DGOption.Rows.Item(3).Cells(gCol).Value
                lambdaS = DGOption.Rows.Item(4).Cells(gCol).Value
                accrual = DGOption.Rows.Item(5).Cells(gCol).Value
                followUp = DGOption.Rows.Item(6).Cells(gCol).Value
                censRate = DGOption.Rows.Item(7).Cells(gCol).Value
                ratio = DGOption.Rows.Item(8).Cells(gCol).Value

                ' Nine inputs end with the ratio in row 8; there is no side row, and the results
                ' go to rows 10 to 12.
                Call NI_HR(alpha, beta, hr0, hr1, lambdaS, accrual, followUp, censRate, ratio, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(NT)

            Case 1211
                Dim meanDiff, sd, rho As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                m = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Cases 1211, 1212, 1221 and 1222 read the same seven input rows, with the cluster
                ' size m as an Integer, and write the same result rows 9 to 11; only the routine
                ' differs.
                Call NAD_Cont(alpha, beta, meanDiff, sd, rho, m, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1212
                Dim meanDiff, sd, rho As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                m = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call AD_Cont(alpha, beta, meanDiff, sd, rho, m, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1221
                Dim meanDiff, sd, rho As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                m = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' The binary routines receive rows 2 and 3 through the variables named meanDiff
                ' and sd, just as the continuous ones do.
                Call NAD_Binary(alpha, beta, meanDiff, sd, rho, m, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1222
                Dim meanDiff, sd, rho As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                m = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call AD_Binary(alpha, beta, meanDiff, sd, rho, m, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1232
                Dim orPlan, gam, rho As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                orPlan = DGOption.Rows.Item(2).Cells(gCol).Value
                gam = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                m = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Same rows as case 1211, with an odds ratio and gamma in rows 2 and 3.
                Call NAD_Ordinal(alpha, beta, orPlan, gam, rho, m, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1242
                Dim lamS, lamT, cvS, cvT, FU As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                lamS = DGOption.Rows.Item(2).Cells(gCol).Value
                lamT = DGOption.Rows.Item(3).Cells(gCol).Value
                cvS = DGOption.Rows.Item(4).Cells(gCol).Value
                cvT = DGOption.Rows.Item(5).Cells(gCol).Value
                FU = DGOption.Rows.Item(6).Cells(gCol).Value
                m = DGOption.Rows.Item(7).Cells(gCol).Value
                ratio = DGOption.Rows.Item(8).Cells(gCol).Value
                If DGOption.Rows.Item(9).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' Here m sits in row 7, after the two rates, the two coefficients of variation and
                ' the follow-up, so the ratio, side and results move two rows lower than in case
                ' 1211.
                Call AD_Rate(alpha, beta, lamS, lamT, cvS, cvT, FU, m, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 1251
                Dim gamS, gamT, rho As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                gamS = DGOption.Rows.Item(2).Cells(gCol).Value
                gamT = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                m = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call NAD_Survival(alpha, beta, gamS, gamT, rho, m, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 126
                Dim meanDiff, sd, rho As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                m = DGOption.Rows.Item(5).Cells(gCol).Value
                If DGOption.Rows.Item(6).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' No ratio row: m is in row 5, the side in row 6 and the single total in row 8.
                Call AD_Matched(alpha, beta, meanDiff, sd, rho, m, nSided, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 127
                Dim meanDiff, sd, eta, omega As Single
                Dim m As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                eta = DGOption.Rows.Item(4).Cells(gCol).Value
                omega = DGOption.Rows.Item(5).Cells(gCol).Value
                ' m goes through CSng and then CInt, so a typed "3.6" becomes 4.
                m = CInt(CSng(DGOption.Rows.Item(6).Cells(gCol).Value))
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call NAD_Cross(alpha, beta, meanDiff, sd, eta, omega, m, nSided, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 1310
                Dim nCS As Long
                Dim rho, omega As Single
                Dim nArms, nRunIn, nSteps, nPerStep, m As Integer
                Dim rCS, deSWD, deCluster, deFull As Double
                Dim nSWD, kSWD As Long
                ' There are no alpha or power rows here: row 0 is read as the Long nCS, and the
                ' routine fills four Double values and two counts.
                nCS = DGOption.Rows.Item(0).Cells(gCol).Value
                rho = DGOption.Rows.Item(1).Cells(gCol).Value
                omega = DGOption.Rows.Item(2).Cells(gCol).Value
                nArms = DGOption.Rows.Item(3).Cells(gCol).Value
                nRunIn = DGOption.Rows.Item(4).Cells(gCol).Value
                nSteps = DGOption.Rows.Item(5).Cells(gCol).Value
                nPerStep = DGOption.Rows.Item(6).Cells(gCol).Value
                m = DGOption.Rows.Item(7).Cells(gCol).Value

                Call SWD_CS(nCS, rho, omega, nArms, nRunIn, nSteps, nPerStep, m, rCS, deSWD, deCluster, deFull, nSWD, kSWD)

                ' The four Doubles show four decimals; "###0.0000" keeps at least one digit before
                ' the point, so 0.5 shows as 0.5000 and 1.23456 as 1.2346.
                DGOption.Rows.Item(9).Cells(gCol).Value = Format(rCS, "###0.0000")
                DGOption.Rows.Item(10).Cells(gCol).Value = Format(deSWD, "###0.0000")
                DGOption.Rows.Item(11).Cells(gCol).Value = Format(deCluster, "###0.0000")
                DGOption.Rows.Item(12).Cells(gCol).Value = Format(deFull, "###0.0000")
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(nSWD)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(kSWD)

            Case 1311
                Dim meanDiff, sd, rho, omega As Single
                Dim nArms, nRunIn, nSteps, nPerStep, m As Integer
                Dim deFull As Double
                Dim nSWD, kSWD As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                rho = DGOption.Rows.Item(5).Cells(gCol).Value
                omega = DGOption.Rows.Item(6).Cells(gCol).Value
                nArms = DGOption.Rows.Item(7).Cells(gCol).Value
                nRunIn = DGOption.Rows.Item(8).Cells(gCol).Value
                nSteps = DGOption.Rows.Item(9).Cells(gCol).Value
                nPerStep = DGOption.Rows.Item(10).Cells(gCol).Value
                m = DGOption.Rows.Item(11).Cells(gCol).Value
                If DGOption.Rows.Item(12).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(14).Cells(gCol).Value = Format(deFull, "###0.0000")
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(nSWD)
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(kSWD)

            Case 1312
                Dim rho, omega As Single
                Dim nArms, nRunIn, nSteps, nPerStep, m As Integer
                Dim deFull As Double
                Dim nSWD, kSWD As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                rho = DGOption.Rows.Item(5).Cells(gCol).Value
                omega = DGOption.Rows.Item(6).Cells(gCol).Value
                nArms = DGOption.Rows.Item(7).Cells(gCol).Value
                nRunIn = DGOption.Rows.Item(8).Cells(gCol).Value
                nSteps = DGOption.Rows.Item(9).Cells(gCol).Value
                nPerStep = DGOption.Rows.Item(10).Cells(gCol).Value
                m = DGOption.Rows.Item(11).Cells(gCol).Value
                If DGOption.Rows.Item(12).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(14).Cells(gCol).Value = Format(deFull, "###0.0000")
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(nSWD)
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(kSWD)

            Case 1320
                Dim nCC As Long
                Dim rho, omega, piIAC As Single
                Dim nArms, nRunIn, nSteps, nPerStep, m As Integer
                Dim rCC, deSWD, deCluster, deFull As Double
                Dim nSWD As Long
                nCC = DGOption.Rows.Item(0).Cells(gCol).Value
                rho = DGOption.Rows.Item(1).Cells(gCol).Value
                omega = DGOption.Rows.Item(2).Cells(gCol).Value
                piIAC = DGOption.Rows.Item(3).Cells(gCol).Value
                nArms = DGOption.Rows.Item(4).Cells(gCol).Value
                nRunIn = DGOption.Rows.Item(5).Cells(gCol).Value
                nSteps = DGOption.Rows.Item(6).Cells(gCol).Value
                nPerStep = DGOption.Rows.Item(7).Cells(gCol).Value
                m = DGOption.Rows.Item(8).Cells(gCol).Value

                ' Same pattern as case 1310, with piIAC as an extra input that moves each later
                ' row down one; this routine returns no kSWD, so rows 10 to 14 get the four
                ' Doubles and nSWD.
                Call SWD_CC(nCC, rho, omega, piIAC, nArms, nRunIn, nSteps, nPerStep, m, rCC, deSWD, deCluster, deFull, nSWD)

                DGOption.Rows.Item(10).Cells(gCol).Value = Format(rCC, "###0.0000")
                DGOption.Rows.Item(11).Cells(gCol).Value = Format(deSWD, "###0.0000")
                DGOption.Rows.Item(12).Cells(gCol).Value = Format(deCluster, "###0.0000")
                DGOption.Rows.Item(13).Cells(gCol).Value = Format(deFull, "###0.0000")
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(nSWD)

            Case 1321
                Dim meanDiff, sd, rho, omega, piIAC As Single
                Dim nArms, nRunIn, nSteps, nPerStep, m As Integer
                Dim deFull As Double
                Dim nSWD As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                rho = DGOption.Rows.Item(5).Cells(gCol).Value
                omega = DGOption.Rows.Item(6).Cells(gCol).Value
                piIAC = DGOption.Rows.Item(7).Cells(gCol).Value
                nArms = DGOption.Rows.Item(8).Cells(gCol).Value
                nRunIn = DGOption.Rows.Item(9).Cells(gCol).Value
                nSteps = DGOption.Rows.Item(10).Cells(gCol).Value
                nPerStep = DGOption.Rows.Item(11).Cells(gCol).Value
                m = DGOption.Rows.Item(12).Cells(gCol).Value
                If DGOption.Rows.Item(13).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(15).Cells(gCol).Value = Format(deFull, "###0.0000")
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(nSWD)

            Case 1322
                Dim rho, omega, piIAC As Single
                Dim nArms, nRunIn, nSteps, nPerStep, m As Integer
                Dim deFull As Double
                Dim nSWD As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                rho = DGOption.Rows.Item(5).Cells(gCol).Value
                omega = DGOption.Rows.Item(6).Cells(gCol).Value
                piIAC = DGOption.Rows.Item(7).Cells(gCol).Value
                nArms = DGOption.Rows.Item(8).Cells(gCol).Value
                nRunIn = DGOption.Rows.Item(9).Cells(gCol).Value
                nSteps = DGOption.Rows.Item(10).Cells(gCol).Value
                nPerStep = DGOption.Rows.Item(11).Cells(gCol).Value
                m = DGOption.Rows.Item(12).Cells(gCol).Value
                If DGOption.Rows.Item(13).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(15).Cells(gCol).Value = Format(deFull, "###0.0000")
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(nSWD)

            Case 141
                Dim nDose As Integer
                Dim doseD, doseRatio As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                nDose = DGOption.Rows.Item(2).Cells(gCol).Value
                doseD = DGOption.Rows.Item(3).Cells(gCol).Value
                doseRatio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                NT = DoseResponse(alpha, beta, nDose, doseD, doseRatio, nSided)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 1421
                Dim nDose As Integer
                Dim piRef, piMin As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                nDose = DGOption.Rows.Item(2).Cells(gCol).Value
                piRef = DGOption.Rows.Item(3).Cells(gCol).Value
                piMin = DGOption.Rows.Item(4).Cells(gCol).Value

                Call ToRef_Binary(alpha, beta, nDose, piRef, piMin, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 1422
                Dim nDose As Integer
                Dim doseRatio As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                nDose = DGOption.Rows.Item(2).Cells(gCol).Value
                doseRatio = DGOption.Rows.Item(3).Cells(gCol).Value

                Call ToRef_Continuous(alpha, beta, nDose, doseRatio, n1, n2, NT)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 171
                Dim power, p0, pA As Single
                Dim rFl, nFl As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                ' Row 1 is passed as power itself, not turned into beta. Fleming_NS takes p0 and
                ' pA first and returns r before n, while the grid shows n in row 5 above r in row
                ' 6.
                power = DGOption.Rows.Item(1).Cells(gCol).Value
                p0 = DGOption.Rows.Item(2).Cells(gCol).Value
                pA = DGOption.Rows.Item(3).Cells(gCol).Value

                Call Fleming_NS(p0, pA, alpha, power, rFl, nFl)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(nFl)
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(rFl)

            Case 172
                Dim power, p0, pA As Single
                Dim nAH, rAH As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                power = DGOption.Rows.Item(1).Cells(gCol).Value
                p0 = DGOption.Rows.Item(2).Cells(gCol).Value
                pA = DGOption.Rows.Item(3).Cells(gCol).Value

                ' AHern returns n before r, matching rows 5 and 6.
                Call AHern(p0, pA, alpha, power, nAH, rAH)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(nAH)
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(rAH)

            Case 173
                Dim simAlpha, simBeta As Double
                Dim optR1, optR, optN1, optN, mmR1, mmR, mmN1, mmN As Integer
                simAlpha = DGOption.Rows.Item(0).Cells(gCol).Value
                ' simBeta is 1 - power in Double. p1 and p2 are Single, so the CDbl values are
                ' narrowed back to Single before the call.
                simBeta = 1 - CDbl(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = CDbl(DGOption.Rows.Item(2).Cells(gCol).Value)
                p2 = CDbl(DGOption.Rows.Item(3).Cells(gCol).Value)

                Call Simon_Fg(simAlpha, simBeta, p1, p2, optR1, optR, optN1, optN, mmR1, mmR, mmN1, mmN)

                ' Each pair is shown as r/n text, so optR1 = 1 with optN1 = 10 shows as "1/10".
                ' The first two pairs go to rows 6 and 7 and the second two to rows 10 and 11.
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(optR1) & "/" & CStr(optN1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(optR) & "/" & CStr(optN)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(mmR1) & "/" & CStr(mmN1)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(mmR) & "/" & CStr(mmN)

            Case 174
                Dim bayP0, bayAlpha, bayP1, bayA, bayB As Double
                Dim bayStages As Integer
                Dim nSim, nFixA, nFixB As Integer
                Dim sRes1, sRes2, sRes3, sRes4 As String
                bayP0 = DGOption.Rows.Item(0).Cells(gCol).Value
                bayAlpha = DGOption.Rows.Item(1).Cells(gCol).Value
                bayP1 = DGOption.Rows.Item(2).Cells(gCol).Value
                bayA = DGOption.Rows.Item(3).Cells(gCol).Value
                bayB = DGOption.Rows.Item(4).Cells(gCol).Value
                bayStages = DGOption.Rows.Item(5).Cells(gCol).Value
                ' The simulation settings depend on the inputs: an alpha that rounds to 0.05 at
                ' two decimals, such as 0.049, together with exactly 3 stages gives nFixA = 9 and
                ' nFixB = 4; any other pair, such as 0.05 with 2 stages, gives 1 and 0. nSim is 90
                ' either way.
                If Math.Round(bayAlpha, 2) = 0.05 And bayStages = 3 Then
                    nSim = 90
                    nFixA = 9
                    nFixB = 4
                Else
                    nSim = 90
                    nFixA = 1
                    nFixB = 0
                End If

                Call STD_Bayesian(bayP0, bayAlpha, bayP1, bayA, bayB, bayStages, sRes1, sRes2, sRes3, sRes4, nSim, nFixA, nFixB)

                ' When sRes4 is "A", "B" or "C", that letter alone goes into both result rows;
                ' otherwise the two rows get the pairs sRes1/sRes2 and sRes3/sRes4.
                If sRes4 = "A" Or sRes4 = "B" Or sRes4 = "C" Then
                    DGOption.Rows.Item(8).Cells(gCol).Value = sRes4
                    DGOption.Rows.Item(9).Cells(gCol).Value = sRes4
                Else
                    DGOption.Rows.Item(8).Cells(gCol).Value = sRes1 & "/" & sRes2
                    DGOption.Rows.Item(9).Cells(gCol).Value = sRes3 & "/" & sRes4
                End If

            Case 175
                Dim dtdP, bayP0, bayQ, bayAlpha, bayP1, bayA, bayB As Double
                Dim bayStages As Integer
                Dim nSim, nFixA, nFixB As Integer
                Dim sRes1, sRes2, sRes3, sRes4 As String
                dtdP = DGOption.Rows.Item(0).Cells(gCol).Value
                bayP0 = DGOption.Rows.Item(1).Cells(gCol).Value
                bayQ = DGOption.Rows.Item(2).Cells(gCol).Value
                bayAlpha = DGOption.Rows.Item(2).Cells(gCol).Value
                bayP1 = DGOption.Rows.Item(3).Cells(gCol).Value
                bayA = DGOption.Rows.Item(4).Cells(gCol).Value
                bayB = DGOption.Rows.Item(5).Cells(gCol).Value
                bayStages = DGOption.Rows.Item(6).Cells(gCol).Value
                ' Same settings rule as case 174, applied to this case's alpha and stage count.
                If Math.Round(bayAlpha, 2) = 0.05 And bayStages = 3 Then
                    nSim = 90
                    nFixA = 9
                    nFixB = 4
                Else
                    nSim = 90
                    nFixA = 1
                    nFixB = 0
                End If

                Call DTD_Bayesian(dtdP, bayP0, bayQ, bayAlpha, bayP1, bayA, bayB, bayStages, sRes1, sRes2, sRes3, sRes4, nSim, nFixA, nFixB)

                ' Same display rule as case 174, one row lower, in rows 9 and 10.
                If sRes4 = "A" Or sRes4 = "B" Or sRes4 = "C" Then
                    DGOption.Rows.Item(9).Cells(gCol).Value = sRes4
                    DGOption.Rows.Item(10).Cells(gCol).Value = sRes4
                Else
                    DGOption.Rows.Item(9).Cells(gCol).Value = sRes1 & "/" & sRes2
                    DGOption.Rows.Item(10).Cells(gCol).Value = sRes3 & "/" & sRes4
                End If

            Case 181
                Dim power, p0, pA As Single
                Dim nAH, rAH, nStage As Long
                Dim cmAlpha, cmPower, cmS0, cmSA, cmT, cmDA, cmC1, cmC2 As Double
                Dim nCM1, nCM2 As Long
                alpha = CDbl(DGOption.Rows.Item(0).Cells(gCol).Value)
                power = CDbl(DGOption.Rows.Item(1).Cells(gCol).Value)
                p0 = CDbl(DGOption.Rows.Item(2).Cells(gCol).Value)
                pA = CDbl(DGOption.Rows.Item(3).Cells(gCol).Value)
                rAH = 0

                ' AHern runs here to obtain rAH, which is shown in row 7 and then handed to
                ' CMsdesign as nStage; the nAH it also returns is not shown.
                Call AHern(p0, pA, alpha, power, nAH, rAH)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(rAH)

                ' Rows 0 to 3 are read a second time, now as Double, for CMsdesign, together with
                ' rows 4 and 5.
                cmAlpha = DGOption.Rows.Item(0).Cells(gCol).Value
                cmPower = DGOption.Rows.Item(1).Cells(gCol).Value
                cmS0 = DGOption.Rows.Item(2).Cells(gCol).Value
                cmSA = DGOption.Rows.Item(3).Cells(gCol).Value
                cmT = DGOption.Rows.Item(4).Cells(gCol).Value
                cmDA = DGOption.Rows.Item(5).Cells(gCol).Value
                nStage = rAH

                ' The leading 2 is the only argument that differs from case 182, which passes 1;
                ' the rows read and written are the same in both.
                Call CMsdesign(2, nStage, cmAlpha, cmPower, cmS0, cmSA, cmT, cmDA, cmC1, cmC2, nCM1, nCM2)

                ' The two Doubles show three decimals, so 1.95996 appears as 1.960.
                DGOption.Rows.Item(9).Cells(gCol).Value = Format(cmC1, "###0.000")
                DGOption.Rows.Item(10).Cells(gCol).Value = Format(cmC2, "###0.000")
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(nCM1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(nCM2)

            Case 182
                Dim power, p0, pA As Single
                Dim nAH, rAH, nStage As Long
                Dim cmAlpha, cmPower, cmS0, cmSA, cmT, cmDA, cmC1, cmC2 As Double
                Dim nCM1, nCM2 As Long
                alpha = CDbl(DGOption.Rows.Item(0).Cells(gCol).Value)
                power = CDbl(DGOption.Rows.Item(1).Cells(gCol).Value)
                p0 = CDbl(DGOption.Rows.Item(2).Cells(gCol).Value)
                pA = CDbl(DGOption.Rows.Item(3).Cells(gCol).Value)
                rAH = 0

                Call AHern(p0, pA, alpha, power, nAH, rAH)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(rAH)

                cmAlpha = DGOption.Rows.Item(0).Cells(gCol).Value
                cmPower = DGOption.Rows.Item(1).Cells(gCol).Value
                cmS0 = DGOption.Rows.Item(2).Cells(gCol).Value
                cmSA = DGOption.Rows.Item(3).Cells(gCol).Value
                cmT = DGOption.Rows.Item(4).Cells(gCol).Value
                cmDA = DGOption.Rows.Item(5).Cells(gCol).Value
                nStage = rAH

                ' Same output rows as case 181.
                Call CMsdesign(1, nStage, cmAlpha, cmPower, cmS0, cmSA, cmT, cmDA, cmC1, cmC2, nCM1, nCM2)

                DGOption.Rows.Item(9).Cells(gCol).Value = Format(cmC1, "###0.000")
                DGOption.Rows.Item(10).Cells(gCol).Value = Format(cmC2, "###0.000")
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(nCM1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(nCM2)

            Case 183
                Dim bdAlphaR, bdAlphaT, bdPR0, bdPR1, bdPT0, bdPT1 As Single
                Dim bdN1, bdCR1, bdCT1, bdN2, bdCR2, bdCT2 As Integer
                Dim bdExAcc As Double
                bdAlphaR = DGOption.Rows.Item(0).Cells(gCol).Value
                bdAlphaT = DGOption.Rows.Item(1).Cells(gCol).Value
                ' beta is 1 minus row 2 here, because rows 0 and 1 hold the two alpha values.
                beta = 1.0 - CSng(DGOption.Rows.Item(2).Cells(gCol).Value)
                bdPR0 = DGOption.Rows.Item(3).Cells(gCol).Value
                bdPR1 = DGOption.Rows.Item(4).Cells(gCol).Value
                bdPT0 = DGOption.Rows.Item(5).Cells(gCol).Value
                bdPT1 = DGOption.Rows.Item(6).Cells(gCol).Value

                ' BryantDayDLL returns False when it can't produce a design; the message is shown
                ' and the routine returns before any result row is written, so the column's
                ' results stay blank.
                If Not BryantDayDLL(bdPR0, bdPR1, bdPT0, bdPT1, bdAlphaR, bdAlphaT, beta, bdN1, bdCR1, bdCT1, bdN2, bdCR2, bdCT2, bdExAcc) Then
                    MsgBox("The system is unable to compute the sample size." & vbCrLf & "The sample size will be greater than 200.", MsgBoxStyle.Information, "Insufficient Memory")
                    Exit Sub
                End If

                ' The output order differs from grid order: bdCR1, bdCT1 and bdN1 go to rows 8
                ' to 10, and bdCR2, bdCT2 and bdN2 to rows 12 to 14.
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(bdCR1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(bdCT1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(bdN1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(bdCR2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(bdCT2)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(bdN2)

            Case 184
                Dim sweDiff, sweRate As Single
                Dim sweP As Double
                Dim sweGroups, nSWE As Long
                sweDiff = DGOption.Rows.Item(0).Cells(gCol).Value
                sweRate = DGOption.Rows.Item(1).Cells(gCol).Value
                sweP = DGOption.Rows.Item(2).Cells(gCol).Value
                sweGroups = DGOption.Rows.Item(3).Cells(gCol).Value

                ' The rate is passed before the difference.
                nSWE = SWE_N(sweRate, sweDiff, sweGroups, sweP)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(nSWE)

            Case 191
                Dim rCorr As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rCorr = DGOption.Rows.Item(2).Cells(gCol).Value
                If DGOption.Rows.Item(3).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                NT = Pearson(alpha, beta, rCorr, nSided)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 193
                Dim ciWidth, rCorr As Single
                ' Row 0 becomes 1 minus its value and is passed as alpha. Cases 194, 2011, 2012,
                ' 2013, 2015, 213, 2021, 2111 and 2112 read row 0 the same way.
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                rCorr = DGOption.Rows.Item(2).Cells(gCol).Value

                NT = PearsonCI(alpha, ciWidth, rCorr)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 194
                Dim ciWidth, rCorr As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                rCorr = DGOption.Rows.Item(2).Cells(gCol).Value

                NT = SpearmanCI(alpha, ciWidth, rCorr)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 2011
                Dim ciWidth, piDis As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                piDis = DGOption.Rows.Item(2).Cells(gCol).Value

                NT = Agreement(alpha, ciWidth, piDis)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 2012
                Dim wXi, xi As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                wXi = DGOption.Rows.Item(1).Cells(gCol).Value
                xi = DGOption.Rows.Item(2).Cells(gCol).Value

                NT = Reprod(alpha, wXi, xi)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 2013
                Dim wXi, xi, wTheta, thetaDis As Single
                Dim nTotal, nEq, mOpt As Long
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                wXi = DGOption.Rows.Item(1).Cells(gCol).Value
                xi = DGOption.Rows.Item(2).Cells(gCol).Value
                wTheta = DGOption.Rows.Item(3).Cells(gCol).Value
                thetaDis = DGOption.Rows.Item(4).Cells(gCol).Value

                ' The argument order is wXi, wTheta, xi.
                Call AgreeReprod(alpha, wXi, wTheta, xi, thetaDis, nTotal, nEq, mOpt)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(nTotal)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nEq)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(mOpt)

            Case 2015
                Dim ciWidth, piDis, kappa As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                piDis = DGOption.Rows.Item(2).Cells(gCol).Value
                kappa = DGOption.Rows.Item(3).Cells(gCol).Value

                NT = CohenKappa(alpha, ciWidth, piDis, kappa)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 213
                Dim omega, fpr, tpr, ndRatio As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                omega = DGOption.Rows.Item(1).Cells(gCol).Value
                fpr = DGOption.Rows.Item(2).Cells(gCol).Value
                tpr = DGOption.Rows.Item(3).Cells(gCol).Value
                ndRatio = DGOption.Rows.Item(4).Cells(gCol).Value

                ' The argument order is omega, ndRatio, fpr, tpr, and only NT is written.
                Call ROC_Single(alpha, omega, ndRatio, fpr, tpr, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(NT)

            Case 11111       ' Noninferiority test, independent 2 means
                Dim muS, muT, sigma, eta As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = DGOption.Rows.Item(1).Cells(gCol).Value
                muS = DGOption.Rows.Item(2).Cells(gCol).Value
                muT = DGOption.Rows.Item(3).Cells(gCol).Value
                sigma = DGOption.Rows.Item(4).Cells(gCol).Value
                eta = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value

                ' Four inputs come before the ratio in row 6; results fill rows 8 to 10, the same
                ' rows case 119111 uses.
                Call NI_2Means_Independent(alpha, beta, muS, muT, sigma, eta, ratio, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 11112       ' Noninferiority tests, independent 2 means, difference version
                Dim stdDiff, stdLimit As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = DGOption.Rows.Item(1).Cells(gCol).Value
                stdDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                stdLimit = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value

                Call NI_Diff2Means_Independent(alpha, beta, stdDiff, stdLimit, ratio, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 119111       ' Noninferiority test, independent 2 means
                Dim muS, muT, sigma, eta As Single
                ' Same routine as case 11111, but alpha and beta are halved first, so 0.05
                ' becomes 0.025 and 0.2 becomes 0.1. Cases 119112, 11912, 11921 and 11922 halve
                ' them the same way.
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                beta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                muS = DGOption.Rows.Item(2).Cells(gCol).Value
                muT = DGOption.Rows.Item(3).Cells(gCol).Value
                sigma = DGOption.Rows.Item(4).Cells(gCol).Value
                eta = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value

                Call NI_2Means_Independent(alpha, beta, muS, muT, sigma, eta, ratio, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 119112       ' Noninferiority tests, independent 2 means, difference version
                Dim stdDiff, stdLimit As Single
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                beta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                stdDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                stdLimit = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value

                Call NI_Diff2Means_Independent(alpha, beta, stdDiff, stdLimit, ratio, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 11912       ' Noninferiority tests, matched 2 means, difference version
                Dim stdDiff, stdLimit As Single
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                beta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                stdDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                stdLimit = DGOption.Rows.Item(3).Cells(gCol).Value

                Call NI_Diff2Means_Matched(alpha, beta, stdDiff, stdLimit, NT)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 11921       ' Noninferiority tests, 2 proportions, independent
                Dim eta As Single
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                beta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                eta = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value

                Call NI_Diff2Ps_Independent(alpha, beta, p1, p2, eta, ratio, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 11922       ' Noninferiority tests, 2 proportions, matched
                Dim eta, pi11 As Single
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                beta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                pi11 = DGOption.Rows.Item(4).Cells(gCol).Value
                eta = DGOption.Rows.Item(5).Cells(gCol).Value

                Call NI_Diff2Ps_Matched(alpha, beta, p1, p2, pi11, eta, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 2021        ' Intraclass correlation coefficient
                Dim ciWidth, rCorr, nRaters As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                rCorr = DGOption.Rows.Item(2).Cells(gCol).Value
                ' CInt rounds the rater count, so "3.6" becomes 4, and the result is stored in a
                ' Single for ICC_CI.
                nRaters = CInt(DGOption.Rows.Item(3).Cells(gCol).Value)

                NT = ICC_CI(alpha, ciWidth, rCorr, nRaters)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 2022        ' Intraclass correlation coefficient: hypothesis testing
                Dim rho0, rCorr, nRaters As Single
                ' Here row 0 is passed as alpha unchanged, unlike case 2021, which passes 1 minus
                ' it.
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rho0 = DGOption.Rows.Item(2).Cells(gCol).Value
                rCorr = DGOption.Rows.Item(3).Cells(gCol).Value
                nRaters = CInt(DGOption.Rows.Item(4).Cells(gCol).Value)

                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                NT = ICC_HT(alpha, beta, rho0, rCorr, nRaters, nSided)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)  'Show Sample Size 

            Case 2111        ' Reliability coefficient -Normal response
                Dim rCorr As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ' Both row 0 and row 1 go through "1 -", so 0.95 and 0.8 become 0.05 and 0.2; case
                ' 2112 does the same.
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rCorr = DGOption.Rows.Item(2).Cells(gCol).Value

                NT = RI_Normal(alpha, beta, rCorr)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)    'Show Sample Size 

            Case 2112        ' Reliability coefficient -non Normal response
                Dim rCorr As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rCorr = DGOption.Rows.Item(2).Cells(gCol).Value

                NT = RI_nonNormal(alpha, beta, rCorr)   '   Compute here

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)    ' Show here

            Case 2121        ' One mean
                Dim power, seKnown, sePlan, prev As Single
                Dim lfPower As Double
                Dim lfN As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                ' Row 1 is passed as power without conversion.
                power = DGOption.Rows.Item(1).Cells(gCol).Value
                seKnown = DGOption.Rows.Item(2).Cells(gCol).Value
                sePlan = DGOption.Rows.Item(3).Cells(gCol).Value
                prev = DGOption.Rows.Item(4).Cells(gCol).Value

                ' Alpha is halved only when the side cell reads exactly "Two-sided", so 0.05
                ' becomes 0.025. A blank side cell leaves alpha as entered here, whereas the other
                ' cases treat a blank side as two-sided.
                If DGOption.Rows.Item(5).Cells(gCol).Value = "Two-sided" Then
                    alpha = alpha / 2
                End If

                ' The routine also returns lfPower and lfN; only NT is written, to row 7.
                Call LiFine_1sample_Mtd0(alpha, power, seKnown, sePlan, prev, NT, lfPower, lfN)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)     ' Show sample size here

            Case 2122
                Dim seA, seB, prev As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                seA = DGOption.Rows.Item(2).Cells(gCol).Value
                seB = DGOption.Rows.Item(3).Cells(gCol).Value
                prev = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value
                If DGOption.Rows.Item(6).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' ratio is passed before prev, and only NT reaches the grid.
                Call RI_2sampleInd(alpha, beta, seA, seB, ratio, prev, nSided, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 2123
                Dim seA, seB, prev As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                seA = DGOption.Rows.Item(2).Cells(gCol).Value
                seB = DGOption.Rows.Item(3).Cells(gCol).Value
                prev = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' No ratio row in this case; NT goes to row 7.
                Call RI_2samplePaired(alpha, beta, seA, seB, prev, nSided, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

        End Select

    End Sub

#End Region

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' LinkData is the URL set in Load; Process.Start hands it to the shell, which opens it in
        ' the default browser. Mono can't hand a URL to the shell and throws, so there xdg-open
        ' is started with the URL and passes it to the desktop's browser.
        If Type.GetType("Mono.Runtime") Is Nothing Then
            System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
        Else
            System.Diagnostics.Process.Start("xdg-open", e.Link.LinkData.ToString())
        End If
    End Sub

End Class
