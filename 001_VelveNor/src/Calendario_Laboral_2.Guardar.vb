Partial Public Class Calendario_Laboral_2
    Inherits Form

    ''' <summary>
    ''' Saves the twelve month rows of one calendar. Each row of datagrid1 is read as one month. Its
    ''' painted cells are turned into two-character codes, and the calendario row with the same
    ''' code, month and year is updated. Nothing is inserted, so a month with no existing row is
    ''' left as it was.
    ''' </summary>
    Sub guardar()
        ' Only the calendar name is checked here. The code and year boxes go into the WHERE clause
        ' as typed. With an empty or wrong code or year no row matches, yet the loop still runs
        ' and the closing message still appears.
        If calendario.Text = "" Then
            ' When the name box is empty the method ends after this message. The connection is
            ' left as it is, no grid cell is read and no UPDATE is sent. VB's = operator treats a
            ' Nothing string as equal to "", so that case also lands here. The test is exact, so a
            ' name made only of spaces passes and is written unchanged to all twelve rows.
            MsgBox("Introduzca Nombre de Calendario")
        Else
            ' Close does nothing on a closed connection, while Open throws on one that is already
            ' open. Closing first lets the Open below succeed whatever state the shared connection
            ' was left in.
            If Not form1.dbCon Is Nothing Then
                ' The Nothing test guards only this Close. The Open just below uses form1.dbCon
                ' with no test of its own, so the shared connection object must already exist when
                ' this method is called. The method borrows form1's connection and never creates
                ' or replaces it.
                form1.dbCon.Close()
            End If
            ' This one open connection serves all twelve UPDATE statements. It is closed only
            ' after the loop finishes normally.
            form1.dbCon.Open()
            ' fila is both the grid row index and the month index: row 0 is ENERO and row 11 is
            ' DICIEMBRE. The grid needs at least 12 rows or Rows(fila) throws, and the rows must
            ' stay in month order because the month is taken from the position alone.
            Dim fila As Integer = 0
            ' One pass per month, twelve in all. Each pass sends its own statement with no
            ' transaction around them. If one UPDATE throws, the months before it stay written and
            ' the months after it are not touched.
            While fila < 12
                ' VB gives a local declared inside a loop body the lifetime of the whole method.
                ' Without the assignment to 1 below, columna would still hold 83 from the previous
                ' month. It is the only column index used by the 42 reads, and only the order of
                ' the blocks ties each read to its variable.
                Dim columna As Integer
                ' columna restarts at 1 for every month, so each month row is read from the same
                ' cell positions.
                columna = 1
                ' The suffix _1 to _6 names the group of seven cells, and the leading letter gives
                ' the position inside the group in the order L, M, X, J, V, S, D. The 42 variables
                ' start with no value. Each one is set by an If chain that ends in Else, so every
                ' one holds a code before it reaches the SQL. Any new branch must keep that Else.
                Dim LN___1 As String
                ' The seven variables ending in _1 take the odd columns 1 to 13 in turn, and
                ' MN___1 gets column 3. Each variable has the same name as the calendario column
                ' it is written to. The SET list in the SQL names them in the same order as the
                ' reads.
                Dim MN___1 As String
                Dim XN___1 As String
                Dim JN___1 As String
                Dim VN___1 As String
                Dim SN___1 As String
                Dim DN___1 As String
                ' The _2 group takes columns 15 to 27. Nothing in the reads marks where one group
                ' ends and the next begins. Column 13 is followed by column 15 with the same step
                ' of two, so the split into groups exists only in the variable names.
                Dim LN___2 As String
                Dim MN___2 As String
                Dim XN___2 As String
                Dim JN___2 As String
                Dim VN___2 As String
                Dim SN___2 As String
                Dim DN___2 As String
                ' The _3 group takes columns 29 to 41. Its first cell is the fifteenth read of the
                ' month, at 1 + 2 × 14 = 29.
                Dim LN___3 As String
                Dim MN___3 As String
                Dim XN___3 As String
                Dim JN___3 As String
                Dim VN___3 As String
                Dim SN___3 As String
                Dim DN___3 As String
                ' The _4 group takes columns 43 to 55. LN___4 is the twenty-second read, at 1 + 2
                ' × 21 = 43.
                Dim LN___4 As String
                Dim MN___4 As String
                Dim XN___4 As String
                Dim JN___4 As String
                Dim VN___4 As String
                Dim SN___4 As String
                Dim DN___4 As String
                ' The _5 group takes columns 57 to 69. Its first read, the twenty-ninth of the
                ' month, is at 1 + 2 × 28 = 57.
                Dim LN___5 As String
                Dim MN___5 As String
                Dim XN___5 As String
                Dim JN___5 As String
                Dim VN___5 As String
                Dim SN___5 As String
                Dim DN___5 As String
                ' The _6 group takes columns 71 to 83 and completes the set. Six groups of seven
                ' give the 42 values that each month's UPDATE writes.
                Dim LN___6 As String
                Dim MN___6 As String
                Dim XN___6 As String
                Dim JN___6 As String
                Dim VN___6 As String
                Dim SN___6 As String
                ' DN___6 maps to column 83, the last cell read. It is also the last item of the
                ' SET list, placed just before the WHERE clause.
                Dim DN___6 As String
                ' Cell position: columna = 1 + 2 × (7 × (group − 1) + (position − 1)). For
                ' example, group 3, fifth cell (VN___3) is 1 + 2 × (14 + 4) = 37. This first check
                ' reads column 1, the first cell of group 1.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    ' The checks run in order from op_0 to op_d, and the first match wins. If two
                    ' of them share a colour, the later code is never produced.
                    LN___1 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    ' Reached when the colour differs from op_0's. Each ElseIf in the chain looks
                    ' the cell up again through Rows(fila).Cells(columna).Style, so a cell that
                    ' matches no sample is read fourteen times. None of the tests writes to the
                    ' grid, so every lookup sees the same colour.
                    LN___1 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    LN___1 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    LN___1 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    LN___1 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    LN___1 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    LN___1 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    LN___1 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    LN___1 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    LN___1 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    ' op_a to op_d give lower-case letters, so the code set is H0 to H9 and Ha to
                    ' Hd, plus the "H " fallback. Every code is exactly two characters.
                    LN___1 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    ' The sample colours are taken from op_0 to op_d at the moment of saving, not
                    ' from when a cell was painted. If a sample's BackColor has changed since
                    ' then, cells painted with its old colour no longer match it. They get
                    ' whatever code the new comparison gives, often "H ".
                    LN___1 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    LN___1 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    LN___1 = "Hd"
                Else
                    ' A colour that matches none of the fourteen ends here, with a trailing space.
                    ' An unpainted cell keeps Color.Empty as its Style.BackColor and also lands
                    ' here, unless one of op_0 to op_d has that same value.
                    LN___1 = "H "
                End If
                ' columna is cumulative across all 42 reads, so removing or moving one block
                ' shifts every later cell by two columns. The step of 2 means only odd columns 1,
                ' 3, …, 83 are read, and even columns are never looked at here.
                columna = (columna + 2)
                ' Column 3, second cell of group 1; written to the MN___1 column of this month's
                ' row. Only the cell's own Style.BackColor is compared. A colour that comes from a
                ' row or column default style is not seen and saves as "H ".
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    ' The MN___1 chain is the LN___1 chain with a different target: the same
                    ' fourteen samples, tested in the same order. Only columna, now 3, decides
                    ' which cell it reads, so all 42 positions share one colour-to-code mapping.
                    MN___1 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    MN___1 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    MN___1 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    MN___1 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    MN___1 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    MN___1 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    MN___1 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    MN___1 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    MN___1 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    MN___1 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    MN___1 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    MN___1 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    MN___1 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    MN___1 = "Hd"
                Else
                    MN___1 = "H "
                End If
                ' The index goes from 3 to 5. Within one month columna only rises, in steps of
                ' two, so after k blocks have run it equals 1 + 2k; here k is 2.
                columna = (columna + 2)
                ' Column 5, third cell of group 1; written to XN___1.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    ' Only the colour counts. The cell's Value and the text it shows play no part.
                    ' Two cells with different text and the same painted colour save the same
                    ' code, and text typed into a cell is not saved by this method.
                    XN___1 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    XN___1 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    XN___1 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    XN___1 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    XN___1 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    XN___1 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    XN___1 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    XN___1 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    XN___1 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    XN___1 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    XN___1 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    XN___1 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    XN___1 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    XN___1 = "Hd"
                Else
                    XN___1 = "H "
                End If
                columna = (columna + 2)
                ' Column 7, fourth cell of group 1; written to JN___1. Color equality in
                ' System.Drawing also compares the colour's name and known-colour state, not just
                ' ARGB. A named colour and the same ARGB built from numbers do not match.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    JN___1 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    JN___1 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    ' Worked case: in row 0, a cell at column 7 with op_2's colour fails the op_0
                    ' and op_1 tests and stops here, so the ENERO statement carries JN___1 = 'H2'.
                    ' The same colour at the same column in row 6 would put JN___1 = 'H2' into the
                    ' JULIO row instead.
                    JN___1 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    JN___1 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    JN___1 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    JN___1 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    JN___1 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    JN___1 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    JN___1 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    JN___1 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    JN___1 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    JN___1 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    JN___1 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    JN___1 = "Hd"
                Else
                    JN___1 = "H "
                End If
                ' The index is now 9. Cells(columna) picks the column by its index in the grid's
                ' Columns collection, not by where it is shown. If the user drags columns into a
                ' new display order, the same cells are still read.
                columna = (columna + 2)
                ' Column 9, fifth cell of group 1; written to VN___1.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    VN___1 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    VN___1 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    VN___1 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    VN___1 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    VN___1 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    VN___1 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    VN___1 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    VN___1 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    VN___1 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    VN___1 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    VN___1 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    VN___1 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    VN___1 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    VN___1 = "Hd"
                Else
                    VN___1 = "H "
                End If
                ' The index is now 11. A column whose Visible is False keeps its index, so a
                ' hidden column at an odd position is still read and its colour saved. Hiding a
                ' column does not leave it out of the save.
                columna = (columna + 2)
                ' Column 11, sixth cell of group 1; written to SN___1.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    SN___1 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    SN___1 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    SN___1 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    SN___1 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    SN___1 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    SN___1 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    SN___1 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    SN___1 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    SN___1 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    SN___1 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    ' Worked case: row 3 (ABRIL), column 11 painted with op_a's colour. op_0 to
                    ' op_9 fail, this branch sets SN___1 = "Ha", and the ABRIL statement writes
                    ' SN___1 = 'Ha' with the lower-case letter as written.
                    SN___1 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    SN___1 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    SN___1 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    SN___1 = "Hd"
                Else
                    SN___1 = "H "
                End If
                ' The index is now 13, which closes group 1. Columns past 83 are never reached, so
                ' extra columns at the right of the grid have no effect on what is saved.
                columna = (columna + 2)
                ' Column 13, the seventh and last cell of group 1; written to DN___1. The next
                ' step moves to column 15.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    DN___1 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    DN___1 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    DN___1 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    DN___1 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    DN___1 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    DN___1 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    DN___1 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    DN___1 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    DN___1 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    DN___1 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    DN___1 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    DN___1 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    DN___1 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    DN___1 = "Hd"
                Else
                    DN___1 = "H "
                End If
                ' Plano 2
                columna = (columna + 2)
                ' Column 15, first cell of group 2; written to LN___2. Group n always starts at
                ' column 14n − 13: 1, 15, 29, 43, 57, 71.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    LN___2 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    LN___2 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    LN___2 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    LN___2 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    LN___2 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    LN___2 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    LN___2 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    LN___2 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    LN___2 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    LN___2 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    LN___2 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    LN___2 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    LN___2 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    LN___2 = "Hd"
                Else
                    LN___2 = "H "
                End If
                columna = (columna + 2)
                ' Column 17, second cell of group 2; written to MN___2.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    MN___2 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    MN___2 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    MN___2 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    MN___2 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    MN___2 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    MN___2 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    MN___2 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    MN___2 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    MN___2 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    MN___2 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    ' Worked case: row 1 (FEBRERO), column 17 painted with op_a's colour. The ten
                    ' digit samples fail, this branch sets MN___2 = "Ha", and the FEBRERO UPDATE
                    ' writes MN___2 = 'Ha'.
                    MN___2 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    MN___2 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    MN___2 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    MN___2 = "Hd"
                Else
                    MN___2 = "H "
                End If
                ' The index is now 19. Because each block runs its own full chain on one cell, a
                ' cell's code depends only on that cell's colour. Neighbouring cells, including
                ' the unread even columns between them, never affect it.
                columna = (columna + 2)
                ' Column 19, third cell of group 2; written to XN___2.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    XN___2 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    XN___2 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    XN___2 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    XN___2 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    XN___2 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    XN___2 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    XN___2 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    XN___2 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    XN___2 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    XN___2 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    XN___2 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    XN___2 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    XN___2 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    XN___2 = "Hd"
                Else
                    XN___2 = "H "
                End If
                ' The index is now 21. The grid is only read in this method, and no cell colour is
                ' changed by saving. The painted calendar looks the same after the closing message
                ' as before.
                columna = (columna + 2)
                ' Column 21, fourth cell of group 2; written to JN___2.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    JN___2 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    JN___2 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    JN___2 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    JN___2 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    JN___2 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    JN___2 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    JN___2 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    JN___2 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    JN___2 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    JN___2 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    JN___2 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    JN___2 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    JN___2 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    JN___2 = "Hd"
                Else
                    JN___2 = "H "
                End If
                columna = (columna + 2)
                ' Column 23, fifth cell of group 2; written to VN___2.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    VN___2 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    VN___2 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    VN___2 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    VN___2 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    VN___2 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    VN___2 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    VN___2 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    VN___2 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    VN___2 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    VN___2 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    VN___2 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    VN___2 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    VN___2 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    VN___2 = "Hd"
                Else
                    ' Worked case: a cell at column 23 whose colour no sample shares runs all
                    ' fourteen tests and ends here. The statement then holds VN___2 = 'H ', two
                    ' characters between the quotes, the second of them a space.
                    VN___2 = "H "
                End If
                columna = (columna + 2)
                ' Column 25, sixth cell of group 2; written to SN___2.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    SN___2 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    SN___2 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    SN___2 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    SN___2 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    SN___2 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    SN___2 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    SN___2 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    SN___2 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    SN___2 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    SN___2 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    SN___2 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    SN___2 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    SN___2 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    SN___2 = "Hd"
                Else
                    SN___2 = "H "
                End If
                ' The index is now 27, the last cell of group 2. The next step jumps to 29, the
                ' start of group 3, and passes column 28 without reading it.
                columna = (columna + 2)
                ' Column 27, last cell of group 2; written to DN___2.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    DN___2 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    DN___2 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    DN___2 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    DN___2 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    DN___2 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    DN___2 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    DN___2 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    DN___2 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    DN___2 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    DN___2 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    DN___2 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    DN___2 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    DN___2 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    DN___2 = "Hd"
                Else
                    DN___2 = "H "
                End If
                ' Plano 3
                columna = (columna + 2)
                ' Column 29, first cell of group 3; written to LN___3.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    LN___3 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    LN___3 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    LN___3 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    ' Worked case: row 2 (MARZO), column 29 with op_3's colour. The op_0 to op_2
                    ' tests fail, LN___3 becomes "H3", and the MARZO row for this code and year
                    ' gets LN___3 = 'H3'.
                    LN___3 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    LN___3 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    LN___3 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    LN___3 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    LN___3 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    LN___3 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    LN___3 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    LN___3 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    LN___3 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    LN___3 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    LN___3 = "Hd"
                Else
                    LN___3 = "H "
                End If
                ' The index goes from 29 to 31. By the end of this group 21 of the 42 codes are
                ' set, exactly half of the month.
                columna = (columna + 2)
                ' Column 31, second cell of group 3; written to MN___3.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    MN___3 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    MN___3 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    MN___3 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    MN___3 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    MN___3 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    MN___3 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    MN___3 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    MN___3 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    MN___3 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    MN___3 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    MN___3 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    MN___3 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    MN___3 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    MN___3 = "Hd"
                Else
                    MN___3 = "H "
                End If
                columna = (columna + 2)
                ' Column 33, third cell of group 3; written to XN___3.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    XN___3 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    XN___3 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    XN___3 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    XN___3 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    XN___3 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    XN___3 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    XN___3 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    XN___3 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    XN___3 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    XN___3 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    XN___3 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    XN___3 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    XN___3 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    XN___3 = "Hd"
                Else
                    XN___3 = "H "
                End If
                columna = (columna + 2)
                ' Column 35, fourth cell of group 3; written to JN___3.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    JN___3 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    JN___3 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    JN___3 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    JN___3 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    JN___3 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    JN___3 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    ' Worked case: row 9 (OCTUBRE), column 35 painted with op_6's colour. Six
                    ' tests fail before this one, JN___3 becomes "H6", and only the OCTUBRE
                    ' statement carries JN___3 = 'H6'.
                    JN___3 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    JN___3 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    JN___3 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    JN___3 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    JN___3 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    JN___3 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    JN___3 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    JN___3 = "Hd"
                Else
                    JN___3 = "H "
                End If
                columna = (columna + 2)
                ' Column 37, fifth cell of group 3; written to VN___3. This is the same cell as
                ' the worked example above the first check.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    VN___3 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    VN___3 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    VN___3 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    VN___3 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    ' Worked case: row 3 (ABRIL), column 37 with op_4's colour gives VN___3 =
                    ' "H4". The same cell in row 4 would send that code to the MAYO row instead,
                    ' because the row index alone picks the month.
                    VN___3 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    VN___3 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    VN___3 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    VN___3 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    VN___3 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    VN___3 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    VN___3 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    VN___3 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    VN___3 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    VN___3 = "Hd"
                Else
                    VN___3 = "H "
                End If
                columna = (columna + 2)
                ' Column 39, sixth cell of group 3; written to SN___3.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    SN___3 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    SN___3 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    SN___3 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    SN___3 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    SN___3 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    SN___3 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    SN___3 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    SN___3 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    SN___3 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    SN___3 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    SN___3 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    SN___3 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    SN___3 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    SN___3 = "Hd"
                Else
                    SN___3 = "H "
                End If
                columna = (columna + 2)
                ' Column 41, last cell of group 3; written to DN___3.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    DN___3 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    DN___3 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    DN___3 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    DN___3 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    DN___3 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    DN___3 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    DN___3 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    DN___3 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    DN___3 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    DN___3 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    DN___3 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    DN___3 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    DN___3 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    DN___3 = "Hd"
                Else
                    DN___3 = "H "
                End If
                ' Plano 4
                columna = (columna + 2)
                ' Column 43, first cell of group 4 (14 × 4 − 13); written to LN___4.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    LN___4 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    LN___4 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    LN___4 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    LN___4 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    LN___4 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    LN___4 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    LN___4 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    LN___4 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    LN___4 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    LN___4 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    LN___4 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    LN___4 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    ' Worked case: row 4 (MAYO), column 43 painted with op_c's colour. It passes
                    ' through the ten digit samples and op_a and op_b, then stops here with LN___4
                    ' = "Hc". Only op_d is left untested.
                    LN___4 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    LN___4 = "Hd"
                Else
                    LN___4 = "H "
                End If
                columna = (columna + 2)
                ' Column 45, second cell of group 4; written to MN___4.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    MN___4 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    MN___4 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    MN___4 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    MN___4 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    MN___4 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    MN___4 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    MN___4 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    MN___4 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    MN___4 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    MN___4 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    MN___4 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    MN___4 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    MN___4 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    MN___4 = "Hd"
                Else
                    MN___4 = "H "
                End If
                columna = (columna + 2)
                ' Column 47, third cell of group 4; written to XN___4.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    XN___4 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    XN___4 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    XN___4 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    XN___4 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    XN___4 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    XN___4 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    XN___4 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    XN___4 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    XN___4 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    XN___4 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    XN___4 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    XN___4 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    XN___4 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    XN___4 = "Hd"
                Else
                    XN___4 = "H "
                End If
                columna = (columna + 2)
                ' Column 49, fourth cell of group 4; written to JN___4.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    JN___4 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    JN___4 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    JN___4 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    JN___4 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    JN___4 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    JN___4 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    JN___4 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    JN___4 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    JN___4 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    JN___4 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    JN___4 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    JN___4 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    JN___4 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    JN___4 = "Hd"
                Else
                    JN___4 = "H "
                End If
                ' The index is now 51. Nothing ties columna to fila, so every month row is read
                ' across the same 42 columns. February is read exactly as January is, and nothing
                ' here depends on the length of a month.
                columna = (columna + 2)
                ' Column 51, fifth cell of group 4; written to VN___4.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    VN___4 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    VN___4 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    VN___4 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    VN___4 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    VN___4 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    VN___4 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    ' Worked case: row 5 (JUNIO), column 51 with op_6's colour sets VN___4 = "H6".
                    ' The JUNIO statement writes VN___4 = 'H6' and leaves the other eleven month
                    ' rows untouched.
                    VN___4 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    VN___4 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    VN___4 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    VN___4 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    VN___4 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    VN___4 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    VN___4 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    VN___4 = "Hd"
                Else
                    VN___4 = "H "
                End If
                columna = (columna + 2)
                ' Column 53, sixth cell of group 4; written to SN___4.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    SN___4 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    SN___4 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    SN___4 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    SN___4 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    SN___4 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    SN___4 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    SN___4 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    SN___4 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    SN___4 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    SN___4 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    SN___4 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    SN___4 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    SN___4 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    SN___4 = "Hd"
                Else
                    SN___4 = "H "
                End If
                columna = (columna + 2)
                ' Column 55, last cell of group 4; written to DN___4.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    DN___4 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    DN___4 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    DN___4 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    DN___4 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    DN___4 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    DN___4 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    DN___4 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    DN___4 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    DN___4 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    DN___4 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    ' Worked case: row 1 (FEBRERO), column 55 painted with op_a's colour sets
                    ' DN___4 = "Ha". That is the last value of group 4 before the index moves on
                    ' to 57.
                    DN___4 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    DN___4 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    DN___4 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    DN___4 = "Hd"
                Else
                    DN___4 = "H "
                End If
                ' Plano 5
                columna = (columna + 2)
                ' Column 57, first cell of group 5; written to LN___5.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    LN___5 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    LN___5 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    LN___5 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    LN___5 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    LN___5 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    LN___5 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    LN___5 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    LN___5 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    ' Worked case: row 7 (AGOSTO), column 57 with op_8's colour sets LN___5 =
                    ' "H8". The AGOSTO UPDATE then writes LN___5 = 'H8' as the twenty-ninth item
                    ' of its SET list.
                    LN___5 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    LN___5 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    LN___5 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    LN___5 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    LN___5 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    LN___5 = "Hd"
                Else
                    LN___5 = "H "
                End If
                ' The index is now 59. Rows(fila) is indexed by position as well, and a row whose
                ' Visible is False still has its index. A hidden row is still read and saved as
                ' the month its position gives.
                columna = (columna + 2)
                ' Column 59, second cell of group 5; written to MN___5.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    MN___5 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    MN___5 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    MN___5 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    MN___5 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    MN___5 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    MN___5 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    MN___5 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    MN___5 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    MN___5 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    MN___5 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    MN___5 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    MN___5 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    MN___5 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    MN___5 = "Hd"
                Else
                    MN___5 = "H "
                End If
                columna = (columna + 2)
                ' Column 61, third cell of group 5; written to XN___5.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    XN___5 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    XN___5 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    XN___5 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    XN___5 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    XN___5 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    XN___5 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    XN___5 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    XN___5 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    XN___5 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    XN___5 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    XN___5 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    XN___5 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    XN___5 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    XN___5 = "Hd"
                Else
                    XN___5 = "H "
                End If
                columna = (columna + 2)
                ' Column 63, fourth cell of group 5; written to JN___5.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    JN___5 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    JN___5 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    JN___5 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    JN___5 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    JN___5 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    JN___5 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    JN___5 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    JN___5 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    JN___5 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    JN___5 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    JN___5 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    ' Worked case: row 8 (SEPTIEMBRE), column 63 painted with op_b's colour sets
                    ' JN___5 = "Hb" after twelve failed tests. The SEPTIEMBRE statement writes
                    ' JN___5 = 'Hb'.
                    JN___5 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    JN___5 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    JN___5 = "Hd"
                Else
                    JN___5 = "H "
                End If
                columna = (columna + 2)
                ' Column 65, fifth cell of group 5; written to VN___5.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    VN___5 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    VN___5 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    VN___5 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    VN___5 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    VN___5 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    VN___5 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    VN___5 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    VN___5 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    VN___5 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    VN___5 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    VN___5 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    VN___5 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    VN___5 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    VN___5 = "Hd"
                Else
                    VN___5 = "H "
                End If
                columna = (columna + 2)
                ' Column 67, sixth cell of group 5; written to SN___5.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    SN___5 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    SN___5 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    SN___5 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    SN___5 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    SN___5 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    SN___5 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    SN___5 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    SN___5 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    SN___5 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    SN___5 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    SN___5 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    SN___5 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    SN___5 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    SN___5 = "Hd"
                Else
                    SN___5 = "H "
                End If
                ' The index is now 69. A cell that matches no sample costs fourteen comparisons. A
                ' month whose 42 cells all match nothing takes 42 × 14 = 588 comparisons, and a
                ' full save takes 7,056. All of them run while the connection is open, between the
                ' UPDATE statements.
                columna = (columna + 2)
                ' Column 69, last cell of group 5; written to DN___5.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    DN___5 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    DN___5 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    DN___5 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    DN___5 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    DN___5 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    DN___5 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    DN___5 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    DN___5 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    DN___5 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    DN___5 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    DN___5 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    DN___5 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    DN___5 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    DN___5 = "Hd"
                Else
                    DN___5 = "H "
                End If
                ' Plano 6
                columna = (columna + 2)
                ' Column 71, first cell of group 6; written to LN___6.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    LN___6 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    LN___6 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    LN___6 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    LN___6 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    LN___6 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    LN___6 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    LN___6 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    LN___6 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    LN___6 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    LN___6 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    LN___6 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    LN___6 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    LN___6 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    ' Worked case: row 9 (OCTUBRE), column 71 with op_d's colour. Thirteen tests
                    ' fail before this one, so LN___6 becomes "Hd", the last letter code in the
                    ' set.
                    LN___6 = "Hd"
                Else
                    LN___6 = "H "
                End If
                columna = (columna + 2)
                ' Column 73, second cell of group 6; written to MN___6.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    MN___6 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    MN___6 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    MN___6 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    MN___6 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    MN___6 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    MN___6 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    MN___6 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    MN___6 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    MN___6 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    MN___6 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    MN___6 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    MN___6 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    MN___6 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    MN___6 = "Hd"
                Else
                    MN___6 = "H "
                End If
                columna = (columna + 2)
                ' Column 75, third cell of group 6; written to XN___6.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    XN___6 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    XN___6 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    XN___6 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    XN___6 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    XN___6 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    XN___6 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    XN___6 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    XN___6 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    XN___6 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    XN___6 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    XN___6 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    XN___6 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    XN___6 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    XN___6 = "Hd"
                Else
                    ' Worked case: column 75 left unpainted keeps Color.Empty. Unless some sample
                    ' reports that same value, all fourteen tests fail and XN___6 becomes "H ",
                    ' written as XN___6 = 'H '.
                    XN___6 = "H "
                End If
                columna = (columna + 2)
                ' Column 77, fourth cell of group 6; written to JN___6.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    JN___6 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    JN___6 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    JN___6 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    JN___6 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    JN___6 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    JN___6 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    JN___6 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    JN___6 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    JN___6 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    JN___6 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    JN___6 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    JN___6 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    JN___6 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    JN___6 = "Hd"
                Else
                    JN___6 = "H "
                End If
                columna = (columna + 2)
                ' Column 79, fifth cell of group 6; written to VN___6.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    VN___6 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    ' Worked case: row 10 (NOVIEMBRE), column 79 with op_1's colour stops at the
                    ' second test and sets VN___6 = "H1". The NOVIEMBRE statement writes VN___6 =
                    ' 'H1'.
                    VN___6 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    VN___6 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    VN___6 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    VN___6 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    VN___6 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    VN___6 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    VN___6 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    VN___6 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    VN___6 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    VN___6 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    VN___6 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    VN___6 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    VN___6 = "Hd"
                Else
                    VN___6 = "H "
                End If
                columna = (columna + 2)
                ' Column 81, sixth cell of group 6; written to SN___6.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    SN___6 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    SN___6 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    SN___6 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    SN___6 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    SN___6 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    SN___6 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    SN___6 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    SN___6 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    SN___6 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    SN___6 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    SN___6 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    SN___6 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    SN___6 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    SN___6 = "Hd"
                Else
                    SN___6 = "H "
                End If
                ' The index goes from 81 to 83, the forty-first and last step of the month. It is
                ' not advanced again after the block below, and the next pass resets it to 1.
                columna = (columna + 2)
                ' Column 83 is the last cell read (1 + 2 × 41), so the grid needs at least 84
                ' columns. With fewer, Cells(83) throws before this month's UPDATE runs, and
                ' earlier months stay written.
                If datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_0.BackColor Then
                    DN___6 = "H0"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_1.BackColor Then
                    DN___6 = "H1"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_2.BackColor Then
                    DN___6 = "H2"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_3.BackColor Then
                    DN___6 = "H3"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_4.BackColor Then
                    DN___6 = "H4"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_5.BackColor Then
                    DN___6 = "H5"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_6.BackColor Then
                    DN___6 = "H6"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_7.BackColor Then
                    DN___6 = "H7"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_8.BackColor Then
                    DN___6 = "H8"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_9.BackColor Then
                    DN___6 = "H9"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_a.BackColor Then
                    DN___6 = "Ha"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_b.BackColor Then
                    DN___6 = "Hb"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_c.BackColor Then
                    DN___6 = "Hc"
                ElseIf datagrid1.Rows(fila).Cells(columna).Style.BackColor = op_d.BackColor Then
                    DN___6 = "Hd"
                Else
                    ' Worked case: row 11 (DICIEMBRE), column 83 with no sample's colour gives
                    ' DN___6 = "H ". The statement ends with DN___6 = 'H ' just before the WHERE
                    ' clause that selects MES ='DICIEMBRE'.
                    DN___6 = "H "
                End If
                ' Mes_actual must match the MES value stored in calendario for this month.
                ' Otherwise this month's UPDATE changes no row.
                Dim Mes_actual As String
                ' There is no Case Else. The loop bound keeps fila between 0 and 11, so one case
                ' always applies. Changing the bound needs a matching case here.
                Select Case fila
                    Case 0
                        ' Row 0, the first month row, maps to ENERO. The twelve month strings here
                        ' are upper-case Spanish names, and they go into the WHERE clause exactly
                        ' as written.
                        Mes_actual = "ENERO"
                    Case 1
                        Mes_actual = "FEBRERO"
                    Case 2
                        Mes_actual = "MARZO"
                    Case 3
                        Mes_actual = "ABRIL"
                    Case 4
                        ' Only this month string changes from one month's WHERE clause to the
                        ' next. Code and year are the same in all twelve statements of one save.
                        Mes_actual = "MAYO"
                    Case 5
                        Mes_actual = "JUNIO"
                    Case 6
                        Mes_actual = "JULIO"
                    Case 7
                        Mes_actual = "AGOSTO"
                    Case 8
                        ' fila 8, the ninth grid row counting from 0, gives SEPTIEMBRE.
                        Mes_actual = "SEPTIEMBRE"
                    Case 9
                        Mes_actual = "OCTUBRE"
                    Case 10
                        Mes_actual = "NOVIEMBRE"
                    Case 11
                        ' fila 11 is the last value the loop produces. After this pass fila
                        ' becomes 12 and the While test ends the loop.
                        Mes_actual = "DICIEMBRE"
                End Select

                ' NOMBRE_CALENDARIO is set in every month's statement, so a new name reaches all
                ' twelve rows of this code and year. The 42 codes and the month name are spliced
                ' into the text, and they come only from the fixed code strings and month names
                ' above. Name, code and year go in as parameters. The WHERE clause needs code,
                ' month and year together. If several rows share those three values, all of them
                ' receive the same codes.
                Dim sql As String = "update calendario set NOMBRE_CALENDARIO=@nombre,LN___1 = '" & LN___1 & "',MN___1 = '" & MN___1 & "',XN___1 = '" & XN___1 & "',JN___1 = '" & JN___1 & "',VN___1 = '" & VN___1 & "',SN___1 = '" & SN___1 & "',DN___1 = '" & DN___1 & "',LN___2 = '" & LN___2 & "',MN___2 = '" & MN___2 & "',XN___2 = '" & XN___2 & "',JN___2 = '" & JN___2 & "',VN___2 = '" & VN___2 & "',SN___2 = '" & SN___2 & "',DN___2 = '" & DN___2 & "',LN___3 = '" & LN___3 & "',MN___3 = '" & MN___3 & "',XN___3 = '" & XN___3 & "',JN___3 = '" & JN___3 & "',VN___3 = '" & VN___3 & "',SN___3 = '" & SN___3 & "',DN___3 = '" & DN___3 & "',LN___4 = '" & LN___4 & "',MN___4 = '" & MN___4 & "',XN___4 = '" & XN___4 & "',JN___4 = '" & JN___4 & "',VN___4 = '" & VN___4 & "',SN___4 = '" & SN___4 & "',DN___4 = '" & DN___4 & "',LN___5 = '" & LN___5 & "',MN___5 = '" & MN___5 & "',XN___5 = '" & XN___5 & "',JN___5 = '" & JN___5 & "',VN___5 = '" & VN___5 & "',SN___5 = '" & SN___5 & "',DN___5 = '" & DN___5 & "',LN___6 = '" & LN___6 & "',MN___6 = '" & MN___6 & "',XN___6 = '" & XN___6 & "',JN___6 = '" & JN___6 & "',VN___6 = '" & VN___6 & "',SN___6 = '" & SN___6 & "',DN___6 = '" & DN___6 & "' where (CODIGO_CALENDARIO = @codigo) AND (MES ='" & Mes_actual & "') AND (ANO = @ano);"
                ' A new command is built on each pass, so parameters never carry over from one
                ' month to the next.
                Dim comando2 As New MySql.Data.MySqlClient.MySqlCommand
                ' The statement for this month already contains the 42 codes and the month name.
                ' Only @nombre, @codigo and @ano stay as placeholders, and the three AddWithValue
                ' calls fill them before execution. None of the fifteen codes or twelve month
                ' names contains an apostrophe, so each quoted literal ends where the text
                ' intends. For fila 2 the text ends in MES ='MARZO'.
                comando2.CommandText = sql
                ' Text is the default CommandType for an ADO.NET command. This line makes explicit
                ' that the string runs as SQL and is not taken as the name of a stored procedure.
                comando2.CommandType = System.Data.CommandType.Text
                ' The command runs on the connection opened before the loop and does not open it
                ' itself.
                comando2.Connection = form1.dbCon
                ' This text was checked as non-empty at the top, and the same text is written to
                ' all twelve rows.
                comando2.Parameters.AddWithValue("@nombre", calendario.Text)
                ' The code goes in as the string from the box, not converted here. Any conversion
                ' to the column's type is left to MySQL.
                comando2.Parameters.AddWithValue("@codigo", cod_calendario.Text)
                ' The year goes in the same way, as typed. It is the third part of the row key
                ' along with code and month.
                comando2.Parameters.AddWithValue("@ano", año_Calendario.Text)
                ' The affected-row count is not read, so a month whose code, year or MES text
                ' matches no row raises no error. An exception from the server leaves the method
                ' at once. The Close below does not run and the final message is not shown.
                comando2.ExecuteNonQuery()
                ' fila advances only after this month's statement has run. The next pass starts
                ' again at column 1.
                fila = fila + 1
            End While
            ' Reached only after all twelve statements ran. It closes the connection before the
            ' refresh calls below.
            form1.dbCon.Close()
            ' Called once, after all months are written, with the same name just stored in every
            ' row.
            actualizar_nombre_calendario(calendario.Text)
            ' Runs after the name refresh, so the list is rebuilt only once all twelve rows hold
            ' the new name.
            form1.llenar_listado_calendarios()
            ' Shown only when every statement ran without an exception. It does not mean any row
            ' actually matched.
            MsgBox("Cambios Guardados")
        End If
    End Sub
End Class
