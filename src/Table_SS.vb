''' <summary>
''' Input grid and result table for one sample-size method, chosen through p3code. Per column, rows
''' below pv(2) are inputs and rows from pv(2) on are read-only results. Columns 1 to 8 are
''' independent option sets, each computed on its own once all of its inputs are filled.
''' </summary>
Public Class Table_SS

    ''' <summary>
    ''' Method code read by Load, every grid event and ComputeP3ss. It must be set through p3code
    ''' before the form is shown, because Load sizes the form and builds the grid from it; a later
    ''' change leaves the grid built for the old code.
    ''' </summary>
    Dim mfm_p3choice As Integer
    Dim mfm_p3paraTF As Boolean

    ''' <summary>
    ''' Only stores the code; nothing is rebuilt when it changes, so assign it before the form
    ''' loads.
    ''' </summary>
    Public Property p3code() As Integer
        Set(value As Integer)
            mfm_p3choice = value
        End Set
        Get
            p3code = mfm_p3choice
        End Get
    End Property

    Private Sub Table_SS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' LinkClicked opens e.Link.LinkData, so the URL given here, not the label text, is what
        ' gets launched.
        LinkLabel1.Links.Add(0, 40, "https://samplesize-author-pages.example")

        ' Methods with longer parameter lists get a bigger form. The form is a FixedDialog, so
        ' these are the only sizes the user sees. Any other code keeps the designer size, with a
        ' 960 x 388 grid.
        If mfm_p3choice = 741 Or mfm_p3choice = 742 Then
            Me.Width = 1130
            Me.Height = 670
            ' The grid is kept 40 px narrower than the form to leave a margin; for 741 and 742
            ' that is 1130 - 40 = 1090 px.
            DGOption.Width = Me.Width - 40
            DGOption.Height = 459
        ElseIf mfm_p3choice = 731 Then
            Me.Width = 1100
            DGOption.Width = Me.Width - 40
        ElseIf mfm_p3choice = 435 Then
            Me.Width = 1000
            Me.Height = 630
            DGOption.Width = Me.Width - 40
            DGOption.Height = 420
        End If

        Show_P3Grid(DGOption)    'Show Grid

    End Sub

    Private Sub DGOption_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGOption.CellContentClick
    End Sub


    ''' <summary>
    ''' Runs on every move of the current cell and does three jobs. It turns the sidedness cell into
    ''' a drop-down, computes any option column whose inputs are all filled and whose results are
    ''' empty, and shows help for the selected row. Calculation is therefore triggered by leaving or
    ''' clicking a cell, not by typing.
    ''' </summary>
    Private Sub DGOption_SelectionChanged(sender As Object, e As EventArgs) Handles DGOption.SelectionChanged
        Dim ComboboxCell As New DataGridViewComboBoxCell   'One sided and two sided cell
        ' k is indexed 1 to 8 by option column and k(0) is never used. It counts filled input
        ' cells per column and starts at zero on every call.
        Dim y, x As Integer, i, j As Integer, k(8) As Integer
        ' Both arrays start empty; the pv(2) and pv(3) reads below rely on Para_Collection having
        ' refilled them.
        Dim pr(-1) As String, pv(-1) As Integer

        ' CurrentCellAddress is (column, row), so X is the column and Y the row.
        y = DGOption.CurrentCellAddress.Y   ' Row 
        x = DGOption.CurrentCellAddress.X   ' Column

        Call Para_Collection(mfm_p3choice, pr, pv)

        '1) Parameters

        Dim nInputs As Integer = pv(2)

        '2) One sided and two sided selection 
        Dim sidedRow As Integer = pv(3)
        ' pv(3) is the row index of the one-/two-sided choice; 0 or less means the method has
        ' none. Outside Mono a fresh combo cell replaces the current cell the first time that row
        ' is selected, and keeps the chosen side after that.
        If sidedRow > 0 And y = sidedRow Then
            ' These two strings are compared literally in ComputeP3ss. Only an exact "One-sided"
            ' gives nSided = 1; anything else, blank included, counts as two-sided. Case 2121
            ' instead halves alpha only on an exact "Two-sided".
            ComboboxCell.Items.Add("One-sided")
            ComboboxCell.Items.Add("Two-sided")
            ' Column 0 holds the labels and must stay a text cell. Under Mono the swap inserts the
            ' combo cell beside the old one instead of replacing it, and its drop-down can't be
            ' edited anyway, so there the cell stays a text cell that takes One-sided or Two-sided
            ' typed in.
            If x > 0 AndAlso Type.GetType("Mono.Runtime") Is Nothing AndAlso Not TypeOf DGOption.Item(x, y) Is DataGridViewComboBoxCell Then
                DGOption.Item(x, y) = ComboboxCell
            End If
        End If

        '3) Generate Text 
        For j = 1 To 8
            ' Only input rows 0 to pv(2) - 1 are counted, the sidedness row among them, so a
            ' column is computed only after the side has been chosen too.
            For i = 0 To nInputs - 1
                ' With late binding, a Nothing value compares equal to "", so cells never touched
                ' count as empty, just like cleared ones.
                If Not DGOption.Rows(i).Cells(j).Value = "" Then
                    k(j) = k(j) + 1
                End If
            Next
            ' An empty last row means this column has no current result, since CellValueChanged
            ' clears every result row whenever an input changes. Without this test every selection
            ' change would rerun the calculation for every complete column.
            If k(j) = nInputs AndAlso DGOption.Rows(DGOption.RowCount - 1).Cells(j).Value = "" Then
                ' After the For loop, i equals pv(2), one past the last input row.
                ComputeP3ss(j, i)
            End If
        Next

        '4)Guide 
        Dim rq As String = ""
        ' The guide routine gets the label text that names the parameter and the row number,
        ' one-based.
        RTBp3_ParaGuide(mfm_p3choice, DGOption.Rows(y).Cells(0).Value, y + 1, rq)

        ' Me.Text holds the method title set in Show_P3Grid, so the guide always starts with the
        ' method name.
        RTBp3_Guide.Text = Me.Text & vbCrLf & vbCrLf & rq & vbCrLf
    End Sub

    ''' <summary>
    ''' An edit in an input row makes that column's results stale, so they are all cleared. Clearing
    ''' them also re-arms the "last row empty" test in SelectionChanged, so the column is computed
    ''' again on the next cell move. The "" writes raise this event again, but for rows from pv(2)
    ''' on, where it does nothing, so it cannot recurse further.
    ''' </summary>
    Private Sub DGOption_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGOption.CellValueChanged
        ' Skips any call made while the grid has no rows.
        If DGOption.Rows.Count > 0 Then
            Dim firstResultRow, nn As Integer
            Dim pr(-1) As String, pv(-1) As Integer

            Call Para_Collection(mfm_p3choice, pr, pv)
            firstResultRow = pv(2)

            ' Editing a row above pv(2) also clears column 0 of every result row, so when
            ' Show_P3Grid writes an input-row label the result-row labels are blanked. Show_P3Grid
            ' writes labels top-down, so the result labels go in after those clears and survive.
            If e.RowIndex < firstResultRow Then
                For nn = firstResultRow To DGOption.RowCount - 1
                    DGOption.Rows(nn).Cells(e.ColumnIndex).Value = ""
                Next
            End If

        End If

    End Sub

    '-------------------------------------------------- KeyPress for textbox : Entering Parameters

    Private Sub DGOption_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DGOption.EditingControlShowing
        ' Runs each time a cell enters edit mode and hooks the key filter onto its editor.
        Dim z() As String, zv() As Integer
        ReDim z(-1)
        ReDim zv(-1)

        Call Para_Collection(mfm_p3choice, z, zv)

        ' Row index of the sidedness drop-down. Its editing control is a ComboBox, so the TextBox
        ' cast below would fail there.
        Dim sidedRow As Integer = zv(3)

        If DGOption.CurrentCell.RowIndex <> sidedRow Then
            ' Every other editable cell uses a TextBox editor, which gets the digit-and-point
            ' filter. The grid reuses that editor, so the filter is taken off before it is hooked
            ' on again.
            RemoveHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_keyPress1
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf TextBox_keyPress1
        End If

    End Sub

    Private Sub TextBox_keyPress(sender As Object, e As KeyPressEventArgs)

        ' Digits only. Unlike TextBox_keyPress1 it also blocks '.' and Backspace, so it fits
        ' whole-number entry only.
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox_keyPress1(sender As Object, e As KeyPressEventArgs)
        ' Allows digits, '.' and Backspace (Keys.Back is 8, the Backspace character code). Every
        ' other key, '-' included, is swallowed, so negative numbers cannot be typed.
        If Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "." Or Asc(e.KeyChar) = Keys.Back) Then
            e.Handled = True
        End If
    End Sub
    '-------------------------------------------------- Cell Validation

    Private Sub DGOption_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DGOption.CellValidating
        ' Rules run only when the text starts with a digit or a point. An empty cell converts to
        ' Chr(0) and the drop-down text starts with a letter, so both pass with no checks.
        If Char.IsDigit(CChar(e.FormattedValue)) Or CChar(e.FormattedValue) = "." Then

            ' The row label, not the row index, picks the rules. Matching is by substring, so the
            ' label wording from Para_Collection is part of the validation. One label can meet
            ' several rules; each failing rule shows its own message, and any one of them cancels
            ' leaving the cell.
            Dim label As String = DGOption.Rows(e.RowIndex).Cells(0).Value
            ' The text is converted once to Double here, and all range tests below use that
            ' number. The key filter lets through text such as "1.2.3" or ".", which is no number.
            Dim entered As Double
            If Not Double.TryParse(e.FormattedValue, entered) Then
                MessageBox.Show("Please enter a number", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End If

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

            ' These labels also contain "Number" or "Cluster size", so they meet the
            ' greater-than-0 integer rule further down as well. 1 passes that rule but fails here.
            If raters <> 0 Or groups <> 0 Or clusterM <> 0 Then
                If Not (Integer.TryParse(entered, Nothing)) Or entered < 2 Then
                    MessageBox.Show("Please enter an integer that is at least 2", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            'At auto-correlation indicators
            autoCorr = InStr(label, "auto-correlation")
            ' Closed range: 0 and 1 are both accepted for auto-correlation, unlike the open range
            ' below.
            If autoCorr <> 0 And (entered < 0 Or entered > 1) Then
                MessageBox.Show("Please enter a number between 0.0 and 1.0 inclusive.", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If

            'At Un-one indicators
            sigLevel = InStr(label, "Significance level")
            power = InStr(label, "Power")
            ' Math.Max of the two InStr positions is nonzero when either capitalization occurs.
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

            ' "raters" contains "rate", so without this the raters-per-subject row would also be
            ' forced into the open 0 to 1 range and every integer of 2 or more would be refused.
            If raters <> 0 Then rate = 0
            ' "auto-correlation" contains "correlation". Clearing correlation keeps such a row on
            ' the closed 0 to 1 rule above, instead of also rejecting exactly 0 and 1 here.
            If autoCorr <> 0 Then correlation = 0

            If (sigLevel + power + proportion + probability + incidence + typeErr + kappa + interval + correlation + rate + sens + rel + cv) <> 0 Then
                ' Open interval: 0 and 1 themselves are refused, so power 1 or a proportion of 0
                ' cannot be entered, while 0.999 is accepted.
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
            ' Anything strictly positive is accepted here, with no upper bound.
            If rr <> 0 Or dm <> 0 Or sd <> 0 Or time <> 0 Or duration <> 0 Then
                If entered <= 0 Then
                    MessageBox.Show("Please enter a value that is greater than 0", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            Dim odds As Integer = Math.Max(InStr(label, "Odds Ratio"), InStr(label, "Odds ratio"))
            Dim hr As Integer = Math.Max(InStr(label, "Hazard Ratio"), InStr(label, "Hazard ratio"))
            Dim rskR As Integer = Math.Max(InStr(label, "Risk Ratio"), InStr(label, "Risk ratio"))

            ' These labels also contain "Ratio" or "ratio" and have already met the greater-than-0
            ' rule above, so a value of 0 shows both messages.
            If odds <> 0 Or hr <> 0 Or rskR <> 0 Then
                ' 1 is refused because the message treats it as the null value; 0.8 and 1.25 are
                ' both accepted.
                If entered <= 0 Or entered = 1 Then
                    MessageBox.Show("Please enter a ratio that is greater than 0 and not 1 (null value)", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If

            'Others

            Dim number As Integer = Math.Max(InStr(label, "Number"), InStr(label, "number"))
            Dim cls As Integer = Math.Max(InStr(label, "Cluster Size"), InStr(label, "Cluster size"))

            ' "Number of run-in periods, b" also contains "Number". Without this, its allowed
            ' value 0 would be rejected by the greater-than-0 rule below.
            If runIn <> 0 Then number = 0

            If number <> 0 Or cls <> 0 Then
                ' Same integer test as above: 12 passes, while 12.5 and 0 fail.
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
        ReDim z(-1)
        ReDim zv(-1)
        ' z(0) is the title and z(1) onward are the row labels in grid order. zv(1) is the label
        ' column width. zv(2) is the index of the first result row, which is also the count of
        ' input rows. zv(3) is the row of the one-/two-sided choice.
        Call Para_Collection(mfm_p3choice, z, zv)


        FG.ClearSelection()
        ' Column 0 holds the labels and the other eight are option columns, matching the j = 1 To
        ' 8 loop in SelectionChanged. The designer's "Parameters" column stays as column 0, and
        ' the other eight are added here.
        FG.ColumnCount = 9

        FG.Columns(0).Name = "Parameter"
        FG.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable

        For i = 1 To FG.ColumnCount - 1
            FG.Columns(i).Name = "Option " & i
            ' The option columns take 8 x 90 = 720 px, and the label column width zv(1) comes on
            ' top; 240 px, for example, gives 960 px in all.
            FG.Columns(i).Width = 90
            FG.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' z(0) is the title, so there is one row per label: 16 strings give 15 rows.
        FG.RowCount = z.Length - 1

        FG.Columns(0).Width = zv(1)

        ' Results are written only by code; locking these rows leaves only the input rows
        ' editable.
        For i = zv(2) To FG.RowCount - 1

            FG.Rows(i).ReadOnly = True

        Next

        ' Also the heading reused for the guide text in SelectionChanged.
        Me.Text = z(0)

        ' Labels go in top-down. Each input-row label raises CellValueChanged, which blanks column
        ' 0 in all result rows. The result labels are written only after that and so stay; any
        ' other order would erase them.
        For i = 0 To z.Length - 2
            FG.Rows(i).Cells(0).Value = z(i + 1)
        Next

        FG.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Written last, so it replaces any guide text that a SelectionChanged raised during the
        ' rebuild may have left.
        RTBp3_Guide.Text = z(0) & vbCrLf & vbCrLf & "Kindly click on the grid to enter the trial parameter values. A brief explanation of the selected input parameter will be shown here."

    End Sub

#Region "Compute Sample Size"
    ''' <summary>
    ''' Reads the inputs of option column gCol from fixed row indexes, calls the formula for
    ''' mfm_p3choice and writes the results to fixed result rows. The row numbers in each case must
    ''' match the label order Para_Collection gives for that code, so inserting a label shifts every
    ''' later row. Cell values are strings, converted implicitly to Single with the current
    ''' culture's number format. A code with no case leaves the column unchanged.
    ''' </summary>
    Private Sub ComputeP3ss(gCol As Integer, gRow As Integer)

        ' Variables declared inside a case are local to that case, so names like n1c can be reused
        ' across cases.
        Dim alpha, beta, p1, p2, ratio As Single
        Dim nSided As Integer
        Dim n1, n2, NT As Long

        Select Case mfm_p3choice
            Case 31
                Dim n1c, n2c, NTc As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                ' The grid asks for power, but the formulas take beta = 1 - power; power 0.8 gives
                ' beta 0.2. Every case that reads row 1 this way does the same.
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call X2Test(alpha, beta, p1, p2, ratio, nSided, n1, n2, NT, n1c, n2c, NTc)

                ' Results for 31 go to rows 8 to 10 and 13 to 15; rows 6, 7, 11 and 12 are not
                ' written by this case.
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n1c)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n2c)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(NTc)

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

                ' The single result comes back as the function value and goes to row 6.
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(OnePKnown(alpha, beta, p1, p2, nSided))

            Case 41
                Dim ordA, ordB As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                ordA = DGOption.Rows.Item(2).Cells(gCol).Value
                ordB = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_Gamma(alpha, beta, ordA, ordB, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 423
                Dim ordA, cat1, cat2, cat3 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                ordA = DGOption.Rows.Item(2).Cells(gCol).Value
                cat1 = DGOption.Rows.Item(3).Cells(gCol).Value
                cat2 = DGOption.Rows.Item(4).Cells(gCol).Value
                cat3 = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds3(alpha, beta, ordA, cat1, cat2, cat3, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 424
                Dim ordA, cat1, cat2, cat3, cat4 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                ordA = DGOption.Rows.Item(2).Cells(gCol).Value
                cat1 = DGOption.Rows.Item(3).Cells(gCol).Value
                cat2 = DGOption.Rows.Item(4).Cells(gCol).Value
                cat3 = DGOption.Rows.Item(5).Cells(gCol).Value
                cat4 = DGOption.Rows.Item(6).Cells(gCol).Value
                ratio = DGOption.Rows.Item(7).Cells(gCol).Value
                If DGOption.Rows.Item(8).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds4(alpha, beta, ordA, cat1, cat2, cat3, cat4, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(NT)

            Case 425
                Dim ordA, cat1, cat2, cat3, cat4, cat5 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                ordA = DGOption.Rows.Item(2).Cells(gCol).Value
                cat1 = DGOption.Rows.Item(3).Cells(gCol).Value
                cat2 = DGOption.Rows.Item(4).Cells(gCol).Value
                cat3 = DGOption.Rows.Item(5).Cells(gCol).Value
                cat4 = DGOption.Rows.Item(6).Cells(gCol).Value
                cat5 = DGOption.Rows.Item(7).Cells(gCol).Value
                ratio = DGOption.Rows.Item(8).Cells(gCol).Value
                If DGOption.Rows.Item(9).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds5(alpha, beta, ordA, cat1, cat2, cat3, cat4, cat5, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 426
                Dim ordA, cat1, cat2, cat3, cat4, cat5, cat6 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                ordA = DGOption.Rows.Item(2).Cells(gCol).Value
                cat1 = DGOption.Rows.Item(3).Cells(gCol).Value
                cat2 = DGOption.Rows.Item(4).Cells(gCol).Value
                cat3 = DGOption.Rows.Item(5).Cells(gCol).Value
                cat4 = DGOption.Rows.Item(6).Cells(gCol).Value
                cat5 = DGOption.Rows.Item(7).Cells(gCol).Value
                cat6 = DGOption.Rows.Item(8).Cells(gCol).Value
                ratio = DGOption.Rows.Item(9).Cells(gCol).Value
                If DGOption.Rows.Item(10).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds6(alpha, beta, ordA, cat1, cat2, cat3, cat4, cat5, cat6, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(NT)

            Case 427
                Dim ordA, cat1, cat2, cat3, cat4, cat5, cat6, cat7 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                ordA = DGOption.Rows.Item(2).Cells(gCol).Value
                cat1 = DGOption.Rows.Item(3).Cells(gCol).Value
                cat2 = DGOption.Rows.Item(4).Cells(gCol).Value
                cat3 = DGOption.Rows.Item(5).Cells(gCol).Value
                cat4 = DGOption.Rows.Item(6).Cells(gCol).Value
                cat5 = DGOption.Rows.Item(7).Cells(gCol).Value
                cat6 = DGOption.Rows.Item(8).Cells(gCol).Value
                cat7 = DGOption.Rows.Item(9).Cells(gCol).Value
                ratio = DGOption.Rows.Item(10).Cells(gCol).Value
                If DGOption.Rows.Item(11).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_POdds7(alpha, beta, ordA, cat1, cat2, cat3, cat4, cat5, cat6, cat7, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(NT)

            Case 433
                Dim cat1, cat2, cat3, ctl1, ctl2, ctl3 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                cat1 = DGOption.Rows.Item(2).Cells(gCol).Value
                cat2 = DGOption.Rows.Item(3).Cells(gCol).Value
                cat3 = DGOption.Rows.Item(4).Cells(gCol).Value
                ctl1 = DGOption.Rows.Item(5).Cells(gCol).Value
                ctl2 = DGOption.Rows.Item(6).Cells(gCol).Value
                ctl3 = DGOption.Rows.Item(7).Cells(gCol).Value
                ratio = DGOption.Rows.Item(8).Cells(gCol).Value
                If DGOption.Rows.Item(9).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_NP_Odds3(alpha, beta, cat1, cat2, cat3, ctl1, ctl2, ctl3, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 434
                Dim cat1, cat2, cat3, cat4, ctl1, ctl2, ctl3, ctl4 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                cat1 = DGOption.Rows.Item(2).Cells(gCol).Value
                cat2 = DGOption.Rows.Item(3).Cells(gCol).Value
                cat3 = DGOption.Rows.Item(4).Cells(gCol).Value
                cat4 = DGOption.Rows.Item(5).Cells(gCol).Value
                ctl1 = DGOption.Rows.Item(6).Cells(gCol).Value
                ctl2 = DGOption.Rows.Item(7).Cells(gCol).Value
                ctl3 = DGOption.Rows.Item(8).Cells(gCol).Value
                ctl4 = DGOption.Rows.Item(9).Cells(gCol).Value
                ratio = DGOption.Rows.Item(10).Cells(gCol).Value
                If DGOption.Rows.Item(11).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_NP_Odds4(alpha, beta, cat1, cat2, cat3, cat4, ctl1, ctl2, ctl3, ctl4, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(NT)

            Case 435
                Dim cat1, cat2, cat3, cat4, cat5, ctl1, ctl2, ctl3, ctl4, ctl5 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                cat1 = DGOption.Rows.Item(2).Cells(gCol).Value
                cat2 = DGOption.Rows.Item(3).Cells(gCol).Value
                cat3 = DGOption.Rows.Item(4).Cells(gCol).Value
                cat4 = DGOption.Rows.Item(5).Cells(gCol).Value
                cat5 = DGOption.Rows.Item(6).Cells(gCol).Value
                ctl1 = DGOption.Rows.Item(7).Cells(gCol).Value
                ctl2 = DGOption.Rows.Item(8).Cells(gCol).Value
                ctl3 = DGOption.Rows.Item(9).Cells(gCol).Value
                ctl4 = DGOption.Rows.Item(10).Cells(gCol).Value
                ctl5 = DGOption.Rows.Item(11).Cells(gCol).Value
                ratio = DGOption.Rows.Item(12).Cells(gCol).Value
                If DGOption.Rows.Item(13).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Ordinal_NP_Odds5(alpha, beta, cat1, cat2, cat3, cat4, cat5, ctl1, ctl2, ctl3, ctl4, ctl5, ratio, nSided, n1, n2, NT)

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

                Call TwoSample_tTest_EV(alpha, beta, meanDiff, sd, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 52
                Dim meanDiff, sd1, sd2 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd1 = DGOption.Rows.Item(3).Cells(gCol).Value
                sd2 = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value
                If DGOption.Rows.Item(6).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call TwoSample_tTest_uEV(alpha, beta, meanDiff, sd1, sd2, ratio, nSided, n1, n2, NT)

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

                Call TwoSample_MWTest_NT(alpha, beta, pSup, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 61
                Dim rate1, rate2 As Single
                Dim nP1, nP2, nPT As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rate1 = DGOption.Rows.Item(2).Cells(gCol).Value
                rate2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Pois(alpha, beta, rate1, rate2, ratio, nSided, nP1, nP2, nPT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nP1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(nP2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(nPT)

            Case 611
                Dim rate1, rateRatio As Single
                Dim nP1, nP2, nPT As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rate1 = DGOption.Rows.Item(2).Cells(gCol).Value
                rateRatio = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Pois_RR(alpha, beta, rate1, rateRatio, ratio, nSided, nP1, nP2, nPT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nP1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(nP2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(nPT)

            Case 65
                Dim pmsRate, pmsPower As Single
                Dim nGroups As Integer
                ' Row 0 is read as pmsRate, row 1 as nGroups and row 2 as power; there is no
                ' significance-level row.
                pmsRate = DGOption.Rows.Item(0).Cells(gCol).Value
                nGroups = DGOption.Rows.Item(1).Cells(gCol).Value
                pmsPower = DGOption.Rows.Item(2).Cells(gCol).Value
                beta = 1 - pmsPower

                NT = PMS_NoBkgrd(nGroups, pmsRate, beta)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 66
                Dim bk1, bk2 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                bk1 = DGOption.Rows.Item(2).Cells(gCol).Value
                bk2 = DGOption.Rows.Item(3).Cells(gCol).Value
                If DGOption.Rows.Item(4).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(PMS_BkGrd(alpha, beta, bk1, bk2, nSided))

            Case 67
                Dim bk1, bk2, bk3 As Single
                Dim nCases, nControls As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                bk1 = DGOption.Rows.Item(2).Cells(gCol).Value
                bk2 = DGOption.Rows.Item(3).Cells(gCol).Value
                bk3 = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call PMS_unknBkGrd(alpha, beta, bk1, bk2, bk3, nSided, nCases, nControls, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(nCases)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nControls)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 68
                Dim bk1, bk2, bk3 As Single
                Dim nCases, nControls As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                bk1 = DGOption.Rows.Item(2).Cells(gCol).Value
                bk2 = DGOption.Rows.Item(3).Cells(gCol).Value
                bk3 = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call PMS_MCaseControl(alpha, beta, bk1, bk2, bk3, nSided, nCases, nControls, NT)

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

                Call FreedmanHR(alpha, beta, p1, hazRatio, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 731
                Dim hazRatio, subA, subB, subC, subD As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                hazRatio = DGOption.Rows.Item(2).Cells(gCol).Value
                subA = DGOption.Rows.Item(3).Cells(gCol).Value
                subB = DGOption.Rows.Item(4).Cells(gCol).Value
                subC = DGOption.Rows.Item(5).Cells(gCol).Value
                subD = DGOption.Rows.Item(6).Cells(gCol).Value
                ratio = DGOption.Rows.Item(7).Cells(gCol).Value
                If DGOption.Rows.Item(8).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call sub_dist_HR(alpha, beta, hazRatio, subA, subB, subC, subD, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 732
                Dim hazRatio, avgA, tAccrual, tFollow, pLoss As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                hazRatio = DGOption.Rows.Item(2).Cells(gCol).Value
                avgA = DGOption.Rows.Item(3).Cells(gCol).Value
                tAccrual = DGOption.Rows.Item(4).Cells(gCol).Value
                tFollow = DGOption.Rows.Item(5).Cells(gCol).Value
                pLoss = DGOption.Rows.Item(6).Cells(gCol).Value
                ratio = DGOption.Rows.Item(7).Cells(gCol).Value
                If DGOption.Rows.Item(8).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call sub_dist_avg_HR(alpha, beta, hazRatio, avgA, tAccrual, tFollow, pLoss, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 741
                Dim hazRatio, csRate1, csRate2, csRate3, csRate4, tAccrual, tFollow, pLoss As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                hazRatio = DGOption.Rows.Item(2).Cells(gCol).Value
                csRate1 = DGOption.Rows.Item(3).Cells(gCol).Value
                csRate2 = DGOption.Rows.Item(4).Cells(gCol).Value
                csRate3 = DGOption.Rows.Item(5).Cells(gCol).Value
                csRate4 = DGOption.Rows.Item(6).Cells(gCol).Value
                tAccrual = DGOption.Rows.Item(7).Cells(gCol).Value
                tFollow = DGOption.Rows.Item(8).Cells(gCol).Value
                pLoss = DGOption.Rows.Item(9).Cells(gCol).Value
                ratio = DGOption.Rows.Item(10).Cells(gCol).Value
                If DGOption.Rows.Item(11).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Causespecific_1CR_HR(alpha, beta, hazRatio, csRate1, csRate2, csRate3, csRate4, tAccrual, tFollow, pLoss, ratio, nSided, nEvents, n1, n2, NT)

                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(nEvents)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(NT)

            Case 742
                Dim hazRatio, csRate1, csRate2, csRate3, csRate4, csRate5, csRate6, tAccrual, tFollow, pLoss As Single
                Dim nEvents As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                hazRatio = DGOption.Rows.Item(2).Cells(gCol).Value
                csRate1 = DGOption.Rows.Item(3).Cells(gCol).Value
                csRate2 = DGOption.Rows.Item(4).Cells(gCol).Value
                csRate3 = DGOption.Rows.Item(5).Cells(gCol).Value
                csRate4 = DGOption.Rows.Item(6).Cells(gCol).Value
                csRate5 = DGOption.Rows.Item(7).Cells(gCol).Value
                csRate6 = DGOption.Rows.Item(8).Cells(gCol).Value
                tAccrual = DGOption.Rows.Item(9).Cells(gCol).Value
                tFollow = DGOption.Rows.Item(10).Cells(gCol).Value
                pLoss = DGOption.Rows.Item(11).Cells(gCol).Value
                ratio = DGOption.Rows.Item(12).Cells(gCol).Value
                If DGOption.Rows.Item(13).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Causespecific_2CR_HR(alpha, beta, hazRatio, csRate1, csRate2, csRate3, csRate4, csRate5, csRate6, tAccrual, tFollow, pLoss, ratio, nSided, nEvents, n1, n2, NT)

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

                ' oddsR is passed before pDisc, the reverse of their row order (row 2 is pDisc,
                ' row 3 is oddsR).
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
                ' conf gets 1 minus the first-row value, so 0.95 becomes 0.05. Cases 91 to 98 all
                ' use the same complement.
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value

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

                Call CI_2Sample_unpaired(p1, p2, conf, ciWidth, ratio, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 94
                Dim conf, orWidth As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                orWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value

                Call CI_OR_Independent(conf, orWidth, p1, p2, ratio, n1, n2, NT)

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

                Call CI_2Sample_paired(p1, p2, conf, ciWidth, rho, n1, n2)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)

            Case 96
                Dim conf, ciWidth, sd As Single
                conf = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                sd = DGOption.Rows.Item(2).Cells(gCol).Value

                ' The single result for 96 comes back in n2 and is written to row 4; case 98 does
                ' the same.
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
                Dim meanDiff, sd, rho, slopeR As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                slopeR = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Post_Rslope(alpha, beta, meanDiff, sd, rho, slopeR, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 103
                Dim meanDiff, sd, weightR As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                weightR = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value
                If DGOption.Rows.Item(6).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call Post_Rweight(alpha, beta, meanDiff, sd, weightR, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 1112        ' Noninferiority tests, matched 2 means, difference version
                Dim delta, sigma, niK As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                delta = DGOption.Rows.Item(1).Cells(gCol).Value
                sigma = DGOption.Rows.Item(2).Cells(gCol).Value
                niK = DGOption.Rows.Item(3).Cells(gCol).Value

                Call NI_Diff2Means_Matched(alpha, delta, sigma, niK, NT)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 1121        ' Noninferiority tests, 2 proportions, independent
                Dim delta, niRate As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                delta = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                niRate = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value

                Call NI_Diff2Ps_Independent(alpha, delta, p1, p2, niRate, ratio, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 1122        ' Noninferiority tests, 2 proportions, matched
                Dim delta, niRate, niRate2 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                delta = DGOption.Rows.Item(1).Cells(gCol).Value
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                niRate2 = DGOption.Rows.Item(4).Cells(gCol).Value
                niRate = DGOption.Rows.Item(5).Cells(gCol).Value

                Call NI_Diff2Ps_Matched(alpha, delta, p1, p2, niRate2, niRate, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 1131
                Dim delta, hzr1, hzr2, hzr3, hzr4, hzr5, hzr6 As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                delta = DGOption.Rows.Item(1).Cells(gCol).Value
                hzr1 = DGOption.Rows.Item(2).Cells(gCol).Value
                hzr2 = DGOption.Rows.Item(3).Cells(gCol).Value
                hzr3 = DGOption.Rows.Item(4).Cells(gCol).Value
                hzr4 = DGOption.Rows.Item(5).Cells(gCol).Value
                hzr5 = DGOption.Rows.Item(6).Cells(gCol).Value
                hzr6 = DGOption.Rows.Item(7).Cells(gCol).Value
                ratio = DGOption.Rows.Item(8).Cells(gCol).Value

                Call NI_HR(alpha, delta, hzr1, hzr2, hzr3, hzr4, hzr5, hzr6, ratio, n1, n2, NT)

                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(NT)

            Case 1211
                Dim meanDiff, sd, rho As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                nPeriods = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call NAD_Cont(alpha, beta, meanDiff, sd, rho, nPeriods, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1212
                Dim meanDiff, sd, rho As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                nPeriods = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call AD_Cont(alpha, beta, meanDiff, sd, rho, nPeriods, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1221
                Dim meanDiff, sd, rho As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                nPeriods = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call NAD_Binary(alpha, beta, meanDiff, sd, rho, nPeriods, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1222
                Dim meanDiff, sd, rho As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                nPeriods = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call AD_Binary(alpha, beta, meanDiff, sd, rho, nPeriods, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1232
                Dim ordA, ordB, rho As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                ordA = DGOption.Rows.Item(2).Cells(gCol).Value
                ordB = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                nPeriods = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call NAD_Ordinal(alpha, beta, ordA, ordB, rho, nPeriods, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 1242
                Dim rateA, rateB, rateC, rateD, rateE As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rateA = DGOption.Rows.Item(2).Cells(gCol).Value
                rateB = DGOption.Rows.Item(3).Cells(gCol).Value
                rateC = DGOption.Rows.Item(4).Cells(gCol).Value
                rateD = DGOption.Rows.Item(5).Cells(gCol).Value
                rateE = DGOption.Rows.Item(6).Cells(gCol).Value
                nPeriods = DGOption.Rows.Item(7).Cells(gCol).Value
                ratio = DGOption.Rows.Item(8).Cells(gCol).Value
                If DGOption.Rows.Item(9).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call AD_Rate(alpha, beta, rateA, rateB, rateC, rateD, rateE, nPeriods, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(NT)

            Case 1251
                Dim rateA, rateB, rho As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                rateA = DGOption.Rows.Item(2).Cells(gCol).Value
                rateB = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                nPeriods = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call NAD_Survival(alpha, beta, rateA, rateB, rho, nPeriods, ratio, nSided, n1, n2, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(NT)

            Case 126
                Dim meanDiff, sd, rho As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                rho = DGOption.Rows.Item(4).Cells(gCol).Value
                nPeriods = DGOption.Rows.Item(5).Cells(gCol).Value
                If DGOption.Rows.Item(6).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call AD_Matched(alpha, beta, meanDiff, sd, rho, nPeriods, nSided, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 127
                Dim meanDiff, sd, crA, icc As Single
                Dim nPeriods As Integer
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                crA = DGOption.Rows.Item(4).Cells(gCol).Value
                icc = DGOption.Rows.Item(5).Cells(gCol).Value
                ' Converted through Single first, then CInt rounds half to even, so 2.5 becomes 2
                ' and 3.5 becomes 4.
                nPeriods = CInt(CSng(DGOption.Rows.Item(6).Cells(gCol).Value))
                If DGOption.Rows.Item(7).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call NAD_Cross(alpha, beta, meanDiff, sd, crA, icc, nPeriods, nSided, NT)

                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 1310
                Dim nCS As Long
                Dim rho, icc As Single
                Dim swd1, swd2, swd3, swd4, swd5 As Integer
                Dim resB, resC, resD, resE As Double
                Dim nClus, nSubj As Long
                nCS = DGOption.Rows.Item(0).Cells(gCol).Value
                rho = DGOption.Rows.Item(1).Cells(gCol).Value
                icc = DGOption.Rows.Item(2).Cells(gCol).Value
                swd1 = DGOption.Rows.Item(3).Cells(gCol).Value
                swd2 = DGOption.Rows.Item(4).Cells(gCol).Value
                swd3 = DGOption.Rows.Item(5).Cells(gCol).Value
                swd4 = DGOption.Rows.Item(6).Cells(gCol).Value
                swd5 = DGOption.Rows.Item(7).Cells(gCol).Value

                Call SWD_CS(nCS, rho, icc, swd1, swd2, swd3, swd4, swd5, resB, resC, resD, resE, nClus, nSubj)

                ' Real-valued results are shown with four decimals: 0.5 shows as 0.5000 and
                ' 1234.56789 as 1234.5679.
                DGOption.Rows.Item(9).Cells(gCol).Value = Format(resB, "###0.0000")
                DGOption.Rows.Item(10).Cells(gCol).Value = Format(resC, "###0.0000")
                DGOption.Rows.Item(11).Cells(gCol).Value = Format(resD, "###0.0000")
                DGOption.Rows.Item(12).Cells(gCol).Value = Format(resE, "###0.0000")
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(nClus)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(nSubj)

            Case 1311
                Dim meanDiff, sd, rho, icc As Single
                Dim swd1, swd2, swd3, swd4, swd5 As Integer
                Dim resE As Double
                Dim nClus, nSubj As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                rho = DGOption.Rows.Item(5).Cells(gCol).Value
                icc = DGOption.Rows.Item(6).Cells(gCol).Value
                swd1 = DGOption.Rows.Item(7).Cells(gCol).Value
                swd2 = DGOption.Rows.Item(8).Cells(gCol).Value
                swd3 = DGOption.Rows.Item(9).Cells(gCol).Value
                swd4 = DGOption.Rows.Item(10).Cells(gCol).Value
                swd5 = DGOption.Rows.Item(11).Cells(gCol).Value
                If DGOption.Rows.Item(12).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(14).Cells(gCol).Value = Format(resE, "###0.0000")
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(nClus)
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(nSubj)

            Case 1312
                Dim rho, icc As Single
                Dim swd1, swd2, swd3, swd4, swd5 As Integer
                Dim resE As Double
                Dim nClus, nSubj As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                rho = DGOption.Rows.Item(5).Cells(gCol).Value
                icc = DGOption.Rows.Item(6).Cells(gCol).Value
                swd1 = DGOption.Rows.Item(7).Cells(gCol).Value
                swd2 = DGOption.Rows.Item(8).Cells(gCol).Value
                swd3 = DGOption.Rows.Item(9).Cells(gCol).Value
                swd4 = DGOption.Rows.Item(10).Cells(gCol).Value
                swd5 = DGOption.Rows.Item(11).Cells(gCol).Value
                If DGOption.Rows.Item(12).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(14).Cells(gCol).Value = Format(resE, "###0.0000")
                DGOption.Rows.Item(15).Cells(gCol).Value = CStr(nClus)
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(nSubj)

            Case 1320
                Dim nCC As Long
                Dim rho, icc, cac As Single
                Dim swd1, swd2, swd3, swd4, swd5 As Integer
                Dim resA, resC, resD, resE As Double
                Dim nClus As Long
                nCC = DGOption.Rows.Item(0).Cells(gCol).Value
                rho = DGOption.Rows.Item(1).Cells(gCol).Value
                icc = DGOption.Rows.Item(2).Cells(gCol).Value
                cac = DGOption.Rows.Item(3).Cells(gCol).Value
                swd1 = DGOption.Rows.Item(4).Cells(gCol).Value
                swd2 = DGOption.Rows.Item(5).Cells(gCol).Value
                swd3 = DGOption.Rows.Item(6).Cells(gCol).Value
                swd4 = DGOption.Rows.Item(7).Cells(gCol).Value
                swd5 = DGOption.Rows.Item(8).Cells(gCol).Value

                Call SWD_CC(nCC, rho, icc, cac, swd1, swd2, swd3, swd4, swd5, resA, resC, resD, resE, nClus)

                DGOption.Rows.Item(10).Cells(gCol).Value = Format(resA, "###0.0000")
                DGOption.Rows.Item(11).Cells(gCol).Value = Format(resC, "###0.0000")
                DGOption.Rows.Item(12).Cells(gCol).Value = Format(resD, "###0.0000")
                DGOption.Rows.Item(13).Cells(gCol).Value = Format(resE, "###0.0000")
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(nClus)

            Case 1321
                Dim meanDiff, sd, rho, icc, cac As Single
                Dim swd1, swd2, swd3, swd4, swd5 As Integer
                Dim resE As Double
                Dim nClus As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                meanDiff = DGOption.Rows.Item(2).Cells(gCol).Value
                sd = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                rho = DGOption.Rows.Item(5).Cells(gCol).Value
                icc = DGOption.Rows.Item(6).Cells(gCol).Value
                cac = DGOption.Rows.Item(7).Cells(gCol).Value
                swd1 = DGOption.Rows.Item(8).Cells(gCol).Value
                swd2 = DGOption.Rows.Item(9).Cells(gCol).Value
                swd3 = DGOption.Rows.Item(10).Cells(gCol).Value
                swd4 = DGOption.Rows.Item(11).Cells(gCol).Value
                swd5 = DGOption.Rows.Item(12).Cells(gCol).Value
                If DGOption.Rows.Item(13).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(15).Cells(gCol).Value = Format(resE, "###0.0000")
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(nClus)

            Case 1322
                Dim rho, icc, cac As Single
                Dim swd1, swd2, swd3, swd4, swd5 As Integer
                Dim resE As Double
                Dim nClus As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value
                rho = DGOption.Rows.Item(5).Cells(gCol).Value
                icc = DGOption.Rows.Item(6).Cells(gCol).Value
                cac = DGOption.Rows.Item(7).Cells(gCol).Value
                swd1 = DGOption.Rows.Item(8).Cells(gCol).Value
                swd2 = DGOption.Rows.Item(9).Cells(gCol).Value
                swd3 = DGOption.Rows.Item(10).Cells(gCol).Value
                swd4 = DGOption.Rows.Item(11).Cells(gCol).Value
                swd5 = DGOption.Rows.Item(12).Cells(gCol).Value
                If DGOption.Rows.Item(13).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                DGOption.Rows.Item(15).Cells(gCol).Value = Format(resE, "###0.0000")
                DGOption.Rows.Item(16).Cells(gCol).Value = CStr(nClus)

            Case 141
                Dim nDose As Integer
                Dim doseA, doseB As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                nDose = DGOption.Rows.Item(2).Cells(gCol).Value
                doseA = DGOption.Rows.Item(3).Cells(gCol).Value
                doseB = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                NT = DoseResponse(alpha, beta, nDose, doseA, doseB, nSided)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 1421
                Dim nDose As Integer
                Dim refA, refB As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                nDose = DGOption.Rows.Item(2).Cells(gCol).Value
                refA = DGOption.Rows.Item(3).Cells(gCol).Value
                refB = DGOption.Rows.Item(4).Cells(gCol).Value

                Call ToRef_Binary(alpha, beta, nDose, refA, refB, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 1422
                Dim nDose As Integer
                Dim doseB As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                nDose = DGOption.Rows.Item(2).Cells(gCol).Value
                doseB = DGOption.Rows.Item(3).Cells(gCol).Value

                Call ToRef_Continuous(alpha, beta, nDose, doseB, n1, n2, NT)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 171
                Dim power, p0, pA As Single
                Dim rFl, nFl As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                power = DGOption.Rows.Item(1).Cells(gCol).Value
                p0 = DGOption.Rows.Item(2).Cells(gCol).Value
                pA = DGOption.Rows.Item(3).Cells(gCol).Value

                ' Power is passed as entered, not as beta, and the two probabilities come before
                ' alpha in the call; case 172 uses the same order.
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

                Call AHern(p0, pA, alpha, power, nAH, rAH)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(nAH)
                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(rAH)

            Case 173
                Dim simA, simB As Double
                Dim optR1, optR, optN1, optN, mmR1, mmR, mmN1, mmN As Integer
                simA = DGOption.Rows.Item(0).Cells(gCol).Value
                ' simB is 1 - power in Double. p1 and p2 are Single, so the CDbl values are
                ' narrowed back to Single before the call.
                simB = 1 - CDbl(DGOption.Rows.Item(1).Cells(gCol).Value)
                p1 = CDbl(DGOption.Rows.Item(2).Cells(gCol).Value)
                p2 = CDbl(DGOption.Rows.Item(3).Cells(gCol).Value)

                Call Simon_Fg(simA, simB, p1, p2, optR1, optR, optN1, optN, mmR1, mmR, mmN1, mmN)

                ' Results are shown as "r/n" pairs, e.g. 3/13.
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
                ' Only an alpha that rounds to 0.05 together with exactly 3 stages gets the 9 and
                ' 4 settings. 0.049 rounds to 0.05 and qualifies; 0.045 does not.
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

                ' A single letter "A", "B" or "C" in sRes4 is shown as it is in both result rows,
                ' instead of as two "x/y" pairs.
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
                ' Same settings rule as case 174.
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

                ' Same single-letter rule as case 174.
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
                Dim cmA, cmB, cmC, cmD, cmE, cmF, cmOut1, cmOut2 As Double
                Dim nCM1, nCM2 As Long
                alpha = CDbl(DGOption.Rows.Item(0).Cells(gCol).Value)
                power = CDbl(DGOption.Rows.Item(1).Cells(gCol).Value)
                p0 = CDbl(DGOption.Rows.Item(2).Cells(gCol).Value)
                pA = CDbl(DGOption.Rows.Item(3).Cells(gCol).Value)
                ' rAH is cleared before AHern. Its result is then written to row 7 and also used
                ' as the stage count for CMsdesign.
                rAH = 0

                Call AHern(p0, pA, alpha, power, nAH, rAH)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(rAH)

                ' Rows 0 to 5 are read again as Double for CMsdesign; rows 0 to 3 are the same
                ' cells already passed to AHern.
                cmA = DGOption.Rows.Item(0).Cells(gCol).Value
                cmB = DGOption.Rows.Item(1).Cells(gCol).Value
                cmC = DGOption.Rows.Item(2).Cells(gCol).Value
                cmD = DGOption.Rows.Item(3).Cells(gCol).Value
                cmE = DGOption.Rows.Item(4).Cells(gCol).Value
                cmF = DGOption.Rows.Item(5).Cells(gCol).Value
                nStage = rAH

                ' Case 182 is the same except that CMsdesign gets 1 instead of 2 as its first
                ' argument.
                Call CMsdesign(2, nStage, cmA, cmB, cmC, cmD, cmE, cmF, cmOut1, cmOut2, nCM1, nCM2)

                DGOption.Rows.Item(9).Cells(gCol).Value = Format(cmOut1, "###0.000")
                DGOption.Rows.Item(10).Cells(gCol).Value = Format(cmOut2, "###0.000")
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(nCM1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(nCM2)

            Case 182
                Dim power, p0, pA As Single
                Dim nAH, rAH, nStage As Long
                Dim cmA, cmB, cmC, cmD, cmE, cmF, cmOut1, cmOut2 As Double
                Dim nCM1, nCM2 As Long
                alpha = CDbl(DGOption.Rows.Item(0).Cells(gCol).Value)
                power = CDbl(DGOption.Rows.Item(1).Cells(gCol).Value)
                p0 = CDbl(DGOption.Rows.Item(2).Cells(gCol).Value)
                pA = CDbl(DGOption.Rows.Item(3).Cells(gCol).Value)
                rAH = 0

                Call AHern(p0, pA, alpha, power, nAH, rAH)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(rAH)

                cmA = DGOption.Rows.Item(0).Cells(gCol).Value
                cmB = DGOption.Rows.Item(1).Cells(gCol).Value
                cmC = DGOption.Rows.Item(2).Cells(gCol).Value
                cmD = DGOption.Rows.Item(3).Cells(gCol).Value
                cmE = DGOption.Rows.Item(4).Cells(gCol).Value
                cmF = DGOption.Rows.Item(5).Cells(gCol).Value
                nStage = rAH

                Call CMsdesign(1, nStage, cmA, cmB, cmC, cmD, cmE, cmF, cmOut1, cmOut2, nCM1, nCM2)

                DGOption.Rows.Item(9).Cells(gCol).Value = Format(cmOut1, "###0.000")
                DGOption.Rows.Item(10).Cells(gCol).Value = Format(cmOut2, "###0.000")
                DGOption.Rows.Item(11).Cells(gCol).Value = CStr(nCM1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(nCM2)

            Case 183
                Dim bdP1, bdP2, bdQ, bdR, bdS, bdT As Single
                Dim bdOut1, bdOut2, bdOut3, bdOut4, bdOut5, bdOut6 As Integer
                Dim bdOut7 As Double
                bdP1 = DGOption.Rows.Item(0).Cells(gCol).Value
                bdP2 = DGOption.Rows.Item(1).Cells(gCol).Value
                ' Power sits in row 2 here, after the two probabilities in rows 0 and 1.
                beta = 1.0 - CSng(DGOption.Rows.Item(2).Cells(gCol).Value)
                bdQ = DGOption.Rows.Item(3).Cells(gCol).Value
                bdR = DGOption.Rows.Item(4).Cells(gCol).Value
                bdS = DGOption.Rows.Item(5).Cells(gCol).Value
                bdT = DGOption.Rows.Item(6).Cells(gCol).Value

                ' On failure nothing is written, so the result rows stay empty. While the inputs
                ' are unchanged, the same message comes back on the next cell move.
                If Not BryantDayDLL(bdQ, bdR, bdS, bdT, bdP1, bdP2, beta, bdOut1, bdOut2, bdOut3, bdOut4, bdOut5, bdOut6, bdOut7) Then
                    MsgBox("The system is unable to compute the sample size." & vbCrLf & "The sample size will be greater than 200.", MsgBoxStyle.Information, "Insufficient Memory")
                    Exit Sub
                End If

                ' The output order differs from grid order: bdOut2, bdOut3 and bdOut1 go to rows 8
                ' to 10, and bdOut5, bdOut6 and bdOut4 to rows 12 to 14.
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(bdOut2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(bdOut3)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(bdOut1)
                DGOption.Rows.Item(12).Cells(gCol).Value = CStr(bdOut5)
                DGOption.Rows.Item(13).Cells(gCol).Value = CStr(bdOut6)
                DGOption.Rows.Item(14).Cells(gCol).Value = CStr(bdOut4)

            Case 184
                Dim sweA, sweB As Single
                Dim sweP As Double
                Dim sweSteps, nSWE As Long
                sweA = DGOption.Rows.Item(0).Cells(gCol).Value
                sweB = DGOption.Rows.Item(1).Cells(gCol).Value
                sweP = DGOption.Rows.Item(2).Cells(gCol).Value
                sweSteps = DGOption.Rows.Item(3).Cells(gCol).Value

                ' B is passed before A.
                nSWE = SWE_N(sweB, sweA, sweSteps, sweP)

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
                ' alpha here holds 1 minus the first-row value, so 0.95 gives 0.05. Cases 194,
                ' 2011 to 2015, 2021, 213, 2111 and 2112 do the same.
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
                Dim ciWidth, kap As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                kap = DGOption.Rows.Item(2).Cells(gCol).Value

                NT = Agreement(alpha, ciWidth, kap)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 2012
                Dim repA, repB As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                repA = DGOption.Rows.Item(1).Cells(gCol).Value
                repB = DGOption.Rows.Item(2).Cells(gCol).Value

                NT = Reprod(alpha, repA, repB)

                DGOption.Rows.Item(4).Cells(gCol).Value = CStr(NT)

            Case 2013
                Dim repA, repB, repC, kap As Single
                Dim nAg1, nAg2, nAg3 As Long
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                repA = DGOption.Rows.Item(1).Cells(gCol).Value
                repB = DGOption.Rows.Item(2).Cells(gCol).Value
                repC = DGOption.Rows.Item(3).Cells(gCol).Value
                kap = DGOption.Rows.Item(4).Cells(gCol).Value

                ' The argument order is repA, repC, repB.
                Call AgreeReprod(alpha, repA, repC, repB, kap, nAg1, nAg2, nAg3)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(nAg1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(nAg2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(nAg3)

            Case 2015
                Dim ciWidth, kap, kap2 As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                kap = DGOption.Rows.Item(2).Cells(gCol).Value
                kap2 = DGOption.Rows.Item(3).Cells(gCol).Value

                NT = CohenKappa(alpha, ciWidth, kap, kap2)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 213
                Dim rocA, rocB, rocC, rocD As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                rocA = DGOption.Rows.Item(1).Cells(gCol).Value
                rocB = DGOption.Rows.Item(2).Cells(gCol).Value
                rocC = DGOption.Rows.Item(3).Cells(gCol).Value
                rocD = DGOption.Rows.Item(4).Cells(gCol).Value

                ' The argument order is rocA, rocD, rocB, rocC, and only NT is written.
                Call ROC_Single(alpha, rocA, rocD, rocB, rocC, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(NT)

            Case 11111       ' Noninferiority test, independent 2 means
                Dim delta, sigma1, sigma2, varRatio, niRate As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                delta = DGOption.Rows.Item(1).Cells(gCol).Value
                sigma1 = DGOption.Rows.Item(2).Cells(gCol).Value
                sigma2 = DGOption.Rows.Item(3).Cells(gCol).Value
                varRatio = DGOption.Rows.Item(4).Cells(gCol).Value
                niRate = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value

                Call NI_2Means_Independent(alpha, delta, sigma1, sigma2, varRatio, niRate, ratio, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 11112       ' Noninferiority tests, independent 2 means, difference version
                Dim delta, sigma, niK As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                delta = DGOption.Rows.Item(1).Cells(gCol).Value
                sigma = DGOption.Rows.Item(2).Cells(gCol).Value
                niK = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value

                Call NI_Diff2Means_Independent(alpha, delta, sigma, niK, ratio, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 119111       ' Noninferiority test, independent 2 means
                Dim delta, sigma1, sigma2, varRatio, niRate As Single
                ' Same routine as case 11111, but alpha and delta are halved first, so 0.05
                ' becomes 0.025 and 0.2 becomes 0.1. Cases 119112, 11912, 11921 and 11922 halve
                ' them the same way.
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                delta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                sigma1 = DGOption.Rows.Item(2).Cells(gCol).Value
                sigma2 = DGOption.Rows.Item(3).Cells(gCol).Value
                varRatio = DGOption.Rows.Item(4).Cells(gCol).Value
                niRate = DGOption.Rows.Item(5).Cells(gCol).Value
                ratio = DGOption.Rows.Item(6).Cells(gCol).Value

                Call NI_2Means_Independent(alpha, delta, sigma1, sigma2, varRatio, niRate, ratio, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(10).Cells(gCol).Value = CStr(NT)

            Case 119112       ' Noninferiority tests, independent 2 means, difference version
                Dim delta, sigma, niK As Single
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                delta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                sigma = DGOption.Rows.Item(2).Cells(gCol).Value
                niK = DGOption.Rows.Item(3).Cells(gCol).Value
                ratio = DGOption.Rows.Item(4).Cells(gCol).Value

                Call NI_Diff2Means_Independent(alpha, delta, sigma, niK, ratio, n1, n2, NT)

                DGOption.Rows.Item(6).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 11912       ' Noninferiority tests, matched 2 means, difference version
                Dim delta, sigma, niK As Single
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                delta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                sigma = DGOption.Rows.Item(2).Cells(gCol).Value
                niK = DGOption.Rows.Item(3).Cells(gCol).Value

                Call NI_Diff2Means_Matched(alpha, delta, sigma, niK, NT)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 11921       ' Noninferiority tests, 2 proportions, independent
                Dim delta, niRate As Single
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                delta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                niRate = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value

                Call NI_Diff2Ps_Independent(alpha, delta, p1, p2, niRate, ratio, n1, n2, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(n1)
                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(n2)
                DGOption.Rows.Item(9).Cells(gCol).Value = CStr(NT)

            Case 11922       ' Noninferiority tests, 2 proportions, matched
                Dim delta, niRate, niRate2 As Single
                alpha = CSng(DGOption.Rows.Item(0).Cells(gCol).Value) / 2
                delta = CSng(DGOption.Rows.Item(1).Cells(gCol).Value) / 2
                p1 = DGOption.Rows.Item(2).Cells(gCol).Value
                p2 = DGOption.Rows.Item(3).Cells(gCol).Value
                niRate2 = DGOption.Rows.Item(4).Cells(gCol).Value
                niRate = DGOption.Rows.Item(5).Cells(gCol).Value

                Call NI_Diff2Ps_Matched(alpha, delta, p1, p2, niRate2, niRate, NT)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)

            Case 2021        ' Intraclass correlation coefficient
                Dim ciWidth, rCorr, nRaters As Single
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
                ciWidth = DGOption.Rows.Item(1).Cells(gCol).Value
                rCorr = DGOption.Rows.Item(2).Cells(gCol).Value
                nRaters = CInt(DGOption.Rows.Item(3).Cells(gCol).Value)

                NT = ICC_CI(alpha, ciWidth, rCorr, nRaters)

                DGOption.Rows.Item(5).Cells(gCol).Value = CStr(NT)

            Case 2022        ' Intraclass correlation coefficient: hypothesis testing
                Dim rho0, rCorr, nRaters As Single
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
                ' Both rows are complemented here: 0.95 in row 0 gives 0.05, and power 0.8 gives
                ' 0.2.
                alpha = 1 - CSng(DGOption.Rows.Item(0).Cells(gCol).Value)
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
                Dim sigmaM, muM, deltaM, valM As Single
                Dim lfPower As Double
                Dim lfN As Long
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                sigmaM = DGOption.Rows.Item(1).Cells(gCol).Value
                muM = DGOption.Rows.Item(2).Cells(gCol).Value
                deltaM = DGOption.Rows.Item(3).Cells(gCol).Value
                valM = DGOption.Rows.Item(4).Cells(gCol).Value

                ' Here the default is one-sided: alpha is halved only for an exact "Two-sided",
                ' e.g. 0.05 becomes 0.025, and a blank cell keeps alpha as entered.
                If DGOption.Rows.Item(5).Cells(gCol).Value = "Two-sided" Then
                    alpha = alpha / 2
                End If

                Call LiFine_1sample_Mtd0(alpha, sigmaM, muM, deltaM, valM, NT, lfPower, lfN)

                DGOption.Rows.Item(7).Cells(gCol).Value = CStr(NT)     ' Show sample size here

            Case 2122
                Dim riA, riB, riC As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                riA = DGOption.Rows.Item(2).Cells(gCol).Value
                riB = DGOption.Rows.Item(3).Cells(gCol).Value
                riC = DGOption.Rows.Item(4).Cells(gCol).Value
                ratio = DGOption.Rows.Item(5).Cells(gCol).Value
                If DGOption.Rows.Item(6).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                ' ratio is passed before riC, and only NT reaches the grid.
                Call RI_2sampleInd(alpha, beta, riA, riB, ratio, riC, nSided, n1, n2, NT)

                DGOption.Rows.Item(8).Cells(gCol).Value = CStr(NT)

            Case 2123
                Dim riA, riB, riC As Single
                alpha = DGOption.Rows.Item(0).Cells(gCol).Value
                beta = 1 - CSng(DGOption.Rows.Item(1).Cells(gCol).Value)
                riA = DGOption.Rows.Item(2).Cells(gCol).Value
                riB = DGOption.Rows.Item(3).Cells(gCol).Value
                riC = DGOption.Rows.Item(4).Cells(gCol).Value
                If DGOption.Rows.Item(5).Cells(gCol).Value = "One-sided" Then
                    nSided = 1
                Else
                    nSided = 2
                End If

                Call RI_2samplePaired(alpha, beta, riA, riB, riC, nSided, NT)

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
