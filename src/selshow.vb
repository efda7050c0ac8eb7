' Builds and draws a fixed estimate-sheet form: a cost table on the left, a two-group checklist on
' the right, and an approval row at the bottom. All geometry comes from shared base-unit constants
' multiplied by the shared scale _slpix. That means slpix has to be set before locsizret or
' selmade runs; at the default 0 every coordinate and size is zero. locsizret builds 31 paired
' positions and sizes over cells of the grid and hands them to two Form1 objects through lonum and
' sinum. selmade draws the rules, boxes and captions onto a given Graphics and then disposes it.
Imports System.Drawing.Drawing2D


Public Class selshow
    ''' <summary>
    ''' Scale factor applied to every base-unit value. It is Shared and starts at 0, so one setting
    ''' through slpix affects every instance and the Shared selmade.
    ''' </summary>
    Private Shared _slpix As Integer
    ''' <summary>
    ''' Holds the value last passed to txt13; being Shared, it is common to all instances.
    ''' </summary>
    Private Shared _TXT_NUM13 As Integer

    ''' <summary>
    ''' These four lists are shared. Each locsizret call empties them and adds 31 entries, so the
    ''' send loops read the values of the current _slpix.
    ''' </summary>
    Private Shared tlxs As New ArrayList
    Private Shared tlys As New ArrayList
    Private Shared tsws As New ArrayList
    Private Shared tshs As New ArrayList

    ''' <summary>
    ''' Base-unit layout grid: slx are column x positions, slw widths, slh row heights and sey row y
    ''' positions. Shared initializers run in declaration order, so a chained value may only refer
    ''' to fields above it. Columns slx1 (12) to slx12 (150) carry the cost table and slx12 to slx25
    ''' (285) the checklist.
    ''' </summary>
    Private Shared slx1 As Integer = 12
    Private Shared slx2 As Integer = slx1 + 12
    Private Shared slx3 As Integer = slx2 + 12
    Private Shared slx4 As Integer = slx1 + 38
    Private Shared slx5 As Integer = slx1 + 53
    Private Shared slx6 As Integer = slx5 + 9
    Private Shared slx7 As Integer = slx4 + 38
    Private Shared slx8 As Integer = 112
    Private Shared slx9 As Integer = 125
    Private Shared slx10 As Integer = slx7 + 16 '104
    Private Shared slx11 As Integer = 131
    Private Shared slx12 As Integer = slx11 + 19 '150
    Private Shared slx13 As Integer = slx1 + 28 '40
    Private Shared slx14 As Integer = slx13 + 19 '59
    Private Shared slx15 As Integer = slx14 + 16
    Private Shared slx16 As Integer = slx15 + 12 '87
    Private Shared slx17 As Integer = slx10 + 15 '119
    Private Shared slx18 As Integer = slx17 + 57
    Private Shared slx19 As Integer = slx18 + 7
    Private Shared slx20 As Integer = slx19 + 7
    Private Shared slx21 As Integer = slx20 + 27
    Private Shared slx22 As Integer = slx21 + 26
    Private Shared slx23 As Integer = slx22 + 7
    Private Shared slx24 As Integer = slx23 + 7
    Private Shared slx25 As Integer = slx24 + 28
    ''' <summary>
    ''' These widths tile the checklist exactly. slx18 - slx12 = 26 = slw3, slx19 - slx18 = 7 =
    ''' slw0, slx21 - slx20 = 27 = slw4 and slx25 - slx24 = 28 = slw5, so the boxes in selmade run
    ''' from 150 to 285 with no gap.
    ''' </summary>
    Private Shared slw0 As Integer = 7
    Private Shared slw1 As Integer = 19
    Private Shared slw2 As Integer = 23
    Private Shared slw3 As Integer = 26
    Private Shared slw4 As Integer = 27
    Private Shared slw5 As Integer = 28
    Private Shared slw6 As Integer = 135
    ''' <summary>
    ''' slh1 is the 7-unit pitch of every repeated table and checklist row; slh2 is only the height
    ''' of the last area in locsizret.
    ''' </summary>
    Private Shared slh1 As Integer = 7
    Private Shared slh2 As Integer = 28
    ''' <summary>
    ''' Row positions are not monotonic. sey6 = 66 while sey7 = 59 and sey8 = 58, so sey7 lies
    ''' between sey5 (53) and sey6. sey15 = 31 and sey17 = 39 belong to the checklist header on the
    ''' right, not to the left-hand rows.
    ''' </summary>
    Private Shared sey0 As Integer = 22
    Private Shared sey1 As Integer = sey0 + 5
    Private Shared sey2 As Integer = sey1 + 8
    Private Shared sey3 As Integer = sey2 + 5 '40
    Private Shared sey4 As Integer = sey3 + 8
    Private Shared sey5 As Integer = sey4 + 5
    Private Shared sey6 As Integer = sey5 + 13
    Private Shared sey7 As Integer = sey6 - 7
    Private Shared sey8 As Integer = sey7 - 1
    Private Shared sey9 As Integer = 71
    Private Shared sey10 As Integer = sey9 + 5 '76
    Private Shared sey11 As Integer = sey10 + 5
    Private Shared sey12 As Integer = 165
    Private Shared sey13 As Integer = sey12 + 13
    Private Shared sey14 As Integer = sey13 + 5
    Private Shared sey15 As Integer = sey0 + 9
    Private Shared sey16 As Integer = sey15 + 10
    Private Shared sey17 As Integer = sey16 - 2
    Private Shared sey18 As Integer = sey17 - 0
    Private Shared sey19 As Integer = 170
    Private Shared sey20 As Integer = 198
    Private Shared sey21 As Integer = 142


    ''' <summary>
    ''' Rebuilds the shared lists for the current _slpix and sends them out: positions to one Form1
    ''' through lonum, then sizes to a second Form1 through sinum. Entry k of the position lists and
    ''' entry k of the size lists describe the same area. Both halves must therefore add entries in
    ''' the same order and keep exactly 31, to match the 0 To 30 loops.
    ''' </summary>
    Public Sub locsizret()

        ' A new Form1 is created here only to receive the positions.
        Dim locForm As New Form1

        tlxs.Clear()
        tlys.Clear()
        tsws.Clear()
        tshs.Clear()
        ' Entry 0 is at (82, 12) with size 60 by 8, to the right of the 得意先 caption that selmade
        ' draws at x = 65; with _slpix = 2 it becomes (164, 24).
        tlxs.Add(82 * _slpix) '得意先(仮)(文字のサイズの関係上82)
        tlys.Add(12 * _slpix) '得意先(仮)

        ' Entries 1 to 4 fill the header row at sey1 (27), starting at the column lines slx1,
        ' slx5, slx6 and slx9. Their widths 53, 9, 51 and 25 are the gaps to the next line, e.g.
        ' slx5 - slx1 = 65 - 12 = 53.
        tlxs.Add(slx1 * _slpix)
        tlys.Add(sey1 * _slpix)

        tlxs.Add(slx5 * _slpix)
        tlys.Add(sey1 * _slpix)

        tlxs.Add(slx6 * _slpix)
        tlys.Add(sey1 * _slpix)

        tlxs.Add(slx9 * _slpix)
        tlys.Add(sey1 * _slpix)


        ' Entries 5 to 8 use the row at sey3 (40) and columns slx1, slx4, slx7 and slx9, each
        ' sized as the gap to the next column.
        tlxs.Add(slx1 * _slpix)
        tlys.Add(sey3 * _slpix)

        tlxs.Add(slx4 * _slpix)
        tlys.Add(sey3 * _slpix)

        tlxs.Add(slx7 * _slpix)
        tlys.Add(sey3 * _slpix)

        tlxs.Add(slx9 * _slpix)
        tlys.Add(sey3 * _slpix)


        ' Entries 9 to 12 cover two stacked cells in the slx1 column (sey5 to sey7, then sey7 to
        ' sey6) and the slx2 column from sey5 to sey6. The last one sits at (slx3, sey8), and its
        ' size entry is (slx12 - slx11) by (sey6 - sey8) = 19 by 8.
        tlxs.Add(slx1 * _slpix)
        tlys.Add(sey5 * _slpix)

        tlxs.Add(slx1 * _slpix)
        tlys.Add(sey7 * _slpix)

        tlxs.Add(slx2 * _slpix)
        tlys.Add(sey5 * _slpix)

        tlxs.Add(slx3 * _slpix)
        tlys.Add(sey8 * _slpix)


        ' Entries 13 to 20 form the first process row at sey11 (81), one per column line. Each is
        ' as wide as the gap to the next line, for example slx10 - slx16 = 104 - 87 = 17.
        tlxs.Add(slx1 * _slpix)
        tlys.Add(sey11 * _slpix)

        tlxs.Add(slx13 * _slpix)
        tlys.Add(sey11 * _slpix)

        tlxs.Add(slx14 * _slpix)
        tlys.Add(sey11 * _slpix)

        tlxs.Add(slx15 * _slpix)
        tlys.Add(sey11 * _slpix)

        tlxs.Add(slx16 * _slpix)
        tlys.Add(sey11 * _slpix)

        tlxs.Add(slx10 * _slpix)
        tlys.Add(sey11 * _slpix)

        tlxs.Add(slx17 * _slpix)
        tlys.Add(sey11 * _slpix)

        tlxs.Add(slx11 * _slpix)
        tlys.Add(sey11 * _slpix)


        ' Entry 21 is at (slx1, sey19); entries 22 to 29 start the first checklist row at sey17
        ' (39), one per checklist column from slx12 to slx24.
        tlxs.Add(slx1 * _slpix) '材料欄
        tlys.Add(sey19 * _slpix)

        tlxs.Add(slx12 * _slpix)
        tlys.Add(sey17 * _slpix)

        tlxs.Add(slx18 * _slpix)
        tlys.Add(sey17 * _slpix)

        tlxs.Add(slx19 * _slpix)
        tlys.Add(sey17 * _slpix)

        tlxs.Add(slx20 * _slpix)
        tlys.Add(sey17 * _slpix)

        tlxs.Add(slx21 * _slpix)
        tlys.Add(sey17 * _slpix)

        tlxs.Add(slx22 * _slpix)
        tlys.Add(sey17 * _slpix)

        tlxs.Add(slx23 * _slpix)
        tlys.Add(sey17 * _slpix)

        tlxs.Add(slx24 * _slpix)
        tlys.Add(sey17 * _slpix)


        ' Entry 30 at (150, 142) is 135 by 28, so it reaches x = 285 (slx25) and y = 170.
        tlxs.Add(slx12 * _slpix) '見積、受注点
        tlys.Add(sey21 * _slpix)

        ' ArrayList items are Object, so each value reaches lonum as a boxed Integer. The range 0
        ' To 30 must match the 31 entries added above; a shorter list makes the index throw.
        For k = 0 To 30
            locForm.lonum(tlxs(k), tlys(k))
        Next

        ' The sizes go to another new Form1, so positions and sizes end up on two different
        ' instances.
        Dim sizeForm As New Form1


        tsws.Add(60 * _slpix) '得意先(仮)の横幅
        tshs.Add(8 * _slpix) '得意先(仮)の縦幅

        tsws.Add(53 * _slpix)
        tshs.Add(8 * _slpix)

        tsws.Add(9 * _slpix)
        tshs.Add(8 * _slpix)

        tsws.Add(51 * _slpix)
        tshs.Add(8 * _slpix)

        tsws.Add(25 * _slpix)
        tshs.Add(8 * _slpix)

        tsws.Add((slx4 - slx1) * _slpix)
        tshs.Add(8 * _slpix)

        tsws.Add((slx7 - slx4) * _slpix)
        tshs.Add(8 * _slpix)

        tsws.Add((slx9 - slx7) * _slpix)
        tshs.Add(8 * _slpix)

        tsws.Add((slx12 - slx9) * _slpix)
        tshs.Add(8 * _slpix)


        ' Sizes 9 to 11 take their heights from row differences: sey7 - sey5 = 6, sey6 - sey7 = 7
        ' and sey6 - sey5 = 13.
        tsws.Add((slx2 - slx1) * _slpix)
        tshs.Add((sey7 - sey5) * _slpix)

        tsws.Add((slx2 - slx1) * _slpix)
        tshs.Add((sey6 - sey7) * _slpix)

        tsws.Add((slx3 - slx2) * _slpix)
        tshs.Add((sey6 - sey5) * _slpix)


        tsws.Add((slx12 - slx11) * _slpix)
        tshs.Add((sey6 - sey8) * _slpix)

        tsws.Add((slx13 - slx1) * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add((slx14 - slx13) * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add((slx15 - slx14) * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add((slx16 - slx15) * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add((slx10 - slx16) * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add((slx17 - slx10) * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add((slx11 - slx17) * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add((slx12 - slx11) * _slpix)
        tshs.Add(slh1 * _slpix)


        ' Sizes 22 to 29 repeat the checklist column widths, so each area matches one checklist
        ' box of height slh1; size 30 is slw6 by slh2 = 135 by 28.
        tsws.Add(slw1 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw3 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw0 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw0 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw4 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw3 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw0 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw0 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw5 * _slpix)
        tshs.Add(slh1 * _slpix)

        tsws.Add(slw6 * _slpix)
        tshs.Add(slh2 * _slpix)

        ' Same 31-entry rule as the position loop, applied to tsws and tshs.
        For k = 0 To 30
            sizeForm.sinum(tsws(k), tshs(k))
        Next

    End Sub

    ''' <summary>
    ''' Draws the whole sheet onto g with 1-pixel black lines: frame, horizontal rules, repeated row
    ''' and box loops, vertical column lines, then captions. Coordinates are base units times
    ''' _slpix, but font sizes are fixed in points, so text does not grow with _slpix. g is disposed
    ''' at the end, so the caller cannot draw on it afterwards.
    ''' </summary>
    Public Shared Sub selmade(ByVal g As Graphics)

        Dim al As Collections.ArrayList
        Dim ij, k As Integer
        Dim blackPen As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
        Dim blackPen1 As New System.Drawing.Pen(System.Drawing.Color.Black, 2)
        Dim blackPen2 As New System.Drawing.Pen(System.Drawing.Color.Black, 3)
        Dim fSize As New Decimal(7.0)
        Dim fSize1 As New Decimal(9.0)
        Dim fSize2 As New Decimal(10.5)
        Dim fSize3 As New Decimal(12.0)
        Dim fSizeh As New Decimal(16.0)
        Dim fSize7 As New Decimal(7.0)
        Dim font0 As New Font("ＭＳ Ｐゴシック", fSize, FontStyle.Regular)
        Dim font1 As New Font("ＭＳ Ｐゴシック", fSize1, FontStyle.Regular)
        Dim font2 As New Font("ＭＳ Ｐゴシック", fSize2, FontStyle.Regular)
        Dim font3 As New Font("ＭＳ Ｐゴシック", fSize3, FontStyle.Regular)
        Dim fontth As New Font("ＭＳ Ｐゴシック", fSizeh, FontStyle.Regular)
        Dim font7 As New Font("ＭＳ Ｐゴシック", fSize7, FontStyle.Regular)
        Dim font4 As New Font("ＭＳ Ｐゴシック", fSize2, FontStyle.Bold)
        ' Outer frame from (12, 22) to (285, 198): width slx25 - slx1 = 273 and height sey20 -
        ' sey0 = 176. With _slpix = 2 that is a 546 by 352 rectangle at (24, 44).
        g.DrawRectangle(blackPen, slx1 * _slpix, sey0 * _slpix, (slx25 - slx1) * _slpix, (sey20 - sey0) * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey1 * _slpix, slx12 * _slpix, sey1 * _slpix) '横線
        g.DrawLine(blackPen, slx1 * _slpix, sey2 * _slpix, slx12 * _slpix, sey2 * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey3 * _slpix, slx12 * _slpix, sey3 * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey4 * _slpix, slx12 * _slpix, sey4 * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey5 * _slpix, slx12 * _slpix, sey5 * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey6 * _slpix, slx12 * _slpix, sey6 * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey7 * _slpix, slx2 * _slpix, sey7 * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey9 * _slpix, slx12 * _slpix, sey9 * _slpix)
        ' Starts at slx13 + slw1 = 40 + 19 = 59, which equals slx14, so this sub-header rule
        ' leaves the first two process columns undivided.
        g.DrawLine(blackPen, slx13 * _slpix + slw1 * _slpix, sey10 * _slpix, slx12 * _slpix, sey10 * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey11 * _slpix, slx12 * _slpix, sey11 * _slpix)
        ' Twelve process rows of height slh1 below sey11. k = 12 gives 81 + 84 = 165, which equals
        ' sey12, so the last rule meets the summary row.
        For k = 1 To 12
            g.DrawLine(blackPen, slx1 * _slpix, sey11 * _slpix + slh1 * _slpix * k, slx12 * _slpix, sey11 * _slpix + slh1 * _slpix * k)
        Next
        g.DrawLine(blackPen, slx1 * _slpix, sey13 * _slpix, slx12 * _slpix, sey13 * _slpix)
        g.DrawLine(blackPen, slx1 * _slpix, sey14 * _slpix, slx12 * _slpix, sey14 * _slpix)
        g.DrawLine(blackPen, slx12 * _slpix, sey15 * _slpix, slx25 * _slpix, sey15 * _slpix)

        ' Checklist boxes come from eight column loops of 18 rows each. They start at 39 (sey17,
        ' and sey18 has the same value) and end at 39 + 18 * 7 = 165 = sey12.
        For ik = 0 To 17
            g.DrawRectangle(blackPen, slx12 * _slpix, sey17 * _slpix + slh1 * _slpix * ik, slw3 * _slpix, slh1 * _slpix)
        Next
        For ik = 0 To 17
            g.DrawRectangle(blackPen, slx18 * _slpix, sey18 * _slpix + slh1 * _slpix * ik, slw0 * _slpix, slh1 * _slpix)
        Next
        For ik = 0 To 17
            g.DrawRectangle(blackPen, slx19 * _slpix, sey18 * _slpix + slh1 * _slpix * ik, slw0 * _slpix, slh1 * _slpix)
        Next
        For ik = 0 To 17
            g.DrawRectangle(blackPen, slx20 * _slpix, sey17 * _slpix + slh1 * _slpix * ik, slw4 * _slpix, slh1 * _slpix)
        Next
        For ik = 0 To 17
            g.DrawRectangle(blackPen, slx21 * _slpix, sey17 * _slpix + slh1 * _slpix * ik, slw3 * _slpix, slh1 * _slpix)
        Next
        For ik = 0 To 17
            g.DrawRectangle(blackPen, slx22 * _slpix, sey18 * _slpix + slh1 * _slpix * ik, slw0 * _slpix, slh1 * _slpix)
        Next
        For ik = 0 To 17
            g.DrawRectangle(blackPen, slx23 * _slpix, sey18 * _slpix + slh1 * _slpix * ik, slw0 * _slpix, slh1 * _slpix)
        Next
        For ik = 0 To 17
            g.DrawRectangle(blackPen, slx24 * _slpix, sey17 * _slpix + slh1 * _slpix * ik, (slx25 - slx24) * _slpix, slh1 * _slpix)
        Next


        ' Six 19-wide boxes between sey7 and sey6 at x = 36, 55, 74, 93, 112 and 131; the last
        ' ends at 150 = slx12.
        For l = 0 To 5
            g.DrawRectangle(blackPen, slx3 * _slpix + slw1 * _slpix * l, sey7 * _slpix, slw1 * _slpix, slh1 * _slpix)
        Next

        ' Summary-row dividers at x = 12 + 19 * l for l = 0 to 6, which is 12 to 126. These are
        ' the same x positions as the seven captions drawn later.
        For l = 0 To 6
            g.DrawLine(blackPen, slx1 * _slpix + slw1 * _slpix * l, sey12 * _slpix, slx1 * _slpix + slw1 * _slpix * l, sey13 * _slpix)
        Next
        ' Dividers are counted from the right: km = 0 gives 150 - 19 = 131 and km = 5 gives 36.
        ' The al captions further down use the same formula.
        For km = 0 To 5
            g.DrawLine(blackPen, (slx12 - slw1) * _slpix - slw1 * _slpix * km, sey5 * _slpix, (slx12 - slw1) * _slpix - slw1 * _slpix * km, sey6 * _slpix)
        Next


        ' Splits the approval row into six 23-wide columns with lines at x = 35, 58, 81, 104 and
        ' 127, from sey14 (183) down to the frame bottom.
        For l = 1 To 5
            g.DrawLine(blackPen, slx1 * _slpix + slw2 * _slpix * l, sey14 * _slpix, slx1 * _slpix + slw2 * _slpix * l, sey20 * _slpix)
        Next

        g.DrawLine(blackPen, slx9 * _slpix, sey0 * _slpix, slx9 * _slpix, sey4 * _slpix)
        g.DrawLine(blackPen, slx5 * _slpix, sey0 * _slpix, slx5 * _slpix, sey2 * _slpix)
        g.DrawLine(blackPen, slx6 * _slpix, sey0 * _slpix, slx6 * _slpix, sey2 * _slpix)
        g.DrawLine(blackPen, slx7 * _slpix, sey2 * _slpix, slx7 * _slpix, sey4 * _slpix)
        g.DrawLine(blackPen, slx4 * _slpix, sey2 * _slpix, slx4 * _slpix, sey4 * _slpix)
        '材料仕様
        g.DrawLine(blackPen, slx2 * _slpix, sey4 * _slpix, slx2 * _slpix, sey6 * _slpix) 'ランク
        g.DrawLine(blackPen, slx8 * _slpix, sey4 * _slpix, slx8 * _slpix, sey5 * _slpix) '材料費

        g.DrawLine(blackPen, slx3 * _slpix, sey4 * _slpix, slx3 * _slpix, sey5 * _slpix) '熱処理費

        g.DrawLine(blackPen, slx13 * _slpix, sey9 * _slpix, slx13 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx14 * _slpix, sey9 * _slpix, slx14 * _slpix, sey12 * _slpix)

        g.DrawLine(blackPen, slx15 * _slpix, sey10 * _slpix, slx15 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx16 * _slpix, sey10 * _slpix, slx16 * _slpix, sey12 * _slpix)

        g.DrawLine(blackPen, slx10 * _slpix, sey9 * _slpix, slx10 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx17 * _slpix, sey10 * _slpix, slx17 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx12 * _slpix - slw1 * _slpix, sey10 * _slpix, slx12 * _slpix - slw1 * _slpix, sey12 * _slpix)

        ' At 12 + 23 * 3 = 81 this line divides the 見積 and 受注 halves above the approval columns,
        ' in line with the third approval divider.
        g.DrawLine(blackPen, slx1 * _slpix + slw2 * 3 * _slpix, sey13 * _slpix, slx1 * _slpix + slw2 * 3 * _slpix, sey14 * _slpix)
        ' Checklist column lines run from the header rule at sey15 (31) down to sey12 (165).
        g.DrawLine(blackPen, slx18 * _slpix, sey15 * _slpix, slx18 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx21 * _slpix, sey15 * _slpix, slx21 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx19 * _slpix, sey15 * _slpix, slx19 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx20 * _slpix, sey15 * _slpix, slx20 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx21 * _slpix, sey15 * _slpix, slx21 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx22 * _slpix, sey15 * _slpix, slx22 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx23 * _slpix, sey15 * _slpix, slx23 * _slpix, sey12 * _slpix)
        g.DrawLine(blackPen, slx24 * _slpix, sey15 * _slpix, slx24 * _slpix, sey12 * _slpix)

        g.DrawString("見積計算書（仕様書）", font3, Brushes.Black, slx1 * _slpix, 12 * _slpix)
        g.DrawString("得意先", font2, Brushes.Black, 65 * _slpix, 12 * _slpix)

        g.DrawString("図番", font1, Brushes.Black, (slx1 + 1) * _slpix, (sey0 + 1) * _slpix)
        g.DrawString("改訂", font1, Brushes.Black, slx5 * _slpix, (sey0 + 1) * _slpix)
        g.DrawString("品　名", font1, Brushes.Black, (slx6 + 1) * _slpix, (sey0 + 1) * _slpix)
        g.DrawString("数", font1, Brushes.Black, (slx9 + 1) * _slpix, (sey0 + 1) * _slpix)

        g.DrawString("材　質", font1, Brushes.Black, (slx1 + 1) * _slpix, (sey2 + 1) * _slpix)
        g.DrawString("材料種類", font1, Brushes.Black, (slx4 + 1) * _slpix, (sey2 + 1) * _slpix)
        g.DrawString("サイズ", font1, Brushes.Black, (slx7 + 1) * _slpix, (sey2 + 1) * _slpix)
        g.DrawString("重量（kg）", font1, Brushes.Black, (slx9 + 1) * _slpix, (sey2 + 1) * _slpix)

        g.DrawString("材料", font1, Brushes.Black, (slx1 + 2) * _slpix, (sey4 + 1) * _slpix)
        g.DrawString("ランク", font1, Brushes.Black, (slx2) * _slpix, (sey4 + 1) * _slpix)
        g.DrawString("材　料　費", font1, Brushes.Black, (slx5 - 3) * _slpix, (sey4 + 1) * _slpix)
        ' slw1 * 1.5 is a Double, so this x is 121.5 times _slpix (243 for _slpix = 2) and goes in
        ' as a floating-point coordinate.
        g.DrawString("熱処理費", font1, Brushes.Black, (slx12 - slw1 * 1.5) * _slpix, (sey4 + 1) * _slpix)

        g.DrawString("加　工　費", font1, Brushes.Black, 70 * _slpix, (sey6 + 1) * _slpix)

        g.DrawString("工 程", font1, Brushes.Black, 20 * _slpix, (sey9 + 3) * _slpix)
        g.DrawString("機　種", font1, Brushes.Black, 44 * _slpix, (sey9 + 3) * _slpix)
        g.DrawString("加　工", font1, Brushes.Black, 75 * _slpix, (sey9 + 1) * _slpix)
        g.DrawString("段　取", font1, Brushes.Black, 119 * _slpix, (sey9 + 1) * _slpix)
        g.DrawString("時間", font1, Brushes.Black, 62 * _slpix, (sey10 + 1) * _slpix)
        g.DrawString("＠", font1, Brushes.Black, 79 * _slpix, (sey10 + 1) * _slpix)
        g.DrawString("金額", font1, Brushes.Black, 90 * _slpix, (sey10 + 1) * _slpix)
        g.DrawString("時間", font1, Brushes.Black, 107 * _slpix, (sey10 + 1) * _slpix)
        g.DrawString("＠", font1, Brushes.Black, 122 * _slpix, (sey10 + 1) * _slpix)
        g.DrawString("金額", font1, Brushes.Black, 136 * _slpix, (sey10 + 1) * _slpix)

        g.DrawString("確認項目（製品実現の計画内容）", font4, Brushes.Black, 183 * _slpix, (sey0 + 2) * _slpix)
        ' The 7-unit check columns are too narrow for one line, so the caption is split with a
        ' line break and drawn in the 7-point font.
        g.DrawString("見積" & ControlChars.NewLine & "確認", font7, Brushes.Black, slx18 * _slpix, (sey15 + 1) * _slpix)
        g.DrawString("受注" & ControlChars.NewLine & "確認", font7, Brushes.Black, slx19 * _slpix, (sey15 + 1) * _slpix)
        g.DrawString("見積" & ControlChars.NewLine & "確認", font7, Brushes.Black, slx22 * _slpix, (sey15 + 1) * _slpix)
        g.DrawString("受注" & ControlChars.NewLine & "確認", font7, Brushes.Black, slx23 * _slpix, (sey15 + 1) * _slpix)

        g.DrawString("材料費", font1, Brushes.Black, slx1 * _slpix, (sey12 + 1) * _slpix)
        g.DrawString("熱処理費", font1, Brushes.Black, slx1 * _slpix + slw1 * _slpix, (sey12 + 1) * _slpix)
        g.DrawString("加工費", font1, Brushes.Black, slx1 * _slpix + slw1 * _slpix * 2, (sey12 + 1) * _slpix)
        g.DrawString("表面処理", font1, Brushes.Black, slx1 * _slpix + slw1 * _slpix * 3, (sey12 + 1) * _slpix)
        g.DrawString("管理費", font1, Brushes.Black, slx1 * _slpix + slw1 * _slpix * 4, (sey12 + 1) * _slpix)
        g.DrawString("その他", font1, Brushes.Black, slx1 * _slpix + slw1 * _slpix * 5, (sey12 + 1) * _slpix)
        g.DrawString("合計", font1, Brushes.Black, slx1 * _slpix + slw1 * _slpix * 6, (sey12 + 1) * _slpix)

        g.DrawString("見　積", font1, Brushes.Black, 45 * _slpix, (sey13 + 1) * _slpix)
        g.DrawString("受　注", font1, Brushes.Black, 110 * _slpix, (sey13 + 1) * _slpix)

        g.DrawString("承認", font1, Brushes.Black, slx1 * _slpix, (sey14 + 1) * _slpix)
        g.DrawString("調査", font1, Brushes.Black, slx1 * _slpix + slw2 * _slpix, (sey14 + 1) * _slpix)
        g.DrawString("担当", font1, Brushes.Black, slx1 * _slpix + slw2 * _slpix * 2, (sey14 + 1) * _slpix)
        g.DrawString("承認", font1, Brushes.Black, slx1 * _slpix + slw2 * _slpix * 3, (sey14 + 1) * _slpix)
        g.DrawString("調査", font1, Brushes.Black, slx1 * _slpix + slw2 * _slpix * 4, (sey14 + 1) * _slpix)
        g.DrawString("担当", font1, Brushes.Black, slx1 * _slpix + slw2 * _slpix * 5, (sey14 + 1) * _slpix)

        g.DrawString("項   目", font1, Brushes.Black, 156 * _slpix, (sey15 + 2) * _slpix)
        g.DrawString("備　 考", font1, Brushes.Black, 196 * _slpix, (sey15 + 2) * _slpix)

        g.DrawString("項   目", font1, Brushes.Black, 224 * _slpix, (sey15 + 2) * _slpix)
        g.DrawString("備　 考", font1, Brushes.Black, 264 * _slpix, (sey15 + 2) * _slpix)

        g.DrawString("備　 考", font1, Brushes.Black, slx12 * _slpix, (sey12 + 1) * _slpix)

        ' Captions for the six boxes between sey5 and sey6, listed from right to left. Item ij is
        ' drawn at x = 131 - 19 * ij, so 熱処理費 lands at 131 and ＠kg at 36.
        al = New Collections.ArrayList()
        al.Add("熱処理費")
        al.Add("＠/kg")
        al.Add("材料費")
        al.Add("その他")
        al.Add("＠cut")
        al.Add("＠kg")

        For ij = 0 To 5
            g.DrawString(al(ij), font1, Brushes.Black, (slx12 - slw1) * _slpix - slw1 * _slpix * ij, (sey5 + 1) * _slpix)
        Next
        ' Underline from x = 65 to 135 at y = 20, below the caption row that starts at y = 12.
        g.DrawLine(blackPen, 65 * _slpix, 20 * _slpix, 135 * _slpix, 20 * _slpix)

        ' Divider at slx12 over the full frame height. It separates the cost area from the
        ' checklist.
        g.DrawLine(blackPen, slx12 * _slpix, sey0 * _slpix, slx12 * _slpix, sey20 * _slpix)

        g.Dispose()
        ' Every pen and font created in this call is released here, after all drawing is done.
        For Each res As IDisposable In New IDisposable() {blackPen, blackPen1, blackPen2, font0, font1, font2, font3, fontth, font7, font4}
            res.Dispose()
        Next

    End Sub


    '''<summary>
    '''スクリーン上とプリンタ上の1ドットの比
    '''</summary>
    Public Property slpix() As Integer
        Get
            Return _slpix
        End Get
        Set(ByVal Value As Integer)
            ' Writes the shared scale with no range check: the value applies to every instance and
            ' to selmade, and 0 collapses all geometry to zero.
            _slpix = Value
        End Set
    End Property

    ''' <summary>
    ''' Overwrites the shared _TXT_NUM13, so the last call on any instance wins.
    ''' </summary>
    Public Sub txt13(ByVal st13 As Integer)
        _TXT_NUM13 = st13
    End Sub
End Class
