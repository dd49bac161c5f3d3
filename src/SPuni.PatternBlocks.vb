' Copies selected colour bytes from the flat pixel buffer MatrixB into the output buffer AusgabeB,
' following a fixed walk over neighbouring cells for each pattern block. The nine routines share a
' cursor: the 1-based row ZePos, the 1-based column SpPos, and the output index APos. Each routine
' reads the cell under the cursor, moves the cursor one step at a time and appends the chosen
' channel bytes at APos. Every routine appends exactly 16 bytes and leaves ZePos and SpPos as it
' found them, so the caller positions the cursor before each call while APos carries over from one
' block to the next. A pixel is 3 bytes and a row holds Spalten pixels, so byte offsets 0, 1 and 2
' are the channels the code labels G, R and B.
Imports System.IO.Ports

Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks up one row, right one column, down three rows, left one column and up again. This
    ''' covers a 4-row by 2-column block, rows ZePos-1 to ZePos+2 and columns SpPos to SpPos+1, and
    ''' writes two bytes per cell, mostly B then R. Both cells in row ZePos+1 are written R before
    ''' B, which is where this block differs from Kreis2 and Kreis3.
    ''' </summary>
    Private Sub Kreis1_ausgeben()
        ' With On Error Resume Next, a failing index skips only that assignment and the following
        ' APos += 1 still runs. The output slot then keeps its previous value, and later bytes
        ' stay at their fixed offsets.
        On Error Resume Next

        ' zuerst den Kreis 1 ausgeben

        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        ' Index is (ZePos-1)*Spalten*3 + (SpPos-1)*3 + channel. With Spalten = 10, ZePos = 2 and
        ' SpPos = 3, the R byte at offset 1 is 1*30 + 2*3 + 1 = 37.
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ' Each cursor step comes before the reads it affects, so this pair is taken from row
        ' ZePos-1 of the entry position.
        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ' If SpPos is the last column, the step gives (SpPos-1)*3 = Spalten*3, which is the first
        ' pixel of the following row. That pixel is read and no error is raised.
        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        ' This cell, row ZePos+1 in column SpPos+1, is emitted R before B, the reverse of its
        ' neighbours.
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos -= 1
        ' Row ZePos+1 in column SpPos is also emitted R before B.
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1

        ' Row steps so far total -1 +1 +1 +1 -1 = +1, so this step returns ZePos to its entry
        ' value. SpPos was already restored by the left step.
        ZePos -= 1 ' einmal zusätzlich nach unten auf die Linie zwischen den Kreisen

    End Sub

    ''' <summary>
    ''' Follows the same eight-cell path as Kreis1, over rows ZePos-1 to ZePos+2 and columns SpPos
    ''' to SpPos+1, but writes every cell as B then R. Its path and byte order match Kreis3 step for
    ''' step, so both produce the same 16 bytes for the same cursor.
    ''' </summary>
    Private Sub Kreis2_ausgeben()

        On Error Resume Next

        'Als nächstes wird der Kreis 2 ausgegeben

        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ' Net row movement before this line is +1, so this step brings ZePos back to its entry
        ' value.
        ZePos -= 1 'für den nächsten Aufruf der Prozedur


    End Sub

    ''' <summary>
    ''' Same eight cells, same B-then-R order and same cursor restoration as Kreis2, giving 16 bytes
    ''' in total.
    ''' </summary>
    Private Sub Kreis3_ausgeben()

        On Error Resume Next

        'Als nächstes wird der Kreis 3 ausgegeben

        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1


        ZePos -= 1 'für den nächsten Aufruf der Prozedur



    End Sub

    ''' <summary>
    ''' Same eight-cell path as Kreis1, with different byte order. Column SpPos+1 at rows ZePos+1
    ''' and ZePos+2 is written R before B, while row ZePos+1 in column SpPos is written B then R.
    ''' </summary>
    Private Sub Kreis4_ausgeben()

        'Als nächstes wird der Kreis 4 ausgegeben
        On Error Resume Next

        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ' From here the walk takes rows ZePos+1 and ZePos+2 in column SpPos+1, and both cells swap
        ' to R before B.
        ZePos += 1 ' Einmal zusätzlich
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1

        ZePos += 1 ' Einmal zusätzlich
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1

        SpPos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ' Row steps total +1 before this line, so ZePos ends at its entry value.
        ZePos -= 1
    End Sub


    ''' <summary>
    ''' Steps right, down two rows, left, and up two rows, covering rows ZePos to ZePos+2 and
    ''' columns SpPos to SpPos+1. The first two cells give B and R only; the other four give all
    ''' three channels in varying orders, for 2+2+3+3+3+3 = 16 bytes.
    ''' </summary>
    Private Sub C_hoch_ausgeben()

        On Error Resume Next
        'Zuerst die Runterführung C runter

        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1

        ' The B byte of row ZePos+1 is read before the row step below, so all three channels of
        ' this cell are taken before moving on.
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        ' Two down steps and one up step leave a net +1, which this line cancels.
        ZePos -= 1
    End Sub

    ''' <summary>
    ''' Visits eight cells over rows ZePos-1 to ZePos+2 and columns SpPos to SpPos+1, taking a
    ''' different number of bytes from each. It takes three at the cursor, one from each cell in row
    ''' ZePos-1, and three each from rows ZePos and ZePos+1 in column SpPos+1. It then takes one
    ''' from each cell in row ZePos+2, and three from row ZePos+1 in column SpPos.
    ''' </summary>
    Private Sub B_hoch_ausgeben()
        On Error Resume Next
        '6. Als nächstes wird die Runterführung B runter
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        ' The row step sits between a read and its APos increment. The R byte above was already
        ' taken from row ZePos-1, column SpPos+1, and the next G, B, R come from the cell one row
        ' lower.
        ZePos += 1
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        ' Same split: the R above comes from row ZePos, and the following three bytes come from
        ' row ZePos+1.
        ZePos += 1
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1

        'zuletzt wieder die nach links durchführung
        SpPos -= 1
        ' Only offset 0 is taken at row ZePos+2, column SpPos, before moving up.
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        ' Row steps total -1 +1 +1 +1 -1 = +1 before this line, so ZePos is back at its entry
        ' value afterwards.
        ZePos -= 1

    End Sub

    ''' <summary>
    ''' Covers six cells in rows ZePos-1 to ZePos+1 and columns SpPos to SpPos+1. The first four
    ''' cells give all three channels and the last two give only G and B, totalling 3*4 + 2*2 = 16
    ''' bytes.
    ''' </summary>
    Private Sub A_hoch_ausgeben()
        On Error Resume Next
        '5. Als erstes wird die Runterführung A runter
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R - Farbe Anfang
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G - Farbe ende
        APos += 1

        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1

        ZePos += 1
        ' Row ZePos+1 contributes only G and B: first in column SpPos+1, then in column SpPos
        ' after the left step.
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1

        SpPos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1

        ' Row steps total -1 +1 +1 = +1, so this line restores ZePos.
        ZePos -= 1
    End Sub

    ''' <summary>
    ''' Unlike the other blocks, this one extends left of the cursor. It goes down one row, left two
    ''' columns, up one row and right, covering rows ZePos to ZePos+1 and columns SpPos-2 to SpPos.
    ''' The first two cells give B and R and the other four give all three channels, again 16 bytes.
    ''' </summary>
    Private Sub C_ausgeben()

        On Error Resume Next
        '4. Als letztes wird die Führung nach unten links die mit C bezeichnet wird ausgegeben.
        '      --_       B1      1. Runter
        'B1C1   C1A1    C1      2. nach links
        '      A1        A1      3. nach unten
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) ' R
        APos += 1

        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ' When SpPos is 1 or 2, the left steps make (SpPos-1)*3 negative, so the index lands in
        ' the previous row's last pixels. On row 1 it goes below zero instead, and that read is
        ' skipped by On Error Resume Next.
        SpPos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1

        SpPos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1

        ZePos -= 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1

        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        ' This second right step brings SpPos from SpPos-1 back to its entry column after the last
        ' read. ZePos was already restored at the up step.
        SpPos += 1

    End Sub

    ''' <summary>
    ''' Reads eight cells: the cursor cell and its right neighbour in row ZePos, then four cells in
    ''' row ZePos+1 running from column SpPos+1 leftwards to SpPos-2. It finishes with columns
    ''' SpPos-2 and SpPos-1 back in row ZePos. The per-cell byte counts are 3, 1, 1, 3, 3, 1, 1, 3,
    ''' which again sum to 16.
    ''' </summary>
    Private Sub B_ausgeben()

        On Error Resume Next
        'Als dritter Pfad wird jetzt die Durchgehende Führung B ausgegeben. Sie gibt die Farbkomponenten B(0) R(1) G(2) (blau, rot, grün) aus

        '      --_                             '      --_
        'B1C1   C1A1    C1A4 A4B4 B4C4 C4A3     'B1C1   C1A1    C1A4 
        '      A1        A1      A3             '      A1        A1      
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B 1 am Anfang
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1

        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R 2 Hinten
        APos += 1
        ' Row and column change between single reads here, so each byte's cell is set by the steps
        ' just above it. The R before this line comes from row ZePos, column SpPos+1; the next R
        ' comes from row ZePos+1, column SpPos+1.
        ZePos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R 1 Hinten
        ' The column step follows that read, so the next three bytes come from row ZePos+1, column
        ' SpPos.
        SpPos -= 1
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G 1 Hinten
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B 1 Hinten
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R 1 Hinten
        SpPos -= 1
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R 2 Hinten
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G 2 Hinten
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B 2 Hinten
        APos += 1
        SpPos -= 1
        ' Offset 0, the channel labelled G elsewhere, is the one byte taken from row ZePos+1,
        ' column SpPos-2.
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'B 2 Hinten vorne ist G!
        APos += 1
        ZePos -= 1
        ' Back in row ZePos at column SpPos-2, again only offset 0 is read.
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G 2 unten
        APos += 1
        SpPos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1) 'R
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 0) 'G
        APos += 1
        AusgabeB(APos) = MatrixB((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2) 'B
        APos += 1
        ' Restores SpPos to its entry column. With ZePos already back after the up step, the
        ' cursor ends where it started.
        SpPos += 1

    End Sub
End Class
