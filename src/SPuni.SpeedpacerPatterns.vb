' Arranges calls to the _hoch_ausgeben routines in column blocks for three pattern layouts, using
' the class-level cursors ZePos and SpPos and the offset APos. Each method switches on
' GlobalVariables.Optionen. "S" calls R_hoch_ausgeben every 4 columns, "C" calls RG_hoch_ausgeben
' every 2 columns, and "FC" stacks C_, B_ and A_hoch_ausgeben rows in groups of 8 ZePos values.
' Every block resets ZePos to Zeilen + 2 and steps it down, so the blocks share the same ZePos
' values and differ only in their starting column. APos is assigned once before the first block
' and raised once before the later blocks, so the cursors hold those values whenever an _ausgeben
' call runs. An Optionen value other than S, C or FC matches no Case, assigns nothing and makes no
' calls.
Partial Public Class SPuni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds three column blocks. The first two start at 29 and 13 (31 and 15 for C and FC) and
    ''' use the starting APos. The third starts at 45 (47) and runs after APos is raised by 640, 512
    ''' or 384, which is half of the 1280, 1024 or 768 it starts at.
    ''' </summary>
    Private Sub SP1168_Pattern()
        Select Case GlobalVariables.Optionen
            Case "S"
                APos = 1280
                ' ZePos starts two above Zeilen because the loop subtracts 4 before the first
                ' call. With Zeilen = 16 the calls use ZePos 14, 10, 6 and 2, so the last band
                ' lands on 2.
                ZePos = GlobalVariables.Zeilen + 2
                ' CInt rounds Zeilen / 4 to the nearest integer, with halves going to the even
                ' number. 16 gives 4 bands, 10 (2.5) gives 2, 14 (3.5) gives 4, and 6 (1.5) gives
                ' 2, which takes ZePos to 4 and then 0. A Zeilen of 2 or less gives 0 bands, so
                ' the block makes no calls.
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    ' SpPos is reset at the start of every band, so each band repeats the same
                    ' columns: 29, 25, 21 and 17.
                    SpPos = 29
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
                ' This reset puts the second block on the same ZePos values as the first. Only the
                ' column changes, here 13, 9, 5 and 1.
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 13
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
                ' This is the only change to APos in the S case, so only the block at 45 runs with
                ' the raised value. The 640 is added to whatever APos holds after the two loops
                ' above.
                APos = APos + 640
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    ' Columns 45, 41, 37 and 33 continue the 16-column spacing of the blocks at 13
                    ' and 29.
                    SpPos = 45
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
            ' C uses eight RG_hoch_ausgeben calls per band, 2 columns apart. A band goes from 31
            ' down to 17, so it ends on the same column as the S band but starts two higher.
            Case "C"
                APos = 1024
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 31
                    For i As Integer = 1 To 8
                        ' After the eight calls SpPos is 15, and the next band resets it to 31.
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 15
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ' 512 is half of the starting 1024, the same ratio as in the S and FC cases.
                APos = APos + 512
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 47
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
            ' One FC pass covers 8 ZePos values. It subtracts 4 for the C row, then 2 for the B
            ' row, then 2 more for the A row. With Zeilen = 16 this gives 2 passes, at C/B/A
            ' 14/12/10 and 6/4/2.
            Case "FC"
                APos = 768
                ZePos = GlobalVariables.Zeilen + 2
                ' The count divides by 8 because each pass uses 8 ZePos values, and CInt rounding
                ' still applies. When Zeilen is a multiple of 8 the last A row lands on ZePos 2.
                ' Zeilen = 12 gives 1.5, which rounds to 2 passes and ends at ZePos -2.
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 31
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ' SpPos must be set back to 31 here because the C row left it at 15 after
                    ' eight steps of 2.
                    ZePos = ZePos - 2
                    SpPos = 31
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ' This reset is repeated for the A row for the same reason. Leaving it out
                    ' would start A_hoch_ausgeben at 15 and carry it into negative columns.
                    ZePos = ZePos - 2
                    SpPos = 31
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ' APos is not reassigned between the first two FC blocks, so the block at 15 uses
                ' the same APos as the one at 31.
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 15
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 15
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 15
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ' 384 is half of 768, matching the halving in the S and C cases. Only the block at
                ' 47 uses the raised value.
                APos = APos + 384
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 47
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 47
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ' After this A row, the pass ends and the next j subtracts 4 again, leaving a
                    ' 4-value gap between the A row and the next C row.
                    ZePos = ZePos - 2
                    SpPos = 47
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Same block structure as SP1168_Pattern but with lower APos values: S uses 1024 and then
    ''' 1536, C uses 512 and then 768, and FC stays at 0.
    ''' </summary>
    Private Sub SP2368_Pattern()
        Select Case GlobalVariables.Optionen
            Case "S"
                APos = 1024
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 29
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 13
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
                ' The 512 raise applies only to the block starting at column 45. The blocks at 29
                ' and 13 both use 1024.
                APos = APos + 512
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 45
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
            Case "C"
                ' C starts at 512, half of the S value in this method, and is raised by 256 before
                ' its third block.
                APos = 512
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 31
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 15
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                APos = APos + 256
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 47
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
            ' FC differs from the other two cases here: it sets APos to 0 and never raises it, so
            ' all three of its blocks run with the same APos.
            Case "FC"
                APos = 0
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 31
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ' The B row sits 2 below the C row of the same pass, and SpPos is reset from
                    ' 15 back to 31.
                    ZePos = ZePos - 2
                    SpPos = 31
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 31
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 15
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 15
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 15
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ' The third FC block starts at 47 and ends at 33. With no APos change before it,
                ' only the starting column tells it apart from the first two.
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 47
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 47
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 47
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Builds four column blocks instead of three. The first pair starts at 29 and 13 (31 and 15
    ''' for C and FC), and the second pair at 61 and 45 (63 and 47). In S and C the second pair runs
    ''' after one raise of APos, by 1024 and 512 respectively.
    ''' </summary>
    Private Sub SP2390_Pattern()
        Select Case GlobalVariables.Optionen
            Case "S"
                APos = 1024
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 29
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 13
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
                ' The raise comes before a pair of blocks, so both the 61 and 45 blocks use 2048.
                ' In the other two methods only one block follows the raise.
                APos = APos + 1024
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    ' Columns 61, 57, 53 and 49 are used first, before the block at 45, which
                    ' mirrors the 29-then-13 order of the first pair.
                    SpPos = 61
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 45
                    For i As Integer = 1 To 4
                        R_hoch_ausgeben()
                        SpPos = SpPos - 4
                    Next
                Next
            Case "C"
                ' C starts at 512 and is doubled to 1024 by the raise below, matching the doubling
                ' in the S case.
                APos = 512
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 31
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 15
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ' Both the 63 and 47 blocks run with this raised APos.
                APos = APos + 512
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    ' Eight steps of 2 take SpPos from 63 to 49, with 47 as the value left after
                    ' the loop.
                    SpPos = 63
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 4)
                    ZePos = ZePos - 4
                    SpPos = 47
                    For i As Integer = 1 To 8
                        RG_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
            ' FC keeps APos at 0 for all four blocks. The blocks at 63 and 47 are placed only by
            ' their starting columns.
            Case "FC"
                APos = 0
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 31
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 31
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 31
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 15
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 15
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 15
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ' The fourth-from-left block starts at 63 and, like the others, resets ZePos so
                ' its C, B and A rows line up with those of the blocks at 31 and 15.
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 63
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 63
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 63
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
                ' After this last block, ZePos and SpPos keep the values of the final A row. With
                ' Zeilen = 16 that is ZePos 2, and SpPos is 31 after eight steps down from 47.
                ZePos = GlobalVariables.Zeilen + 2
                For j As Integer = 1 To CInt(GlobalVariables.Zeilen / 8)
                    ZePos = ZePos - 4
                    SpPos = 47
                    For i As Integer = 1 To 8
                        C_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 47
                    For i As Integer = 1 To 8
                        B_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                    ZePos = ZePos - 2
                    SpPos = 47
                    For i As Integer = 1 To 8
                        A_hoch_ausgeben()
                        SpPos = SpPos - 2
                    Next
                Next
        End Select
    End Sub

End Class
