' Saves the twelve-month colour grid of this calendar form into the calendario table, as one
' UPDATE per month inside a single MySQL transaction on the shared form1.dbCon connection. Each
' grid row from 0 to 11 is one month. The 42 odd-numbered cells of that row, columns 1 to 83, are
' turned into two-character codes by comparing each cell's background colour with the op_ swatch
' controls. The codes are written to the LN___1 … DN___6 columns of the row selected by calendar
' code, month name and year. The name, code and year come from Guardar_como_Nuevo_Calendario.
' After a commit the method refreshes the stored name and form1's calendar list; on any failure in
' the loop it rolls back, closes the connection and rethrows.
Imports String2Num
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Calendario_Laboral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. All input comes from controls: this form's
    ''' calendario box, datagrid1 and the op_ swatches, plus the three text boxes of
    ''' Guardar_como_Nuevo_Calendario. The only outputs are twelve database updates, the two refresh
    ''' calls at the end and the message boxes.
    ''' </summary>
    Public Sub guardar_nuevo()


        ' Guard before any database work. VB's = "" comparison is also true when Text is Nothing,
        ' so a missing name is caught too, but a name made only of spaces passes.
        If calendario.Text = "" Then
            ' The method returns right after this prompt without touching form1.dbCon, so no
            ' connection is opened and no transaction is left pending.
            MsgBox("Introduzca Nombre de Calendario")
            Exit Sub
        End If

        ' Closing first puts the shared connection in a known closed state, whatever earlier code
        ' left it in, before it is reopened. Calling Close on a MySqlConnection that is already
        ' closed has no effect.
        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If

        ' Open and BeginTransaction sit outside the Try. A connection or transaction failure here
        ' therefore goes straight to the caller, with no rollback attempt, no extra Close and no
        ' message.
        form1.dbCon.Open()
        ' Every UPDATE in the loop is enlisted in this one transaction, so the twelve months are
        ' committed together or, through the Catch, rolled back together.
        Dim transaccion As MySqlTransaction = form1.dbCon.BeginTransaction()
        ' The Try covers reading the grid as well as running the SQL, so a bad row or column index
        ' is handled exactly like a database error: rollback, close, rethrow.
        Try


        ' One pass per grid row. Row i is saved under the month name chosen for i further down,
        ' from 0 (ENERO) to 11 (DICIEMBRE), so datagrid1 must list the months in calendar order
        ' starting at its first row.
        For i = 0 To 11 Step 1

            ' Week 1, Monday to Sunday. Each of the 42 slot variables receives a two-character
            ' code and goes to the SQL column named by its weekday letter (L, M, X, J, V, S, D)
            ' and its week number.
            Dim lunes As String
            Dim martes As String
            Dim miercoles As String
            Dim jueves As String
            Dim viernes As String
            Dim sabado As String
            Dim domingo As String

            ' Week 2 slots, filled from columns 15 to 27 of the current row.
            Dim Lunes2 As String
            Dim martes2 As String
            Dim miercoles2 As String
            Dim jueves2 As String
            Dim viernes2 As String
            Dim sabado2 As String
            Dim domingo2 As String

            ' Week 3 slots, filled from columns 29 to 41.
            Dim Lunes3 As String
            Dim martes3 As String
            Dim miercoles3 As String
            Dim jueves3 As String
            Dim viernes3 As String
            Dim sabado3 As String
            Dim domingo3 As String

            ' Week 4 slots, filled from columns 43 to 55.
            Dim Lunes4 As String
            Dim martes4 As String
            Dim miercoles4 As String
            Dim jueves4 As String
            Dim viernes4 As String
            Dim sabado4 As String
            Dim domingo4 As String

            ' Week 5 slots, filled from columns 57 to 69.
            Dim Lunes5 As String
            Dim martes5 As String
            Dim miercoles5 As String
            Dim jueves5 As String
            Dim viernes5 As String
            Dim sabado5 As String
            Dim domingo5 As String

            ' Week 6 slots, filled from columns 71 to 83. domingo6 is the last cell read in each
            ' row.
            Dim Lunes6 As String
            Dim martes6 As String
            Dim miercoles6 As String
            Dim jueves6 As String
            Dim viernes6 As String
            Dim sabado6 As String
            Dim domingo6 As String

            ' Column cursor shared by all 42 blocks below. Each block must add exactly 2 before it
            ' reads; a block that skipped or doubled the step would shift every later slot onto
            ' the wrong column and the wrong SQL column.
            Dim temp As Integer


            ' The cursor starts on column 1, so column 0 and every even column are never read.
            ' Slot k, from 0 for this Monday up to 41 for domingo6, ends up on column 1 + 2k. This
            ' first slot is written to LN___1.
            temp = 1
            ' Tested against 28 swatches in a fixed order: ten digit swatches op_0 to op_9, then
            ' eighteen letter swatches op_a to op_r. The first equal BackColor wins, so if two
            ' swatches share a colour, the later one's code can never be produced.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                ' op_0 is checked first, so it wins every tie with any other swatch of the same
                ' colour.
                Lunes = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                Lunes = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                Lunes = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                Lunes = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                Lunes = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                Lunes = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                Lunes = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                Lunes = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                Lunes = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                Lunes = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                ' The letter codes come after the digits. A cell that reaches op_a has already
                ' failed all ten digit comparisons.
                Lunes = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                Lunes = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                Lunes = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                Lunes = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                Lunes = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                Lunes = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                Lunes = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                Lunes = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                Lunes = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                Lunes = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                Lunes = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                Lunes = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                Lunes = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                Lunes = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                Lunes = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                Lunes = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                Lunes = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                ' op_r is the last swatch checked. A cell that matches only op_r has its style
                ' read 28 times before its code is chosen.
                Lunes = "Hr"
            Else
                ' Fallback for a colour that matches no swatch: H followed by a space. It is still
                ' two characters long, so the quoted value in the UPDATE keeps the same width as a
                ' real code.
                Lunes = "H "
            End If


            ' From here on, each block advances the cursor by 2 before reading. This Tuesday is
            ' slot 1, column 1 + 2×1 = 3, and its code is written to MN___1.
            temp = temp + 2
            ' Only the cell's own Style is read, not its InheritedStyle. A background colour that
            ' reaches the cell only through its row, its column or the grid's DefaultCellStyle is
            ' not seen here, and the slot falls to the fallback code.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                martes = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                martes = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                martes = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                martes = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                martes = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                martes = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                martes = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                martes = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                martes = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                martes = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                martes = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                martes = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                martes = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                martes = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                martes = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                martes = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                martes = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                martes = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                martes = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                martes = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                martes = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                martes = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                martes = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                martes = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                martes = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                martes = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                martes = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                martes = "Hr"
            Else
                ' Every branch, this one included, assigns martes. VB keeps a loop-local
                ' variable's value from one pass to the next, but because of this Else the
                ' previous month's code can never carry over.
                martes = "H "
            End If


            ' Slot 2: 1 + 2×2 = column 5, written to XN___1, the Wednesday column of week 1.
            temp = temp + 2
            ' Colour equality in System.Drawing compares a colour's name and known-colour state as
            ' well as its ARGB value. A cell painted with a named colour does not equal a swatch
            ' whose BackColor holds the same ARGB built from numbers, and the reverse also holds.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                miercoles = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                miercoles = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                miercoles = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                miercoles = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                miercoles = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                miercoles = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                miercoles = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                miercoles = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                miercoles = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                miercoles = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                ' Ha is the first letter code. Letter codes are lower case and are written to the
                ' table with that exact case.
                miercoles = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                miercoles = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                miercoles = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                miercoles = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                miercoles = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                miercoles = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                miercoles = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                miercoles = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                miercoles = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                miercoles = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                miercoles = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                miercoles = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                miercoles = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                miercoles = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                miercoles = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                miercoles = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                miercoles = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                miercoles = "Hr"
            Else
                ' An unmatched cell still yields two characters, H and a space. The quoted value
                ' for XN___1 therefore has the same length whatever the cell holds.
                miercoles = "H "
            End If


            ' Slot 3: 1 + 2×3 = column 7, written to JN___1.
            temp = temp + 2
            ' If the cell has no style of its own, reading Style creates an empty one whose
            ' BackColor is Color.Empty. That equals no swatch unless a swatch itself reports
            ' Color.Empty, so an untouched cell is saved with the fallback code.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                jueves = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                jueves = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                jueves = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                jueves = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                jueves = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                jueves = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                jueves = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                jueves = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                jueves = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                jueves = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                jueves = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                jueves = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                jueves = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                jueves = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                jueves = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                jueves = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                jueves = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                jueves = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                jueves = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                jueves = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                jueves = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                jueves = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                jueves = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                jueves = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                jueves = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                jueves = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                jueves = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                jueves = "Hr"
            Else
                ' Fallback for a colour outside the swatch set. It is reached only after all 28
                ' comparisons have failed, so it is the slowest path through the block.
                jueves = "H "
            End If


            ' Slot 4: 1 + 2×4 = column 9, written to VN___1.
            temp = temp + 2
            ' The codes depend on the swatches' BackColor at the moment of saving. Recolouring an
            ' op_ control after cells were painted changes what those cells save as, or sends them
            ' to the fallback.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                viernes = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                viernes = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                viernes = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                viernes = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                viernes = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                viernes = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                viernes = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                viernes = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                viernes = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                viernes = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                viernes = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                viernes = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                viernes = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                viernes = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                viernes = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                viernes = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                viernes = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                viernes = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                viernes = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                viernes = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                viernes = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                viernes = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                viernes = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                viernes = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                viernes = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                viernes = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                viernes = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                viernes = "Hr"
            Else
                ' The fallback is written like any other code. Saving replaces whatever VN___1
                ' held for this month with H and a space.
                viernes = "H "
            End If


            ' Slot 5: 1 + 2×5 = column 11, written to SN___1.
            temp = temp + 2
            ' Only the background colour decides the code. The cell's Value and displayed text
            ' play no part, so a cell with text but no recognised colour still saves as the
            ' fallback.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                sabado = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                sabado = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                sabado = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                sabado = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                sabado = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                sabado = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                sabado = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                sabado = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                sabado = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                sabado = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                sabado = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                sabado = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                sabado = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                sabado = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                sabado = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                sabado = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                sabado = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                sabado = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                sabado = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                sabado = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                sabado = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                sabado = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                sabado = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                sabado = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                sabado = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                sabado = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                sabado = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                sabado = "Hr"
            Else
                ' Because this Else always assigns, the Saturday slot is never empty in the SQL
                ' text; the statement never contains an empty literal for it.
                sabado = "H "
            End If


            ' Slot 6: 1 + 2×6 = column 13, written to DN___1. This closes week 1; the next block
            ' starts week 2 at column 15.
            temp = temp + 2
            ' Selected cells are drawn with SelectionBackColor, but this test reads
            ' Style.BackColor. Selecting cells on screen therefore does not change the code that
            ' is saved.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                domingo = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                domingo = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                domingo = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                domingo = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                domingo = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                domingo = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                domingo = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                domingo = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                domingo = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                domingo = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                domingo = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                domingo = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                domingo = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                domingo = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                domingo = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                domingo = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                domingo = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                domingo = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                domingo = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                domingo = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                domingo = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                domingo = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                domingo = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                domingo = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                domingo = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                domingo = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                domingo = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                domingo = "Hr"
            Else
                ' Each code is H plus one second character: a digit 0–9, a letter a–r, or the
                ' space given here. That makes 29 possible values per slot.
                domingo = "H "
            End If


            ' Slot 7: 1 + 2×7 = column 15, written to LN___2, the Monday of week 2.
            temp = temp + 2
            ' The cell is fixed by row i and column temp alone. The same column in two different
            ' rows, which are two different months, can therefore save different codes.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                Lunes2 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                Lunes2 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                Lunes2 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                Lunes2 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                Lunes2 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                Lunes2 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                Lunes2 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                Lunes2 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                Lunes2 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                Lunes2 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                ' Letter matches like this one are written in lower case, so the SQL text carries
                ' 'Ha' exactly as produced here.
                Lunes2 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                Lunes2 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                Lunes2 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                Lunes2 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                Lunes2 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                Lunes2 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                Lunes2 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                Lunes2 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                Lunes2 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                Lunes2 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                Lunes2 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                Lunes2 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                Lunes2 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                Lunes2 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                Lunes2 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                Lunes2 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                Lunes2 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                Lunes2 = "Hr"
            Else
                ' A month whose row is entirely unpainted still writes a value for every slot:
                ' here, as in all 42 slots, that value is H and a space.
                Lunes2 = "H "
            End If


            ' Slot 8: 1 + 2×8 = column 17, written to MN___2.
            temp = temp + 2
            ' If datagrid1 has too few columns for this index, the lookup throws
            ' ArgumentOutOfRangeException. The Try catches it, rolls back any months already sent
            ' in this call and rethrows.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                martes2 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                martes2 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                martes2 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                martes2 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                martes2 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                martes2 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                martes2 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                martes2 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                martes2 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                martes2 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                martes2 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                martes2 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                martes2 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                martes2 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                martes2 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                martes2 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                martes2 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                martes2 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                martes2 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                martes2 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                martes2 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                martes2 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                martes2 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                martes2 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                martes2 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                martes2 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                martes2 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                martes2 = "Hr"
            Else
                ' An unpainted cell and a cell painted in an unknown colour cannot be told apart
                ' after saving: both become H and a space.
                martes2 = "H "
            End If


            ' Slot 9: 1 + 2×9 = column 19, written to XN___2.
            temp = temp + 2
            ' The same row-and-column lookup is repeated for every comparison, up to 28 times per
            ' cell. Nothing inside the chain writes to the grid, so every read sees the same
            ' colour.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                miercoles2 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                miercoles2 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                miercoles2 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                miercoles2 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                miercoles2 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                miercoles2 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                miercoles2 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                miercoles2 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                miercoles2 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                miercoles2 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                miercoles2 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                miercoles2 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                miercoles2 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                miercoles2 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                miercoles2 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                miercoles2 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                miercoles2 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                miercoles2 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                miercoles2 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                miercoles2 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                miercoles2 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                miercoles2 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                miercoles2 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                miercoles2 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                miercoles2 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                miercoles2 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                miercoles2 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                miercoles2 = "Hr"
            Else
                ' Because the fallback also assigns, miercoles2 has a value on every path before
                ' it is pasted into the UPDATE text.
                miercoles2 = "H "
            End If


            ' Slot 10: 1 + 2×10 = column 21, written to JN___2.
            temp = temp + 2
            ' As in every block, the first match wins: op_0 is checked before op_1 and so on.
            ' Every code is reachable only while each swatch keeps a distinct colour.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                jueves2 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                jueves2 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                jueves2 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                jueves2 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                jueves2 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                jueves2 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                jueves2 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                jueves2 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                jueves2 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                jueves2 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                ' Ha is reached only after op_0 through op_9 have all failed to match.
                jueves2 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                jueves2 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                jueves2 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                jueves2 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                jueves2 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                jueves2 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                jueves2 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                jueves2 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                jueves2 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                jueves2 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                jueves2 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                jueves2 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                jueves2 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                jueves2 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                jueves2 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                jueves2 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                jueves2 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                jueves2 = "Hr"
            Else
                ' Fallback again. Thursday of week 2 is stored as H and a space when its colour
                ' matches none of the 28 swatches.
                jueves2 = "H "
            End If


            ' Slot 11: 1 + 2×11 = column 23, written to VN___2.
            temp = temp + 2
            ' A swatch colour and a cell colour with equal ARGB values can still compare unequal
            ' when one is a named colour and the other is not. Such a cell lands in the fallback.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                viernes2 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                viernes2 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                viernes2 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                viernes2 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                viernes2 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                viernes2 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                viernes2 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                viernes2 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                viernes2 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                viernes2 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                viernes2 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                viernes2 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                viernes2 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                viernes2 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                viernes2 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                viernes2 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                viernes2 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                viernes2 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                viernes2 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                viernes2 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                viernes2 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                viernes2 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                viernes2 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                viernes2 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                viernes2 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                viernes2 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                viernes2 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                viernes2 = "Hr"
            Else
                ' The fallback is the only non-swatch value this block produces, so VN___2 always
                ' receives one of 29 two-character strings.
                viernes2 = "H "
            End If


            ' Slot 12: 1 + 2×12 = column 25, written to SN___2.
            temp = temp + 2
            ' Only this cell's own Style.BackColor counts. Colours applied through the row's or
            ' column's DefaultCellStyle leave this property untouched and are ignored.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                sabado2 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                sabado2 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                sabado2 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                sabado2 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                sabado2 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                sabado2 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                sabado2 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                sabado2 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                sabado2 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                sabado2 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                sabado2 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                sabado2 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                sabado2 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                sabado2 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                sabado2 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                sabado2 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                sabado2 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                sabado2 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                sabado2 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                sabado2 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                sabado2 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                sabado2 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                sabado2 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                sabado2 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                sabado2 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                sabado2 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                sabado2 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                sabado2 = "Hr"
            Else
                ' Written even when the stored value was something else. Saving always overwrites
                ' SN___2 for this month, calendar code and year.
                sabado2 = "H "
            End If


            ' Slot 13: 1 + 2×13 = column 27, written to DN___2. This is the last slot of week 2.
            temp = temp + 2
            ' For a cell that never had a style, this read creates one with BackColor Color.Empty,
            ' so the cell matches none of the swatches unless one reports Color.Empty.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                domingo2 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                domingo2 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                domingo2 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                domingo2 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                domingo2 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                domingo2 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                domingo2 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                domingo2 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                domingo2 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                domingo2 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                domingo2 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                domingo2 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                domingo2 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                domingo2 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                domingo2 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                domingo2 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                domingo2 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                domingo2 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                domingo2 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                domingo2 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                domingo2 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                domingo2 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                domingo2 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                domingo2 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                domingo2 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                domingo2 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                domingo2 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                domingo2 = "Hr"
            Else
                ' Reached after 28 failed comparisons. The result still has the H prefix, so every
                ' stored slot starts with H.
                domingo2 = "H "
            End If


            ' Slot 14: 1 + 2×14 = column 29, written to LN___3, the Monday of week 3.
            temp = temp + 2
            ' The swatch colours are read now, not when the cell was painted. Changing an op_
            ' swatch's BackColor between painting and saving changes the result.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                Lunes3 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                Lunes3 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                Lunes3 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                Lunes3 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                Lunes3 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                Lunes3 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                Lunes3 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                Lunes3 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                Lunes3 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                Lunes3 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                ' Ha here, as in every block, means the cell's colour equals op_a's current
                ' BackColor and none of the digit swatches'.
                Lunes3 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                Lunes3 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                Lunes3 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                Lunes3 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                Lunes3 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                Lunes3 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                Lunes3 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                Lunes3 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                Lunes3 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                Lunes3 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                Lunes3 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                Lunes3 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                Lunes3 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                Lunes3 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                Lunes3 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                Lunes3 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                Lunes3 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                Lunes3 = "Hr"
            Else
                ' Assigning the fallback here keeps Lunes3 from holding the previous month's
                ' value, which VB would otherwise preserve for a variable declared inside the
                ' loop.
                Lunes3 = "H "
            End If


            ' Slot 15: 1 + 2×15 = column 31, written to MN___3.
            temp = temp + 2
            ' Nothing about the cell's content is consulted, only its background colour, so typed
            ' values in these columns are not saved by this method.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                martes3 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                martes3 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                martes3 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                martes3 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                martes3 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                martes3 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                martes3 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                martes3 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                martes3 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                martes3 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                martes3 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                martes3 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                martes3 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                martes3 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                martes3 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                martes3 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                martes3 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                martes3 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                martes3 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                martes3 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                martes3 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                martes3 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                martes3 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                martes3 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                martes3 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                martes3 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                martes3 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                martes3 = "Hr"
            Else
                ' Unknown or unset colours give H and a space, the same two-character width as H0
                ' to Hr.
                martes3 = "H "
            End If


            ' Slot 16: 1 + 2×16 = column 33, written to XN___3.
            temp = temp + 2
            ' Selection highlighting uses a separate SelectionBackColor, so a highlighted cell
            ' saves according to its own BackColor.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                miercoles3 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                miercoles3 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                miercoles3 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                miercoles3 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                miercoles3 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                miercoles3 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                miercoles3 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                miercoles3 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                miercoles3 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                miercoles3 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                miercoles3 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                miercoles3 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                miercoles3 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                miercoles3 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                miercoles3 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                miercoles3 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                miercoles3 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                miercoles3 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                miercoles3 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                miercoles3 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                miercoles3 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                miercoles3 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                miercoles3 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                miercoles3 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                miercoles3 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                miercoles3 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                miercoles3 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                miercoles3 = "Hr"
            Else
                ' Fallback: the space after H is placed inside the quotes of the UPDATE, giving
                ' XN___3 = 'H '.
                miercoles3 = "H "
            End If


            ' Slot 17: 1 + 2×17 = column 35, written to JN___3.
            temp = temp + 2
            ' Row i changes with the month and temp with the slot, so each of the 12 × 42 = 504
            ' cells read in one save is looked at exactly once per comparison chain.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                jueves3 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                jueves3 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                jueves3 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                jueves3 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                jueves3 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                jueves3 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                jueves3 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                jueves3 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                jueves3 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                jueves3 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                jueves3 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                jueves3 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                jueves3 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                jueves3 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                jueves3 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                jueves3 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                jueves3 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                jueves3 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                jueves3 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                jueves3 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                jueves3 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                jueves3 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                jueves3 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                jueves3 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                jueves3 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                jueves3 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                jueves3 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                jueves3 = "Hr"
            Else
                ' When nothing matches, jueves3 becomes the fallback, so the variable is assigned
                ' on every path through the block.
                jueves3 = "H "
            End If


            ' Slot 18: 1 + 2×18 = column 37, written to VN___3.
            temp = temp + 2
            ' If datagrid1 has fewer than twelve rows, Rows(i) fails for the first missing month;
            ' the Catch then rolls back the months already updated in this call.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                viernes3 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                viernes3 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                viernes3 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                viernes3 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                viernes3 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                viernes3 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                viernes3 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                viernes3 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                viernes3 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                viernes3 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                viernes3 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                viernes3 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                viernes3 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                viernes3 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                viernes3 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                viernes3 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                viernes3 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                viernes3 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                viernes3 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                viernes3 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                viernes3 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                viernes3 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                viernes3 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                viernes3 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                viernes3 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                viernes3 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                viernes3 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                viernes3 = "Hr"
            Else
                ' Overwrites VN___3 even when the grid simply has no colour here, so a save never
                ' leaves a slot's old value in place.
                viernes3 = "H "
            End If


            ' Slot 19: 1 + 2×19 = column 39, written to SN___3.
            temp = temp + 2
            ' Each comparison fetches the cell and its style again. For a cell that matches op_r,
            ' the same style object is read 28 times.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                sabado3 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                sabado3 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                sabado3 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                sabado3 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                sabado3 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                sabado3 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                sabado3 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                sabado3 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                sabado3 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                sabado3 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                sabado3 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                sabado3 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                sabado3 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                sabado3 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                sabado3 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                sabado3 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                ' Hg, like the other letter codes, is a single lower-case letter after H and is
                ' stored without change.
                sabado3 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                sabado3 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                sabado3 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                sabado3 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                sabado3 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                sabado3 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                sabado3 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                sabado3 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                sabado3 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                sabado3 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                sabado3 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                sabado3 = "Hr"
            Else
                ' The Saturday slot of week 3 falls back to H and a space when no swatch colour is
                ' equal.
                sabado3 = "H "
            End If


            ' Slot 20: 1 + 2×20 = column 41, written to DN___3. This is the last slot of week 3.
            temp = temp + 2
            ' Order matters: the digit swatches are checked before the letters and the first equal
            ' colour stops the chain, so a colour shared by op_3 and op_k always saves as H3.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                domingo3 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                domingo3 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                domingo3 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                domingo3 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                domingo3 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                domingo3 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                domingo3 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                domingo3 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                domingo3 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                domingo3 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                domingo3 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                domingo3 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                domingo3 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                domingo3 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                domingo3 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                domingo3 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                domingo3 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                domingo3 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                domingo3 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                domingo3 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                domingo3 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                domingo3 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                domingo3 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                domingo3 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                domingo3 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                domingo3 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                domingo3 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                domingo3 = "Hr"
            Else
                ' Fallback. domingo3 is set on every path, so the UPDATE never uses a value left
                ' over from the previous row.
                domingo3 = "H "
            End If


            ' Slot 21: 1 + 2×21 = column 43, written to LN___4, the Monday of week 4.
            temp = temp + 2
            ' A named colour and an unnamed colour with the same ARGB value compare unequal here,
            ' so swatches and painted cells must use colours built the same way to match.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                Lunes4 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                Lunes4 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                Lunes4 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                Lunes4 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                Lunes4 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                Lunes4 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                Lunes4 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                Lunes4 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                Lunes4 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                Lunes4 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                ' Reaching Ha means all ten digit swatches failed first. The letters a to r give
                ' eighteen codes after the ten digits.
                Lunes4 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                Lunes4 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                Lunes4 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                Lunes4 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                Lunes4 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                Lunes4 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                Lunes4 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                Lunes4 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                Lunes4 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                Lunes4 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                Lunes4 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                Lunes4 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                Lunes4 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                Lunes4 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                Lunes4 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                Lunes4 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                Lunes4 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                Lunes4 = "Hr"
            Else
                ' If Lunes4 matches nothing, H and a space is saved for the Monday of week 4.
                Lunes4 = "H "
            End If


            ' Slot 22: 1 + 2×22 = column 45, written to MN___4.
            temp = temp + 2
            ' A colour set only through InheritedStyle, such as the grid's DefaultCellStyle, is
            ' invisible to this test, which reads the cell's own Style.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                martes4 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                martes4 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                martes4 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                martes4 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                martes4 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                martes4 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                martes4 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                martes4 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                martes4 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                martes4 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                martes4 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                martes4 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                martes4 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                martes4 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                martes4 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                martes4 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                martes4 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                martes4 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                martes4 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                martes4 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                martes4 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                martes4 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                martes4 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                martes4 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                martes4 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                martes4 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                martes4 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                martes4 = "Hr"
            Else
                ' The fallback has the same two-character form as the matched codes, so the quoted
                ' literal for MN___4 never changes length.
                martes4 = "H "
            End If


            ' Slot 23: 1 + 2×23 = column 47, written to XN___4.
            temp = temp + 2
            ' Reading Style on a cell without one creates a blank style. Its Color.Empty BackColor
            ' equals no swatch, so a never-painted cell gives the fallback.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                miercoles4 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                miercoles4 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                miercoles4 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                miercoles4 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                miercoles4 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                miercoles4 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                miercoles4 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                miercoles4 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                miercoles4 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                miercoles4 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                miercoles4 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                miercoles4 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                miercoles4 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                miercoles4 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                miercoles4 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                miercoles4 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                miercoles4 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                miercoles4 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                miercoles4 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                miercoles4 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                miercoles4 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                miercoles4 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                miercoles4 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                miercoles4 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                miercoles4 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                miercoles4 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                miercoles4 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                miercoles4 = "Hr"
            Else
                ' The fallback is stored exactly like a swatch code, replacing the previous XN___4
                ' value for this month.
                miercoles4 = "H "
            End If


            ' Slot 24: 1 + 2×24 = column 49, written to JN___4.
            temp = temp + 2
            ' The current BackColor of each op_ swatch decides the code, so changing a swatch's
            ' colour before saving remaps every cell painted with the old colour.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                jueves4 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                jueves4 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                jueves4 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                jueves4 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                jueves4 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                jueves4 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                jueves4 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                jueves4 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                jueves4 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                jueves4 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                jueves4 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                jueves4 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                jueves4 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                jueves4 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                ' He is produced only when no digit swatch and none of op_a to op_d has the cell's
                ' colour.
                jueves4 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                jueves4 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                jueves4 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                jueves4 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                jueves4 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                jueves4 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                jueves4 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                jueves4 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                jueves4 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                jueves4 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                jueves4 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                jueves4 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                jueves4 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                jueves4 = "Hr"
            Else
                ' No match among the 28 swatches: jueves4 becomes H and a space.
                jueves4 = "H "
            End If


            ' Slot 25: 1 + 2×25 = column 51, written to VN___4.
            temp = temp + 2
            ' Values typed into column 51 are never read; only the style colour of the cell feeds
            ' the saved code.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                viernes4 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                viernes4 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                viernes4 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                viernes4 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                viernes4 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                viernes4 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                viernes4 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                viernes4 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                viernes4 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                viernes4 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                viernes4 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                viernes4 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                viernes4 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                viernes4 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                viernes4 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                viernes4 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                viernes4 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                viernes4 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                viernes4 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                viernes4 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                viernes4 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                viernes4 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                viernes4 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                viernes4 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                viernes4 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                viernes4 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                viernes4 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                viernes4 = "Hr"
            Else
                ' As in every block, the Else guarantees an assignment, so viernes4 is never left
                ' from the previous month.
                viernes4 = "H "
            End If


            ' Slot 26: 1 + 2×26 = column 53, written to SN___4.
            temp = temp + 2
            ' Highlighting a cell by selecting it does not change Style.BackColor, so the saved
            ' code does not depend on what is selected when the save runs.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                sabado4 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                sabado4 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                sabado4 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                sabado4 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                sabado4 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                sabado4 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                sabado4 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                sabado4 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                sabado4 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                sabado4 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                sabado4 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                sabado4 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                sabado4 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                sabado4 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                sabado4 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                sabado4 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                sabado4 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                sabado4 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                sabado4 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                sabado4 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                sabado4 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                sabado4 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                sabado4 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                sabado4 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                sabado4 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                sabado4 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                sabado4 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                sabado4 = "Hr"
            Else
                ' Fallback: H and a space go to SN___4 when the cell's colour equals no swatch.
                sabado4 = "H "
            End If


            ' Slot 27: 1 + 2×27 = column 55, written to DN___4. This is the last slot of week 4.
            temp = temp + 2
            ' The cell address depends only on i and temp, so this reads row i's column 55 for the
            ' month being saved and no other row.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                domingo4 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                domingo4 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                domingo4 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                domingo4 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                domingo4 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                domingo4 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                domingo4 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                domingo4 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                domingo4 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                domingo4 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                domingo4 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                domingo4 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                domingo4 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                domingo4 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                domingo4 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                domingo4 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                domingo4 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                domingo4 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                domingo4 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                domingo4 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                domingo4 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                domingo4 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                domingo4 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                domingo4 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                domingo4 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                domingo4 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                domingo4 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                domingo4 = "Hr"
            Else
                ' An unrecognised colour on the Sunday of week 4 gives the same fallback as every
                ' other slot.
                domingo4 = "H "
            End If


            ' Slot 28: 1 + 2×28 = column 57, written to LN___5, the Monday of week 5.
            temp = temp + 2
            ' If datagrid1 has fewer rows or columns than this index needs, an
            ' ArgumentOutOfRangeException is raised inside the Try and every month already sent in
            ' this call is rolled back.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                Lunes5 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                Lunes5 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                Lunes5 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                Lunes5 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                Lunes5 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                Lunes5 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                Lunes5 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                Lunes5 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                Lunes5 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                Lunes5 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                ' Ha is written when op_a holds the cell's colour and no digit swatch does.
                Lunes5 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                Lunes5 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                Lunes5 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                Lunes5 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                Lunes5 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                Lunes5 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                Lunes5 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                Lunes5 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                Lunes5 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                Lunes5 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                Lunes5 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                Lunes5 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                Lunes5 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                Lunes5 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                Lunes5 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                Lunes5 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                Lunes5 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                Lunes5 = "Hr"
            Else
                ' Fallback keeps the week-5 Monday value two characters long: H and a space.
                Lunes5 = "H "
            End If


            ' Slot 29: 1 + 2×29 = column 59, written to MN___5.
            temp = temp + 2
            ' The chain repeats the grid lookup for each test. The colour cannot change between
            ' tests because no branch touches the grid.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                martes5 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                martes5 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                martes5 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                martes5 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                martes5 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                martes5 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                martes5 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                martes5 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                martes5 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                martes5 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                martes5 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                martes5 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                martes5 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                martes5 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                martes5 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                martes5 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                martes5 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                martes5 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                martes5 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                martes5 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                martes5 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                martes5 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                martes5 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                martes5 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                martes5 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                martes5 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                martes5 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                martes5 = "Hr"
            Else
                ' Unpainted and unknown colours both end here, so after saving they cannot be told
                ' apart in MN___5.
                martes5 = "H "
            End If


            ' Slot 30: 1 + 2×30 = column 61, written to XN___5.
            temp = temp + 2
            ' First equal swatch wins, checked from op_0 through op_r. A later swatch that repeats
            ' an earlier colour never produces its own code.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                miercoles5 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                miercoles5 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                miercoles5 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                miercoles5 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                miercoles5 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                miercoles5 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                miercoles5 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                miercoles5 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                miercoles5 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                miercoles5 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                miercoles5 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                miercoles5 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                miercoles5 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                miercoles5 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                miercoles5 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                miercoles5 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                miercoles5 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                miercoles5 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                miercoles5 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                miercoles5 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                miercoles5 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                miercoles5 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                miercoles5 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                miercoles5 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                miercoles5 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                miercoles5 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                miercoles5 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                miercoles5 = "Hr"
            Else
                ' Assignment in the Else is what guarantees miercoles5 is set before the UPDATE
                ' string is built.
                miercoles5 = "H "
            End If


            ' Slot 31: 1 + 2×31 = column 63, written to JN___5.
            temp = temp + 2
            ' Colour equality includes the colour's name and known-colour state, not just ARGB.
            ' Mixing named and numeric colours between cells and swatches sends cells to the
            ' fallback.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                jueves5 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                jueves5 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                jueves5 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                jueves5 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                jueves5 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                jueves5 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                jueves5 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                jueves5 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                jueves5 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                jueves5 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                jueves5 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                jueves5 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                jueves5 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                jueves5 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                jueves5 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                jueves5 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                jueves5 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                jueves5 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                jueves5 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                jueves5 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                jueves5 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                jueves5 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                jueves5 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                jueves5 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                jueves5 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                jueves5 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                jueves5 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                jueves5 = "Hr"
            Else
                ' Fallback: JN___5 receives H and a space.
                jueves5 = "H "
            End If


            ' Slot 32: 1 + 2×32 = column 65, written to VN___5.
            temp = temp + 2
            ' Only the cell's own Style is checked. Colours that reach the cell through a row,
            ' column or grid default style are not picked up.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                viernes5 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                viernes5 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                viernes5 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                viernes5 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                viernes5 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                viernes5 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                viernes5 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                viernes5 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                viernes5 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                viernes5 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                ' Letter code for op_a, written in lower case as produced.
                viernes5 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                viernes5 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                viernes5 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                viernes5 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                viernes5 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                viernes5 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                viernes5 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                viernes5 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                viernes5 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                viernes5 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                viernes5 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                viernes5 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                viernes5 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                viernes5 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                viernes5 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                viernes5 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                viernes5 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                viernes5 = "Hr"
            Else
                ' The fallback overwrites VN___5 for this month, whatever value it held before.
                viernes5 = "H "
            End If


            ' Slot 33: 1 + 2×33 = column 67, written to SN___5.
            temp = temp + 2
            ' An unstyled cell gets a blank style on this read, with BackColor Color.Empty, which
            ' matches no swatch that reports a real colour.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                sabado5 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                sabado5 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                sabado5 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                sabado5 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                sabado5 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                sabado5 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                sabado5 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                sabado5 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                sabado5 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                sabado5 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                sabado5 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                sabado5 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                sabado5 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                sabado5 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                sabado5 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                sabado5 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                sabado5 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                sabado5 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                sabado5 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                sabado5 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                sabado5 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                sabado5 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                sabado5 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                sabado5 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                sabado5 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                sabado5 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                sabado5 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                sabado5 = "Hr"
            Else
                ' Every path assigns sabado5; this Else covers all colours outside the 28
                ' swatches.
                sabado5 = "H "
            End If


            ' Slot 34: 1 + 2×34 = column 69, written to DN___5. This is the last slot of week 5.
            temp = temp + 2
            ' The comparison uses the swatches' BackColor at the moment of saving, so the saved
            ' code follows any recolouring of the op_ controls.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                domingo5 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                domingo5 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                domingo5 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                domingo5 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                domingo5 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                domingo5 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                domingo5 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                domingo5 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                domingo5 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                domingo5 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                domingo5 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                domingo5 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                domingo5 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                domingo5 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                domingo5 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                domingo5 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                domingo5 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                domingo5 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                domingo5 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                domingo5 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                domingo5 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                domingo5 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                domingo5 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                domingo5 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                domingo5 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                domingo5 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                domingo5 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                domingo5 = "Hr"
            Else
                ' Fallback value for the Sunday of week 5 when no swatch colour is equal.
                domingo5 = "H "
            End If


            ' Slot 35: 1 + 2×35 = column 71, written to LN___6, the Monday of week 6.
            temp = temp + 2
            ' The cell's text or value in column 71 is not read; only its background colour
            ' matters for LN___6.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                Lunes6 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                Lunes6 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                Lunes6 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                Lunes6 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                Lunes6 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                Lunes6 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                Lunes6 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                Lunes6 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                Lunes6 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                Lunes6 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                Lunes6 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                Lunes6 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                Lunes6 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                Lunes6 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                Lunes6 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                Lunes6 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                Lunes6 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                Lunes6 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                Lunes6 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                Lunes6 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                Lunes6 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                Lunes6 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                Lunes6 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                Lunes6 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                Lunes6 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                Lunes6 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                Lunes6 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                ' op_r is the eighteenth and last letter swatch, and the 28th comparison in the
                ' chain.
                Lunes6 = "Hr"
            Else
                ' Fallback: H and a space, the same width as the 28 swatch codes.
                Lunes6 = "H "
            End If


            ' Slot 36: 1 + 2×36 = column 73, written to MN___6.
            temp = temp + 2
            ' A selected cell still reports its own Style.BackColor here; selection colouring is
            ' held in SelectionBackColor and is not compared.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                martes6 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                martes6 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                martes6 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                martes6 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                martes6 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                martes6 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                martes6 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                martes6 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                martes6 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                martes6 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                martes6 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                martes6 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                martes6 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                martes6 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                martes6 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                martes6 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                martes6 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                martes6 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                martes6 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                martes6 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                martes6 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                martes6 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                martes6 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                martes6 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                martes6 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                martes6 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                martes6 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                martes6 = "Hr"
            Else
                ' martes6 is assigned on every path; this Else covers every colour none of the
                ' swatches has.
                martes6 = "H "
            End If


            ' Slot 37: 1 + 2×37 = column 75, written to XN___6.
            temp = temp + 2
            ' Column 75 of row i only: each month row saves its own week-6 Wednesday independently
            ' of the other rows.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                miercoles6 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                miercoles6 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                miercoles6 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                miercoles6 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                miercoles6 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                miercoles6 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                miercoles6 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                miercoles6 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                miercoles6 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                miercoles6 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                miercoles6 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                miercoles6 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                miercoles6 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                miercoles6 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                miercoles6 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                miercoles6 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                miercoles6 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                miercoles6 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                miercoles6 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                miercoles6 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                miercoles6 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                miercoles6 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                miercoles6 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                miercoles6 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                miercoles6 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                miercoles6 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                miercoles6 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                miercoles6 = "Hr"
            Else
                ' Unknown colour in week 6: XN___6 receives H and a space.
                miercoles6 = "H "
            End If


            ' Slot 38: 1 + 2×38 = column 77, written to JN___6.
            temp = temp + 2
            ' A grid with fewer than 78 columns fails on this read with
            ' ArgumentOutOfRangeException, which the Catch turns into a rollback and a rethrow.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                jueves6 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                jueves6 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                jueves6 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                jueves6 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                jueves6 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                jueves6 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                jueves6 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                jueves6 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                jueves6 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                jueves6 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                jueves6 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                jueves6 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                jueves6 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                jueves6 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                jueves6 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                jueves6 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                jueves6 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                jueves6 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                jueves6 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                jueves6 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                jueves6 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                jueves6 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                jueves6 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                jueves6 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                jueves6 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                jueves6 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                jueves6 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                jueves6 = "Hr"
            Else
                ' The fallback replaces any previous JN___6 value for this month.
                jueves6 = "H "
            End If


            ' Slot 39: 1 + 2×39 = column 79, written to VN___6.
            temp = temp + 2
            ' Up to 28 repeated reads of the same cell style happen here, as in every block. The
            ' cost grows with how late in the chain the matching swatch sits.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                viernes6 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                viernes6 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                viernes6 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                viernes6 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                viernes6 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                viernes6 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                viernes6 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                viernes6 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                viernes6 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                viernes6 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                viernes6 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                viernes6 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                viernes6 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                viernes6 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                viernes6 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                viernes6 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                viernes6 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                viernes6 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                viernes6 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                viernes6 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                viernes6 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                viernes6 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                viernes6 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                viernes6 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                viernes6 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                viernes6 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                viernes6 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                viernes6 = "Hr"
            Else
                ' Fallback for the Friday of week 6 when no swatch colour is equal.
                viernes6 = "H "
            End If


            ' Slot 40: 1 + 2×40 = column 81, written to SN___6.
            temp = temp + 2
            ' If two swatches share a colour, the one earlier in this op_0 … op_r order decides
            ' the code, as in every block.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                sabado6 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                sabado6 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                sabado6 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                sabado6 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                sabado6 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                sabado6 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                sabado6 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                sabado6 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                sabado6 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                sabado6 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                sabado6 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                sabado6 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                sabado6 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                sabado6 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                sabado6 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                sabado6 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                sabado6 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                sabado6 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                sabado6 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                sabado6 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                sabado6 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                sabado6 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                sabado6 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                sabado6 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                sabado6 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                sabado6 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                sabado6 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                sabado6 = "Hr"
            Else
                ' sabado6 is assigned on every path, so it never carries the previous month's
                ' value.
                sabado6 = "H "
            End If


            ' Slot 41: 1 + 2×41 = column 83, written to DN___6. This is the last cell read in the
            ' row, so datagrid1 needs at least 84 columns.
            temp = temp + 2
            ' Same colour test as the other 41 blocks: own Style.BackColor against the 28 swatches
            ' in order, first equal one wins.
            If datagrid1.Rows(i).Cells(temp).Style.BackColor = op_0.BackColor Then
                domingo6 = "H0"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_1.BackColor Then
                domingo6 = "H1"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_2.BackColor Then
                domingo6 = "H2"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_3.BackColor Then
                domingo6 = "H3"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_4.BackColor Then
                domingo6 = "H4"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_5.BackColor Then
                domingo6 = "H5"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_6.BackColor Then
                domingo6 = "H6"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_7.BackColor Then
                domingo6 = "H7"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_8.BackColor Then
                domingo6 = "H8"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_9.BackColor Then
                domingo6 = "H9"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_a.BackColor Then
                domingo6 = "Ha"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_b.BackColor Then
                domingo6 = "Hb"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_c.BackColor Then
                domingo6 = "Hc"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_d.BackColor Then
                domingo6 = "Hd"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_e.BackColor Then
                domingo6 = "He"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_f.BackColor Then
                domingo6 = "Hf"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_g.BackColor Then
                domingo6 = "Hg"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_h.BackColor Then
                domingo6 = "Hh"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_i.BackColor Then
                domingo6 = "Hi"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_j.BackColor Then
                domingo6 = "Hj"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_k.BackColor Then
                domingo6 = "Hk"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_l.BackColor Then
                domingo6 = "Hl"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_m.BackColor Then
                domingo6 = "Hm"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_n.BackColor Then
                domingo6 = "Hn"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_o.BackColor Then
                domingo6 = "Ho"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_p.BackColor Then
                domingo6 = "Hp"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_q.BackColor Then
                domingo6 = "Hq"
            ElseIf datagrid1.Rows(i).Cells(temp).Style.BackColor = op_r.BackColor Then
                ' Hr, the last code in the chain, is produced only when op_r is the first swatch
                ' with the cell's colour.
                domingo6 = "Hr"
            Else
                ' Final fallback of the row; after this all 42 slot variables for month i hold a
                ' two-character code.
                domingo6 = "H "
            End If

            ' Declared inside the loop and set by the Select below for every i from 0 to 11.
            Dim mes As String

            ' Maps the row index to the upper-case Spanish month name used in the MES column. The
            ' name is pasted into the SQL as a literal, so it must match the stored text exactly.
            Select Case i
                ' Row 0 is January; the mapping assumes the grid lists the months from its first
                ' row in calendar order.
                Case 0
                    mes = "ENERO"
                Case 1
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
                    mes = "SEPTIEMBRE"
                Case 9
                    mes = "OCTUBRE"
                Case 10
                    mes = "NOVIEMBRE"
                Case 11
                    ' Row 11 is the last row saved; any rows below it in datagrid1 are never read
                    ' by this method.
                    mes = "DICIEMBRE"
            End Select

            ' Builds one UPDATE per month. The 42 codes are pasted in as quoted literals in
            ' week-then-day order, while name, code and year go in as parameters. Example: for i =
            ' 3, with column 1 matching op_2 and column 83 matching no swatch, the text contains
            ' LN___1 = 'H2', DN___6 = 'H ' and MES ='ABRIL'. Being an UPDATE, it changes only rows
            ' that already exist for this code, month and year.
            Dim volcar_bd As String = "update calendario set NOMBRE_CALENDARIO=@nombre_calendario" _
                                        & ",LN___1 = '" & Lunes _
                                        & "',MN___1 = '" & martes _
                                        & "',XN___1 = '" & miercoles _
                                        & "',JN___1 = '" & jueves _
                                        & "',VN___1 = '" & viernes _
                                        & "',SN___1 = '" & sabado _
                                        & "',DN___1 = '" & domingo _
                                        & "',LN___2 = '" & Lunes2 _
                                        & "',MN___2 = '" & martes2 _
                                        & "',XN___2 = '" & miercoles2 _
                                        & "',JN___2 = '" & jueves2 _
                                        & "',VN___2 = '" & viernes2 _
                                        & "',SN___2 = '" & sabado2 _
                                        & "',DN___2 = '" & domingo2 _
                                        & "',LN___3 = '" & Lunes3 _
                                        & "',MN___3 = '" & martes3 _
                                        & "',XN___3 = '" & miercoles3 _
                                        & "',JN___3 = '" & jueves3 _
                                        & "',VN___3 = '" & viernes3 _
                                        & "',SN___3 = '" & sabado3 _
                                        & "',DN___3 = '" & domingo3 _
                                        & "',LN___4 = '" & Lunes4 _
                                        & "',MN___4 = '" & martes4 _
                                        & "',XN___4 = '" & miercoles4 _
                                        & "',JN___4 = '" & jueves4 _
                                        & "',VN___4 = '" & viernes4 _
                                        & "',SN___4 = '" & sabado4 _
                                        & "',DN___4 = '" & domingo4 _
                                        & "',LN___5 = '" & Lunes5 _
                                        & "',MN___5 = '" & martes5 _
                                        & "',XN___5 = '" & miercoles5 _
                                        & "',JN___5 = '" & jueves5 _
                                        & "',VN___5 = '" & viernes5 _
                                        & "',SN___5 = '" & sabado5 _
                                        & "',DN___5 = '" & domingo5 _
                                        & "',LN___6 = '" & Lunes6 _
                                        & "',MN___6 = '" & martes6 _
                                        & "',XN___6 = '" & miercoles6 _
                                        & "',JN___6 = '" & jueves6 _
                                        & "',VN___6 = '" & viernes6 _
                                        & "',SN___6 = '" & sabado6 _
                                        & "',DN___6 = '" & domingo6 _
                                        & "' where (CODIGO_CALENDARIO = @codigo_calendario) AND (MES ='" & mes & "') AND (ANO = @ano_calendario);"
            ' A new command for each month keeps its parameter collection at exactly three
            ' entries. Reusing one command and calling AddWithValue again would add the same names
            ' a second time.
            Dim MyCommand As New MySqlCommand

            ' The SQL text differs from month to month only in the 42 codes and the MES literal.
            MyCommand.CommandText = volcar_bd
            ' The name written to NOMBRE_CALENDARIO comes from
            ' Guardar_como_Nuevo_Calendario.calendario, not from this form's calendario box that
            ' the empty-name check tested.
            MyCommand.Parameters.AddWithValue("@nombre_calendario", Guardar_como_Nuevo_Calendario.calendario.Text)
            ' The calendar code, together with month and year, selects the row to change. Nothing
            ' in the loop alters it, so all twelve updates target the same code.
            MyCommand.Parameters.AddWithValue("@codigo_calendario", Guardar_como_Nuevo_Calendario.cod_calendario.Text)
            ' The year is passed as the box's text, so the parameter's type is inferred from a
            ' string value.
            MyCommand.Parameters.AddWithValue("@ano_calendario", Guardar_como_Nuevo_Calendario.año_Calendario.Text)

            ' CommandType.Text makes the driver run the string as SQL rather than treat it as a
            ' stored procedure name.
            MyCommand.CommandType = CommandType.Text
            ' Uses the shared connection opened before the loop; it stays open for all twelve
            ' passes.
            MyCommand.Connection = form1.dbCon
            ' Enlisting each command in transaccion is what lets the later Rollback undo the
            ' months already written in this call.
            MyCommand.Transaction = transaccion
            ' The returned row count is not read, so a month with no matching row is passed over
            ' without notice. An exception here rolls back the earlier months, since one
            ' transaction wraps the loop, closes the connection and skips the refresh and the
            ' message below.
            MyCommand.ExecuteNonQuery()

        Next

        ' Reached only after all twelve updates ran without an exception; every month's change
        ' becomes permanent here in one commit.
        transaccion.Commit()
        ' Closed on success before the refresh calls below, so they run with this method's
        ' connection already closed.
        form1.dbCon.Close()
        Catch
            ' The inner Try lets the connection be closed even if the rollback itself fails.
            Try
                ' Undoes every month sent so far in this call, from row 0 up to the one that
                ' failed.
                transaccion.Rollback()
            Finally
                ' Runs whether or not Rollback throws. If Rollback does throw, that exception
                ' leaves the method and the Throw below is not reached.
                form1.dbCon.Close()
            End Try
            ' Throw with no operand rethrows the caught exception with its original stack trace,
            ' so the caller sees the real grid or database error.
            Throw
        End Try
        ' Runs only after a successful commit, because the Catch always rethrows. It gets this
        ' form's calendario.Text and runs outside the transaction, so its outcome cannot undo the
        ' saved months.
        actualizar_nombre_calendario(calendario.Text)
        ' Refreshes form1's calendar list after the save so it reflects the committed data.
        form1.llenar_listado_calendarios()
        ' Shown only when the commit and both refresh calls have finished without an exception.
        MsgBox("Cambios Guardados")

    End Sub

End Class
