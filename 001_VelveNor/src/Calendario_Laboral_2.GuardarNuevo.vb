Partial Public Class Calendario_Laboral_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the edited calendar by updating existing rows only: one UPDATE per month, twelve in
    ''' all, and never an INSERT. Each month's row must already exist for the code and year, or that
    ''' month is silently left unchanged. All twelve commands share form1.dbCon, and no transaction
    ''' is used. If a command throws partway through, the months already written stay written and
    ''' the later months are not touched.
    ''' </summary>
    Public Sub guardar_nuevo()
        ' Only this form's calendario box is checked, and only for an exact empty string, so a
        ' name of just spaces passes. The name actually written comes from
        ' Guardar_como_Nuevo_Calendario, not from this box. On an empty name the method returns
        ' before the connection is touched.
        If calendario.Text = "" Then
            ' The message box is modal, so the method continues only after it is dismissed. It
            ' then leaves without reading any grid cell and without touching the database.
            MsgBox("Introduzca Nombre de Calendario")
            ' Leaving here also skips actualizar_nombre_calendario, the list refresh and the final
            ' message. A blank name therefore changes nothing outside this message.
            Exit Sub
        End If
        ' The connection is closed before it is opened because MySqlConnection.Open throws on a
        ' connection that is already open. This also recovers the case where an earlier call threw
        ' inside the loop and never reached the Close at the end.
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        ' The guard above only skips Close when form1.dbCon is Nothing, so Open then throws a
        ' NullReferenceException. The shared connection object must therefore exist before this
        ' method runs. If Open itself fails, the exception leaves the method before any row of the
        ' grid is read or any month is written.
        form1.dbCon.Open()

        ' Declared once outside the loop and overwritten by the Select Case in each iteration. It
        ' carries one month name into the WHERE clause of that iteration's statement and nowhere
        ' else.
        Dim mes As String

        ' Runs from 0 to 11 and picks both the grid row and, through the Select Case, the month
        ' name, so the two always move together. For example, para = 3 reads row 3 and targets the
        ' row whose MES is ABRIL.
        Dim para As Integer
        ' Holds the grid column of the cell being read. Within an iteration it only ever grows by
        ' 2, from 1 up to 83 at the forty-second cell, and it is set back to 1 at the top of each
        ' iteration.
        Dim columna As Integer

        ' para serves as both the grid row index and the month selector in the Select Case below.
        ' Row 0 must therefore hold January and row 11 December. The grid needs at least twelve
        ' rows, or Rows(para) throws ArgumentOutOfRangeException.
        For para = 0 To 11
            ' Reset for every month so each row is read from its first day cell. Day cells sit
            ' only in odd columns. Cell k, counted from 0 to 41, is read from column 1 + 2k,
            ' giving columns 1, 3, 5 … 83. That is six blocks of seven cells, so the grid needs at
            ' least 84 columns, and the even columns are never read.
            columna = 1

            '1 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim L1_1 As String
            ' Together with L1_1, these seven strings hold block 1, read from columns 1, 3, 5, 7,
            ' 9, 11 and 13. They are written to LN___1, MN___1, XN___1, JN___1, VN___1, SN___1 and
            ' DN___1. The leading letter of each name matches the leading letter of its target
            ' column, and the digit matches the block number and the target's suffix.
            Dim M1_1 As String
            Dim X1_1 As String
            Dim J1_1 As String
            Dim V1_1 As String
            Dim S1_1 As String
            Dim D1_1 As String

            '2 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim L2_1 As String
            ' Block 2 strings, read from columns 15, 17, 19, 21, 23, 25 and 27 and written to the
            ' seven columns ending in ___2. Each column is 14 more than the matching block 1
            ' column.
            Dim M2_1 As String
            Dim X2_1 As String
            Dim J2_1 As String
            Dim V2_1 As String
            Dim S2_1 As String
            Dim D2_1 As String

            '3 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim L3_1 As String
            ' Block 3 strings, read from columns 29 through 41 in steps of 2 and written to the
            ' columns ending in ___3.
            Dim M3_1 As String
            Dim X3_1 As String
            Dim J3_1 As String
            Dim V3_1 As String
            Dim S3_1 As String
            Dim D3_1 As String

            '4 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim L4_1 As String
            ' Block 4 strings, read from columns 43 through 55 in steps of 2 and written to the
            ' columns ending in ___4.
            Dim M4_1 As String
            Dim X4_1 As String
            Dim J4_1 As String
            Dim V4_1 As String
            Dim S4_1 As String
            Dim D4_1 As String


            '5 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim L5_1 As String
            ' Block 5 strings, read from columns 57 through 69 in steps of 2 and written to the
            ' columns ending in ___5.
            Dim M5_1 As String
            Dim X5_1 As String
            Dim J5_1 As String
            Dim V5_1 As String
            Dim S5_1 As String
            Dim D5_1 As String


            '6 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim L6_1 As String
            ' Block 6 strings, read from columns 71 through 83 in steps of 2 and written to the
            ' columns ending in ___6. Column 83 is the last cell read in each row.
            Dim M6_1 As String
            Dim X6_1 As String
            Dim J6_1 As String
            Dim V6_1 As String
            Dim S6_1 As String
            Dim D6_1 As String

            '1 --------------------------------------------------------------            
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                ' Each ElseIf reads the cell again through datagrid1.Rows(para).Cells(columna)
                ' rather than keeping its colour in a local. A cell that matches none of the
                ' fourteen controls is therefore looked up fourteen times before it reaches the
                ' Else. The outcome does not change, because nothing alters the cell while the
                ' chain runs.
                L1_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                ' The stored code is the letter H followed by the suffix of the matching control's
                ' name. op_1 gives H1, and the same suffix rule holds for every branch down to
                ' op_d, which gives Hd.
                L1_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                ' Only Style.BackColor is compared. The cell's Value, its displayed text and its
                ' ForeColor play no part, so a cell can show any text and still save as H2 when
                ' its own background equals op_2's.
                L1_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                ' Style is the cell's own style, not its InheritedStyle. A colour that reaches the
                ' cell only through the row's or the column's DefaultCellStyle is not seen here,
                ' and such a cell falls through to the Else. Whatever paints the calendar must
                ' therefore set each cell's own Style.BackColor.
                L1_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                ' The BackColor of the op_ controls is read at save time, not when the cells were
                ' coloured. If op_4's colour is changed after cells were painted with the old
                ' colour, those cells no longer match it and save as the fallback code.
                L1_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                L1_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                L1_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                L1_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                L1_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                ' op_9 is the last control with a digit suffix. The four branches that follow use
                ' the lowercase letters a to d, which go into the stored code unchanged.
                L1_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                ' The lowercase letter is kept as it is, so the value written for this cell is
                ' exactly Ha and not HA.
                L1_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                L1_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                L1_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                ' op_d is the fourteenth and last control tested. A further colour would need its
                ' own branch in each of the forty-two chains, because each chain lists the
                ' controls separately and none of them share code.
                L1_1 = "Hd"
            Else
                ' Reached when the cell colour equals none of op_0 … op_d, for example an unset
                ' style colour. It gives "H" plus a space, so every stored value is two
                ' characters. Each chain stops at its first match, so if two op_ buttons share a
                ' colour, the earlier code in the chain wins. The comparison uses
                ' System.Drawing.Color equality, which also compares how a colour was created. A
                ' named colour and an ARGB colour with the same components are not equal, so they
                ' land here. Every chain ends in an Else like this one. That means each loop-local
                ' variable is reassigned for every month, and no value carries over from the
                ' previous row even though VB keeps loop-local values between iterations.
                L1_1 = "H "
            End If
            ' A step of 2 skips the even column between day cells. After the seventh cell of block
            ' 1, columna is 13.
            columna = columna + 2
            ' Second cell of block 1: columna has just gone from 1 to 3, which is cell index 1.
            ' Its code goes to M1_1 and from there to MN___1. For example, a cell whose own
            ' background equals op_5's gives M1_1 = H5, and the statement then carries MN___1 =
            ' 'H5'.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                M1_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                M1_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                M1_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                M1_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                M1_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                M1_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                M1_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                M1_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                M1_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                M1_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                M1_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                M1_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                M1_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                M1_1 = "Hd"
            Else
                M1_1 = "H "
            End If
            columna = columna + 2
            ' Cell 2 at column 5, since 1 + 2 × 2 = 5. It feeds X1_1 and so XN___1; a cell that
            ' matches op_b stores Hb.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                X1_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                X1_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                X1_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                X1_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                X1_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                X1_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                X1_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                X1_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                X1_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                X1_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                X1_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                X1_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                X1_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                X1_1 = "Hd"
            Else
                X1_1 = "H "
            End If
            columna = columna + 2
            ' Cell 3 at column 7, feeding J1_1 and JN___1. Column 6, between this cell and the
            ' previous one, is stepped over and never read, whatever it holds.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                J1_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                J1_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                J1_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                J1_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                J1_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                J1_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                J1_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                J1_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                J1_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                J1_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                J1_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                J1_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                J1_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                J1_1 = "Hd"
            Else
                J1_1 = "H "
            End If
            '------------------------------------------------------------------
            columna = columna + 2
            ' Cell 4 at column 9, feeding V1_1 and VN___1. A cell that matches op_0 gives H0,
            ' which differs from the two-character fallback ending in a space.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                V1_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                V1_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                V1_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                V1_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                V1_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                V1_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                V1_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                V1_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                V1_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                V1_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                V1_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                V1_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                V1_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                V1_1 = "Hd"
            Else
                V1_1 = "H "
            End If
            '------------------------------------------------------------------
            columna = columna + 2
            ' Cell 5 at column 11, feeding S1_1 and SN___1, the sixth assignment of block 1 in the
            ' SET list.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                S1_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                S1_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                S1_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                S1_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                S1_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                S1_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                S1_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                S1_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                S1_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                S1_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                S1_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                S1_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                S1_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                S1_1 = "Hd"
            Else
                S1_1 = "H "
            End If
            '------------------------------------------------------------------
            columna = columna + 2
            ' Cell 6 at column 13, the last of block 1, feeding D1_1 and DN___1. The next step of
            ' 2 lands on column 15, where block 2 begins. Apart from the skipped even columns
            ' there is no gap between blocks, and block 1's 14 columns run from 1 to 14.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                D1_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                D1_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                D1_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                D1_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                D1_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                D1_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                D1_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                D1_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                D1_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                D1_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                D1_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                D1_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                D1_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                D1_1 = "Hd"
            Else
                D1_1 = "H "
            End If
            '2 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            columna = columna + 2
            ' First cell of block 2, at column 15 (cell 7).
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                ' A first cell of block 2 that matches op_0 stores H0 in L2_1, and the statement
                ' writes it to LN___2.
                L2_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                L2_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                L2_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                L2_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                L2_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                L2_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                L2_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                L2_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                L2_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                L2_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                L2_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                L2_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                L2_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                L2_1 = "Hd"
            Else
                L2_1 = "H "
            End If
            columna = columna + 2
            ' Cell 8 at column 17, feeding M2_1 and MN___2. It sits 14 columns after M1_1's column
            ' 3, which is the stride between the same position in consecutive blocks.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                M2_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                M2_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                M2_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                M2_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                M2_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                M2_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                M2_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                M2_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                M2_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                M2_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                M2_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                M2_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                M2_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                M2_1 = "Hd"
            Else
                M2_1 = "H "
            End If
            columna = columna + 2
            ' Cell 9 at column 19, feeding X2_1 and XN___2, 14 columns after X1_1's column 5. A
            ' cell that matches op_3 writes XN___2 = 'H3'.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                X2_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                X2_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                X2_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                X2_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                X2_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                X2_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                X2_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                X2_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                X2_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                X2_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                X2_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                X2_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                X2_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                X2_1 = "Hd"
            Else
                X2_1 = "H "
            End If
            columna = columna + 2
            ' Cell 10 at column 21, feeding J2_1 and JN___2.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                J2_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                J2_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                J2_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                J2_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                J2_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                J2_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                J2_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                J2_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                J2_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                J2_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                J2_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                J2_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                J2_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                J2_1 = "Hd"
            Else
                J2_1 = "H "
            End If
            columna = columna + 2
            ' Cell 11 at column 23, feeding V2_1 and VN___2. Like every chain, it ends in the
            ' fallback, so V2_1 never keeps the value from the previous month's row.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                V2_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                V2_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                V2_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                V2_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                V2_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                V2_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                V2_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                V2_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                V2_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                V2_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                V2_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                V2_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                V2_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                V2_1 = "Hd"
            Else
                V2_1 = "H "
            End If
            columna = columna + 2
            ' Cell 12 at column 25, feeding S2_1 and SN___2.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                S2_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                S2_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                S2_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                S2_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                S2_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                S2_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                S2_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                S2_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                S2_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                S2_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                S2_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                S2_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                S2_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                S2_1 = "Hd"
            Else
                S2_1 = "H "
            End If
            columna = columna + 2
            ' Cell 13 at column 27, the last of block 2, feeding D2_1 and DN___2. The next step
            ' moves to column 29, where block 3 begins.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                D2_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                D2_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                D2_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                D2_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                D2_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                D2_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                D2_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                D2_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                D2_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                D2_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                D2_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                D2_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                D2_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                D2_1 = "Hd"
            Else
                D2_1 = "H "
            End If
            '3 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            columna = columna + 2
            ' First cell of block 3, at column 29 (cell 14).
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                ' A first cell of block 3 that matches op_0 stores H0 in L3_1, and the statement
                ' writes it to LN___3.
                L3_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                L3_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                L3_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                L3_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                L3_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                L3_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                L3_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                L3_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                L3_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                L3_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                L3_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                L3_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                L3_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                L3_1 = "Hd"
            Else
                L3_1 = "H "
            End If
            columna = columna + 2
            ' Cell 15 at column 31, since 1 + 2 × 15 = 31. It feeds M3_1 and MN___3.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                M3_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                M3_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                M3_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                M3_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                M3_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                M3_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                M3_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                M3_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                M3_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                M3_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                M3_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                M3_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                M3_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                M3_1 = "Hd"
            Else
                M3_1 = "H "
            End If
            columna = columna + 2
            ' Cell 16 at column 33, feeding X3_1 and XN___3. A cell that matches op_a writes
            ' XN___3 = 'Ha'.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                X3_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                X3_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                X3_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                X3_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                X3_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                X3_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                X3_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                X3_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                X3_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                X3_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                X3_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                X3_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                X3_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                X3_1 = "Hd"
            Else
                X3_1 = "H "
            End If
            columna = columna + 2
            ' Cell 17 at column 35, feeding J3_1 and JN___3.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                J3_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                J3_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                J3_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                J3_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                J3_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                J3_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                J3_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                J3_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                J3_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                J3_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                J3_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                J3_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                J3_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                J3_1 = "Hd"
            Else
                J3_1 = "H "
            End If
            columna = columna + 2
            ' Cell 18 at column 37, feeding V3_1 and VN___3.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                V3_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                V3_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                V3_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                V3_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                V3_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                V3_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                V3_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                V3_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                V3_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                V3_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                V3_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                V3_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                V3_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                V3_1 = "Hd"
            Else
                V3_1 = "H "
            End If
            columna = columna + 2
            ' Cell 19 at column 39, feeding S3_1 and SN___3.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                S3_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                S3_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                S3_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                S3_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                S3_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                S3_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                S3_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                S3_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                S3_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                S3_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                S3_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                S3_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                S3_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                S3_1 = "Hd"
            Else
                S3_1 = "H "
            End If
            columna = columna + 2
            ' Cell 20 at column 41, the last of block 3, feeding D3_1 and DN___3. After it, 21 of
            ' the 42 cells in the row have been read, exactly half.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                D3_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                D3_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                D3_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                D3_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                D3_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                D3_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                D3_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                D3_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                D3_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                D3_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                D3_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                D3_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                D3_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                D3_1 = "Hd"
            Else
                D3_1 = "H "
            End If
            '4 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            columna = columna + 2
            ' First cell of block 4, at column 43 (cell 21).
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                ' A first cell of block 4 that matches op_0 stores H0 in L4_1, and the statement
                ' writes it to LN___4.
                L4_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                L4_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                L4_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                L4_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                L4_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                L4_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                L4_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                L4_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                L4_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                L4_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                L4_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                L4_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                L4_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                L4_1 = "Hd"
            Else
                L4_1 = "H "
            End If
            columna = columna + 2
            ' Cell 22 at column 45, feeding M4_1 and MN___4. It is 42 columns after M1_1's column
            ' 3, that is three block strides of 14.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                M4_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                M4_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                M4_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                M4_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                M4_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                M4_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                M4_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                M4_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                M4_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                M4_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                M4_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                M4_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                M4_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                M4_1 = "Hd"
            Else
                M4_1 = "H "
            End If
            columna = columna + 2
            ' Cell 23 at column 47, feeding X4_1 and XN___4.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                X4_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                X4_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                X4_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                X4_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                X4_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                X4_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                X4_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                X4_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                X4_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                X4_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                X4_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                X4_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                X4_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                X4_1 = "Hd"
            Else
                X4_1 = "H "
            End If
            columna = columna + 2
            ' Cell 24 at column 49, feeding J4_1 and JN___4. A cell that matches op_8 writes
            ' JN___4 = 'H8'.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                J4_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                J4_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                J4_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                J4_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                J4_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                J4_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                J4_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                J4_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                J4_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                J4_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                J4_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                J4_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                J4_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                J4_1 = "Hd"
            Else
                J4_1 = "H "
            End If
            columna = columna + 2
            ' Cell 25 at column 51, feeding V4_1 and VN___4.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                V4_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                V4_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                V4_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                V4_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                V4_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                V4_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                V4_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                V4_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                V4_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                V4_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                V4_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                V4_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                V4_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                V4_1 = "Hd"
            Else
                V4_1 = "H "
            End If
            columna = columna + 2
            ' Cell 26 at column 53, feeding S4_1 and SN___4.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                S4_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                S4_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                S4_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                S4_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                S4_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                S4_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                S4_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                S4_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                S4_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                S4_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                S4_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                S4_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                S4_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                S4_1 = "Hd"
            Else
                S4_1 = "H "
            End If
            columna = columna + 2
            ' Cell 27 at column 55, the last of block 4, feeding D4_1 and DN___4. The next step
            ' moves to column 57, where block 5 begins.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                D4_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                D4_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                D4_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                D4_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                D4_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                D4_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                D4_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                D4_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                D4_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                D4_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                D4_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                D4_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                D4_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                D4_1 = "Hd"
            Else
                D4_1 = "H "
            End If
            '5 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            columna = columna + 2
            ' First cell of block 5, at column 57 (cell 28).
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                ' A first cell of block 5 that matches op_0 stores H0 in L5_1, and the statement
                ' writes it to LN___5.
                L5_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                L5_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                L5_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                L5_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                L5_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                L5_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                L5_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                L5_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                L5_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                L5_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                L5_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                L5_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                L5_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                L5_1 = "Hd"
            Else
                L5_1 = "H "
            End If
            columna = columna + 2
            ' Cell 29 at column 59, feeding M5_1 and MN___5.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                M5_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                M5_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                M5_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                M5_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                M5_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                M5_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                M5_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                M5_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                M5_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                M5_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                M5_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                M5_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                M5_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                M5_1 = "Hd"
            Else
                M5_1 = "H "
            End If
            columna = columna + 2
            ' Cell 30 at column 61, feeding X5_1 and XN___5.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                X5_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                X5_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                X5_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                X5_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                X5_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                X5_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                X5_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                X5_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                X5_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                X5_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                X5_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                X5_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                X5_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                X5_1 = "Hd"
            Else
                X5_1 = "H "
            End If
            columna = columna + 2
            ' Cell 31 at column 63, feeding J5_1 and JN___5. A cell that matches op_c writes
            ' JN___5 = 'Hc'.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                J5_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                J5_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                J5_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                J5_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                J5_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                J5_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                J5_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                J5_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                J5_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                J5_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                J5_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                J5_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                J5_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                J5_1 = "Hd"
            Else
                J5_1 = "H "
            End If
            columna = columna + 2
            ' Cell 32 at column 65, feeding V5_1 and VN___5.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                V5_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                V5_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                V5_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                V5_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                V5_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                V5_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                V5_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                V5_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                V5_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                V5_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                V5_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                V5_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                V5_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                V5_1 = "Hd"
            Else
                V5_1 = "H "
            End If
            columna = columna + 2
            ' Cell 33 at column 67, feeding S5_1 and SN___5.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                S5_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                S5_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                S5_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                S5_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                S5_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                S5_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                S5_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                S5_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                S5_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                S5_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                S5_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                S5_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                S5_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                S5_1 = "Hd"
            Else
                S5_1 = "H "
            End If
            columna = columna + 2
            ' Cell 34 at column 69, the last of block 5, feeding D5_1 and DN___5. The next step
            ' moves to column 71, where block 6 begins.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                D5_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                D5_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                D5_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                D5_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                D5_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                D5_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                D5_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                D5_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                D5_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                D5_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                D5_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                D5_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                D5_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                D5_1 = "Hd"
            Else
                D5_1 = "H "
            End If
            '6 ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            columna = columna + 2
            ' First cell of block 6, at column 71 (cell 35).
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                ' A first cell of block 6 that matches op_0 stores H0 in L6_1, and the statement
                ' writes it to LN___6.
                L6_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                L6_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                L6_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                L6_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                L6_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                L6_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                L6_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                L6_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                L6_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                L6_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                L6_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                L6_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                L6_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                L6_1 = "Hd"
            Else
                L6_1 = "H "
            End If
            columna = columna + 2
            ' Cell 36 at column 73, feeding M6_1 and MN___6, which is 70 columns, five strides of
            ' 14, after M1_1's column 3.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                M6_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                M6_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                M6_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                M6_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                M6_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                M6_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                M6_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                M6_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                M6_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                M6_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                M6_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                M6_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                M6_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                M6_1 = "Hd"
            Else
                M6_1 = "H "
            End If
            columna = columna + 2
            ' Cell 37 at column 75, feeding X6_1 and XN___6.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                X6_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                X6_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                X6_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                X6_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                X6_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                X6_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                X6_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                X6_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                X6_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                X6_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                X6_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                X6_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                X6_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                X6_1 = "Hd"
            Else
                X6_1 = "H "
            End If
            columna = columna + 2
            ' Cell 38 at column 77, feeding J6_1 and JN___6.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                J6_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                J6_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                J6_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                J6_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                J6_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                J6_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                J6_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                J6_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                J6_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                J6_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                J6_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                J6_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                J6_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                J6_1 = "Hd"
            Else
                J6_1 = "H "
            End If
            columna = columna + 2
            ' Cell 39 at column 79, feeding V6_1 and VN___6. A cell that matches op_6 writes
            ' VN___6 = 'H6'.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                V6_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                V6_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                V6_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                V6_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                V6_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                V6_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                V6_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                V6_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                V6_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                V6_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                V6_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                V6_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                V6_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                V6_1 = "Hd"
            Else
                V6_1 = "H "
            End If
            columna = columna + 2
            ' Cell 40 at column 81, feeding S6_1 and SN___6. Every cell of a row is read before
            ' that month's update runs. In a grid with fewer than 84 columns, the read of a later
            ' column throws, and that month and every later month stay unwritten while earlier
            ' months stay written.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                S6_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                S6_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                S6_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                S6_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                S6_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                S6_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                S6_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                S6_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                S6_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                S6_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                S6_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                S6_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                S6_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                S6_1 = "Hd"
            Else
                S6_1 = "H "
            End If
            columna = columna + 2
            ' Last cell read in the row, at column 83 (cell 41). This is the highest column index
            ' this method touches.
            If datagrid1.Rows(para).Cells(columna).Style.BackColor = op_0.BackColor Then
                D6_1 = "H0"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_1.BackColor Then
                D6_1 = "H1"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_2.BackColor Then
                D6_1 = "H2"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_3.BackColor Then
                D6_1 = "H3"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_4.BackColor Then
                D6_1 = "H4"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_5.BackColor Then
                D6_1 = "H5"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_6.BackColor Then
                D6_1 = "H6"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_7.BackColor Then
                D6_1 = "H7"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_8.BackColor Then
                D6_1 = "H8"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_9.BackColor Then
                D6_1 = "H9"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_a.BackColor Then
                D6_1 = "Ha"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_b.BackColor Then
                D6_1 = "Hb"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_c.BackColor Then
                D6_1 = "Hc"
            ElseIf datagrid1.Rows(para).Cells(columna).Style.BackColor = op_d.BackColor Then
                D6_1 = "Hd"
            Else
                D6_1 = "H "
            End If

            ' These strings are compared for exact equality with the MES column, so they must
            ' match the stored month values character for character. para only runs from 0 to 11,
            ' so mes is always assigned before it is used.
            Select Case para
                ' The case values are the same indices used as grid rows, so grid row 0 supplies
                ' the row whose MES is ENERO. There is no Case Else. If the loop ran past 11
                ' without a new case, mes would keep the previous month's name and that month
                ' would be updated again.
                Case 0
                    mes = "ENERO"
                Case 1
                    ' Grid row 1 is written to the row whose MES is FEBRERO.
                    mes = "FEBRERO"
                Case 2
                    mes = "MARZO"
                Case 3
                    mes = "ABRIL"
                Case 4
                    mes = "MAYO"
                Case 5
                    mes = "JUNIO"
                Case 6
                    mes = "JULIO"
                Case 7
                    mes = "AGOSTO"
                Case 8
                    ' Matched as this exact string, so a stored month spelled in any other way is
                    ' not updated by this statement.
                    mes = "SEPTIEMBRE"
                Case 9
                    mes = "OCTUBRE"
                Case 10
                    mes = "NOVIEMBRE"
                Case 11
                    ' The last case, reached when para is 11. After its statement runs, the loop
                    ' ends and the connection is closed.
                    mes = "DICIEMBRE"
            End Select

            ' Built anew in every iteration, so each month's statement carries only that row's
            ' forty-two codes and that month's name.
            Dim consulta As String
            ' Block n's seven values go to the seven columns ending in ___n, in the same order
            ' they were read from the grid. The nth cell of a block lands in the nth column of
            ' that group. Reordering either the reads or the SET list breaks that pairing without
            ' any error. The text built into the statement can only be one of the fifteen literal
            ' codes and one of the twelve month names above. NOMBRE_CALENDARIO is set to the same
            ' value on all twelve month rows. If more than one row matches the code, month and
            ' year, all of them receive the same values.
            consulta = "update calendario set NOMBRE_CALENDARIO=@nombre,LN___1 = '" & L1_1 & "',MN___1 = '" & M1_1 & "',XN___1 = '" & X1_1 & "',JN___1 = '" & J1_1 & "',VN___1 = '" & V1_1 & "',SN___1 = '" & S1_1 & "',DN___1 = '" & D1_1 & "',LN___2 = '" & L2_1 & "',MN___2 = '" & M2_1 & "',XN___2 = '" & X2_1 & "',JN___2 = '" & J2_1 & "',VN___2 = '" & V2_1 & "',SN___2 = '" & S2_1 & "',DN___2 = '" & D2_1 & "',LN___3 = '" & L3_1 & "',MN___3 = '" & M3_1 & "',XN___3 = '" & X3_1 & "',JN___3 = '" & J3_1 & "',VN___3 = '" & V3_1 & "',SN___3 = '" & S3_1 & "',DN___3 = '" & D3_1 & "',LN___4 = '" & L4_1 & "',MN___4 = '" & M4_1 & "',XN___4 = '" & X4_1 & "',JN___4 = '" & J4_1 & "',VN___4 = '" & V4_1 & "',SN___4 = '" & S4_1 & "',DN___4 = '" & D4_1 & "',LN___5 = '" & L5_1 & "',MN___5 = '" & M5_1 & "',XN___5 = '" & X5_1 & "',JN___5 = '" & J5_1 & "',VN___5 = '" & V5_1 & "',SN___5 = '" & S5_1 & "',DN___5 = '" & D5_1 & "',LN___6 = '" & L6_1 & "',MN___6 = '" & M6_1 & "',XN___6 = '" & X6_1 & "',JN___6 = '" & J6_1 & "',VN___6 = '" & V6_1 & "',SN___6 = '" & S6_1 & "',DN___6 = '" & D6_1 & "' where (CODIGO_CALENDARIO = @codigo) AND (MES ='" & mes & "') AND (ANO = @ano);"
            ' A new command is created for each month, so the three parameters are always added to
            ' an empty collection. Reusing one command across iterations would add a second
            ' parameter with the same name on the next pass.
            Dim com As New MySql.Data.MySqlClient.MySqlCommand
            ' The statement makes forty-three assignments, NOMBRE_CALENDARIO plus the forty-two
            ' day columns. It filters on three columns: the code and the year are bound as
            ' parameters, and the month is placed in the text. None of the literals placed in the
            ' text contains a single quote, so each quoted value stays closed.
            com.CommandText = consulta
            ' All three parameters are read from the text boxes of Guardar_como_Nuevo_Calendario,
            ' not from this form. That form must already hold the name, code and year when this
            ' runs. The values are passed as strings, so the server does any conversion to the
            ' column types.
            com.Parameters.AddWithValue("@nombre", Guardar_como_Nuevo_Calendario.calendario.Text)
            ' The code is read from the other form's box again in every iteration. With the same
            ' year, this means a single save can only touch the month rows that share that one
            ' code and year.
            com.Parameters.AddWithValue("@codigo", Guardar_como_Nuevo_Calendario.cod_calendario.Text)
            ' The year text is passed exactly as it stands in the other form's box, including any
            ' spaces it contains, and the server compares that value against ANO.
            com.Parameters.AddWithValue("@ano", Guardar_como_Nuevo_Calendario.año_Calendario.Text)
            ' Text is the plain SQL mode. The @ names in the statement are resolved from the
            ' Parameters collection when the command runs.
            com.CommandType = CommandType.Text
            ' Every month's command uses the one connection opened before the loop. It stays open
            ' between iterations, so the twelve statements run one after another on the same
            ' session.
            com.Connection = form1.dbCon
            ' The returned row count is ignored. An update that matches no row, because the code,
            ' month or year has no stored row, raises no error and still ends with the success
            ' message. An exception here leaves the connection open and skips the remaining
            ' months.
            com.ExecuteNonQuery()
        Next

        ' The connection is closed only after all twelve months have been written.
        form1.dbCon.Close()
        ' This passes this form's calendario text, which is not the name written to
        ' NOMBRE_CALENDARIO above; that name came from the other form.
        actualizar_nombre_calendario(calendario.Text)
        ' Called after dbCon has been closed and after actualizar_nombre_calendario, so the
        ' connection is closed when it begins.
        form1.llenar_listado_calendarios()
        ' Shown once after the loop whenever no exception occurred, including when some months
        ' matched no row.
        MsgBox("Cambios Guardados")
    End Sub
End Class
