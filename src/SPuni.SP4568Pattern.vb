' Copies per-cell bytes from the flat matrix MatrixB into the output buffer AusgabeB in a fixed
' block order, picking a layout from Version and Optionen. SP4568_Pattern sets APos, ZePos and
' SpPos before each block and calls one of the *_hoch_ausgeben helpers. Each helper reads the
' cells of one block at a time. MatrixB is read row-major with three bytes per cell, so a cell's
' base index is (ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3. The helpers shown here add APos one
' per byte written and return ZePos and SpPos to where they started, so the caller only has to
' step SpPos and ZePos between calls.
Partial Public Class SPuni
    Inherits Form

    ''' <summary>
    ''' Fills AusgabeB section by section. Each section resets ZePos to Zeilen + 2 and moves APos to
    ''' a fixed start or by a fixed amount. Each pass of a loop lowers ZePos to the next band of
    ''' rows, starting at the highest row numbers. It then calls a helper at evenly spaced SpPos
    ''' values from right to left. Optionen selects which helper runs and what column spacing is
    ''' used; any other value writes nothing.
    ''' </summary>
    Private Sub SP4568_Pattern()
        Dim i As Integer, n As Integer
        ' Below 5.4, each section uses one column range for all of its bands. From 5.4 on, the
        ' lower-numbered half of a section's rows is shifted 8 columns to the left of the
        ' higher-numbered half.
        If Version < 5.4 Then
            Select Case Optionen
                Case "S"
                    ' In "S" mode, one R_hoch_ausgeben call writes 16 bytes, so a band of four
                    ' calls is 64 bytes. If Zeilen is 64, the Zeilen / 4 = 16 bands fill exactly
                    ' 1024 bytes, from 1024 up to 2047, which is where the next section starts.
                    APos = 1024
                    ' The first pass subtracts 4 to give ZePos = Zeilen - 2. R_hoch_ausgeben then
                    ' covers rows ZePos - 1 to ZePos + 2, which here are rows Zeilen - 3 to
                    ' Zeilen.
                    ZePos = Zeilen + 2
                    For i = 1 To Zeilen / 4
                        ZePos = ZePos - 4
                        ' The blocks start at columns 45, 41, 37 and 33, and each one is four
                        ' columns wide, so this band covers columns 33 to 48.
                        SpPos = 45
                        For n = 1 To 4
                            Call R_hoch_ausgeben()
                            ' R_hoch_ausgeben returns SpPos unchanged, so stepping by the block
                            ' width of 4 puts the next block right beside the last one.
                            SpPos = SpPos - 4
                        Next n
                    Next i

                    ' The second section covers columns 17 to 32 over all bands, and its first
                    ' byte lands 1024 after the first section's.
                    APos = APos + 1024
                    ZePos = Zeilen + 2
                    For i = 1 To Zeilen / 4
                        ZePos = ZePos - 4
                        SpPos = 29
                        For n = 1 To 4
                            Call R_hoch_ausgeben()
                            SpPos = SpPos - 4
                        Next n
                    Next i

                    APos = APos + 512
                    ZePos = Zeilen + 2
                    ' Only half the bands are read here, starting from row Zeilen, for columns 1
                    ' to 16. This section therefore writes half as many bytes as the two before
                    ' it.
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 13
                        For n = 1 To 4
                            Call R_hoch_ausgeben()
                            SpPos = SpPos - 4
                        Next n
                    Next i

                Case "C"
                    ' In "C" mode, RG_hoch_ausgeben writes two bytes for each of 8 cells, giving
                    ' 16 bytes per call. A band of eight calls is 128 bytes.
                    APos = 512
                    ZePos = Zeilen + 2
                    For i = 1 To Zeilen / 4
                        ZePos = ZePos - 4
                        ' RG_hoch_ausgeben covers two columns, so starts of 47, 45, … 33 with a
                        ' step of 2 cover columns 33 to 48 without gaps.
                        SpPos = 47
                        For n = 1 To 8
                            Call RG_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ' This covers columns 17 to 32, with APos placed 512 past the previous
                    ' section's start.
                    APos = APos + 512
                    ZePos = Zeilen + 2
                    For i = 1 To Zeilen / 4
                        ZePos = ZePos - 4
                        SpPos = 31
                        For n = 1 To 8
                            Call RG_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ' This covers columns 1 to 16 for the higher-numbered half of the rows only,
                    ' with APos 256 further on.
                    APos = APos + 256
                    ZePos = Zeilen + 2
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 15
                        For n = 1 To 8
                            Call RG_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                Case "FC"
                    ' APos is set only here in "FC" mode. The later FC sections carry on from
                    ' whatever position the C, B and A helpers leave behind.
                    APos = 0
                    ZePos = Zeilen + 2
                    For i = 1 To Zeilen / 8
                        ZePos = ZePos - 4
                        ' The eight calls start at Spalten - 1, then Spalten - 3, down to Spalten
                        ' - 15, so this section is tied to the right edge of the matrix rather
                        ' than to fixed columns.
                        SpPos = Spalten - 1
                        For n = 1 To 8
                            Call C_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ' Within each pass ZePos drops by 4 and then by 2 twice, so it moves down
                        ' 8 rows in total. The loop therefore runs Zeilen / 8 times instead of
                        ' Zeilen / 4.
                        ZePos = ZePos - 2
                        SpPos = Spalten - 1
                        For n = 1 To 8
                            Call B_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 1
                        For n = 1 To 8
                            Call A_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ' ZePos goes back to the bottom band, but APos is left alone, so this
                    ' section's output follows straight after the first.
                    ZePos = Zeilen + 2
                    For i = 1 To Zeilen / 8
                        ZePos = ZePos - 4
                        ' Starting 16 columns further left than the first section, this section
                        ' repeats the same C, B, A sequence.
                        SpPos = Spalten - 17
                        For n = 1 To 8
                            Call C_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 17
                        For n = 1 To 8
                            Call B_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 17
                        For n = 1 To 8
                            Call A_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ZePos = Zeilen + 2
                    ' As in the other modes, the last section at columns counted up from 15 reads
                    ' only the higher-numbered half of the rows.
                    For i = 1 To (Zeilen / 8) / 2
                        ZePos = ZePos - 4
                        SpPos = 15
                        For n = 1 To 8
                            Call C_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = 15
                        For n = 1 To 8
                            Call B_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = 15
                        For n = 1 To 8
                            Call A_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i
            End Select
        Else
            Select Case Optionen
                Case "S"
                    ' The 5.4 layout for "S" has the same section starts and the same total bands
                    ' per section as before. Each section is now split into two half-height loops.
                    APos = 1024
                    ZePos = Zeilen + 2
                    ' The first half covers rows Zeilen down to Zeilen/2 + 1 at columns 33 to 48.
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 45
                        For n = 1 To 4
                            Call R_hoch_ausgeben()
                            SpPos = SpPos - 4
                        Next n
                    Next i

                    ' ZePos is not reset here, so this loop carries on into the lower-numbered
                    ' half of the rows. It starts 8 columns further left, at 37, and covers
                    ' columns 25 to 40.
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 37
                        For n = 1 To 4
                            Call R_hoch_ausgeben()
                            SpPos = SpPos - 4
                        Next n
                    Next i

                    ' The second section uses columns 17 to 32 for the higher-numbered half of the
                    ' rows, then 9 to 24 for the lower-numbered half.
                    APos = APos + 1024
                    ZePos = Zeilen + 2
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 29
                        For n = 1 To 4
                            Call R_hoch_ausgeben()
                            SpPos = SpPos - 4
                        Next n
                    Next i

                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 21
                        For n = 1 To 4
                            Call R_hoch_ausgeben()
                            SpPos = SpPos - 4
                        Next n
                    Next i

                    ' The last section keeps the older layout of columns 1 to 16 over the
                    ' higher-numbered half of the rows only.
                    APos = APos + 512
                    ZePos = Zeilen + 2
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 13
                        For n = 1 To 4
                            Call R_hoch_ausgeben()
                            SpPos = SpPos - 4
                        Next n
                    Next i

                Case "C"
                    ' "C" mode applies the same 8-column shift per half that "S" mode uses: 33 to
                    ' 48 and then 25 to 40 for the first section.
                    APos = 512
                    ZePos = Zeilen + 2
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 47
                        For n = 1 To 8
                            Call RG_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ' ZePos continues from the previous loop, so these bands are the
                    ' lower-numbered half of the rows.
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 39
                        For n = 1 To 8
                            Call RG_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ' Second section: columns 17 to 32 for the higher-numbered half of the rows,
                    ' then 9 to 24 for the lower-numbered half.
                    APos = APos + 512
                    ZePos = Zeilen + 2
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 31
                        For n = 1 To 8
                            Call RG_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 23
                        For n = 1 To 8
                            Call RG_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ' The 256 offset and the half-height loop at columns 1 to 16 match the pre-5.4
                    ' "C" layout.
                    APos = APos + 256
                    ZePos = Zeilen + 2
                    For i = 1 To (Zeilen / 4) / 2
                        ZePos = ZePos - 4
                        SpPos = 15
                        For n = 1 To 8
                            Call RG_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                Case "FC"
                    APos = 0
                    ZePos = Zeilen + 2
                    ' Each pass still drops ZePos by 8, so (Zeilen / 8) / 2 passes reach exactly
                    ' half of the rows.
                    For i = 1 To (Zeilen / 8) / 2
                        ZePos = ZePos - 4
                        SpPos = Spalten - 1
                        For n = 1 To 8
                            Call C_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 1
                        For n = 1 To 8
                            Call B_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 1
                        For n = 1 To 8
                            Call A_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    For i = 1 To (Zeilen / 8) / 2
                        ZePos = ZePos - 4
                        ' The lower-numbered half of the rows is shifted 8 columns left of the
                        ' right edge and continues from where ZePos was left.
                        SpPos = Spalten - 1 - 8
                        For n = 1 To 8
                            Call C_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 1 - 8
                        For n = 1 To 8
                            Call B_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 1 - 8
                        For n = 1 To 8
                            Call A_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ' ZePos is reset for the second column group, and again only APos carries on.
                    ZePos = Zeilen + 2
                    For i = 1 To (Zeilen / 8) / 2
                        ZePos = ZePos - 4
                        SpPos = Spalten - 17
                        For n = 1 To 8
                            Call C_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 17
                        For n = 1 To 8
                            Call B_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 17
                        For n = 1 To 8
                            Call A_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    For i = 1 To (Zeilen / 8) / 2
                        ZePos = ZePos - 4
                        ' This is the second group's lower-numbered half, 8 columns left of
                        ' Spalten - 17.
                        SpPos = Spalten - 17 - 8
                        For n = 1 To 8
                            Call C_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 17 - 8
                        For n = 1 To 8
                            Call B_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = Spalten - 17 - 8
                        For n = 1 To 8
                            Call A_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i

                    ' The final section at fixed column 15 covers only the higher-numbered half of
                    ' the rows, as in the pre-5.4 path.
                    ZePos = Zeilen + 2
                    For i = 1 To (Zeilen / 8) / 2
                        ZePos = ZePos - 4
                        SpPos = 15
                        For n = 1 To 8
                            Call C_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = 15
                        For n = 1 To 8
                            Call B_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                        ZePos = ZePos - 2
                        SpPos = 15
                        For n = 1 To 8
                            Call A_hoch_ausgeben()
                            SpPos = SpPos - 2
                        Next n
                    Next i
            End Select
        End If
    End Sub

    'Bit 1,2 (rechts hoch) ausgeben
    Private Sub R3_hoch_ausgeben()
        ' With Resume Next, a failing read or write is skipped and the next statement still runs.
        ' APos, ZePos and SpPos keep advancing, so the block layout stays aligned.
        On Error Resume Next
        ' The +2 picks the third byte of the cell. For example, with Spalten = 48, ZePos = 2 and
        ' SpPos = 3, the index is 1*48*3 + 2*3 + 2 = 152.
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ' The path climbs column SpPos from ZePos to ZePos - 3 and steps right. It then comes down
        ' column SpPos + 1 to ZePos + 4.
        SpPos = SpPos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ' Stepping back to column SpPos, the path climbs from ZePos + 4 to ZePos + 1. The last
        ' step leaves ZePos and SpPos where they began.
        SpPos = SpPos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ' Sixteen bytes have been written, one for each cell of an 8-row by 2-column block from
        ' ZePos - 3 to ZePos + 4. APos ends 16 higher.
        ZePos = ZePos - 1
    End Sub

    'Bit 1 (rechts hoch) ausgeben
    Private Sub R_hoch_ausgeben()
        ' Error handling works as in R3_hoch_ausgeben: a failing statement is skipped and the
        ' position updates still take effect.
        On Error Resume Next
        ' Like R3_hoch_ausgeben, this reads only the third byte of each cell. The 16 reads visit
        ' each cell of the 4-row by 4-column block from ZePos - 1 to ZePos + 2 and from SpPos to
        ' SpPos + 3 exactly once.
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        SpPos = SpPos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        ' The upper two rows (ZePos - 1 and ZePos) are read as vertical pairs, moving right one
        ' column at a time.
        SpPos = SpPos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        SpPos = SpPos + 1
        ' At column SpPos + 3 the path runs down to ZePos + 2. It then walks back left along the
        ' two lower rows.
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        SpPos = SpPos - 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        ' The moves in this and the following steps return ZePos and SpPos to their starting
        ' values. This is why the caller can step SpPos by a plain 4.
        SpPos = SpPos - 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        SpPos = SpPos - 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1

        ' The sixteenth cell is (ZePos + 1, SpPos). After it ZePos is back at its starting row.
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        ZePos = ZePos - 1
    End Sub

    'Rot und Grün (hoch) ausgeben
    Private Sub RG_hoch_ausgeben()
        ' This writes two bytes for each cell, the third byte (+2) and then the second byte (+1),
        ' so the output alternates between them.
        On Error Resume Next
        ' The order of the eight cells is: up from ZePos to ZePos - 1 in column SpPos, then down
        ' column SpPos + 1 to ZePos + 2, then up column SpPos back to ZePos + 1.
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1))
        APos = APos + 1
        ZePos = ZePos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1))
        APos = APos + 1
        SpPos = SpPos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1))
        APos = APos + 1
        ZePos = ZePos + 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1))
        APos = APos + 1
        ' Back in column SpPos at row ZePos + 2, the last three cells climb toward the start.
        SpPos = SpPos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1))
        APos = APos + 1
        ZePos = ZePos - 1

        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 2))
        APos = APos + 1
        AusgabeB(APos) = MatrixB(CInt((ZePos - 1) * Spalten * 3 + (SpPos - 1) * 3 + 1))
        APos = APos + 1
        ' After 8 cells and 16 bytes, ZePos and SpPos are back at their starting values. The
        ' caller's step of 2 matches the two columns this block covers.
        ZePos = ZePos - 1
    End Sub
End Class
