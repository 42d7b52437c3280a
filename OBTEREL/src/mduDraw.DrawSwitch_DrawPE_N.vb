' Writes drawing symbols to a file that is already open, one record per shape. Each record is a
' line holding a command number, then a line with that shape's numbers; text records add a third
' line holding the text itself. DrawSwitch and DrawSwi build switch-like symbols from a slanted
' blade anchored at (bgx, bgy), adding rr records, bars or crossed strokes. DrawPE_N builds boxed
' meter symbols with labels, and LenB supplies the byte count that each text record writes before
' its text. Nothing is written when a selector matches no case.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module mduDraw

    '====================================================
    '闸开关
    '====================================================
    Private Sub DrawSwitch(ByRef iFilenum As Short, ByRef ww As Short, ByRef rr As Short, ByRef ang As Single, ByRef Ver As Short, ByRef bgx As Single, ByRef bgy As Single, ByRef nPenWid As Short)
        ' The module-level iDef_KG_Draw picks one of three layouts. Each line here sets nPenWid to
        ' 2 first, and because nPenWid is passed ByRef, the caller's variable holds 2 afterwards.
        ' In every layout the blade runs from (bgx+ww, bgy) to (bgx, bgy+ww·tan(ang)), with ang in
        ' radians as Math.Tan expects.
        Dim iCommand As Short
        Dim nx1 As Single
        Dim ny1 As Single
        Dim nx2 As Single
        Dim ny2 As Single

        '压力开关
        Select Case iDef_KG_Draw
            Case 1
                iCommand = 5
                ' Two command-5 records each carry a point and rr. The points sit rr in from each
                ' end of the ww span: with bgx=0, ww=40 and rr=3 they fall at x=3 and x=37.
                nx1 = bgx + rr : ny1 = bgy
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nx1, ny1, rr)
                iCommand = 5
                nx1 = (bgx + ww) - rr : ny1 = bgy
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nx1, ny1, rr)

                iCommand = 102
                nPenWid = 2
                nx1 = bgx + ww : ny1 = bgy
                nx2 = bgx : ny2 = bgy + ww * System.Math.Tan(ang)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 102
                nPenWid = 2
                ' A short vertical tick hangs under the blade at a quarter of its width. It starts
                ' three quarters of the way down the blade's rise and is ww/6 long: with ww=40 and
                ' tan(ang)=0.5 it spans x=bgx+10 from bgy+15 to about bgy+21.67.
                nx1 = bgx + ww / 4 : ny1 = bgy + ww * System.Math.Tan(ang) * 3 / 4
                nx2 = bgx + ww / 4 : ny2 = bgy + ww * System.Math.Tan(ang) * 3 / 4 + ww / 6
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)
            Case 2
                iCommand = 102
                nPenWid = 2
                ' A vertical bar of height Ver, centred on bgy, sits at the blade's left end.
                nx1 = bgx : ny1 = bgy - Ver / 2
                nx2 = bgx : ny2 = bgy + Ver / 2
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 102
                nPenWid = 2
                nx1 = bgx + ww : ny1 = bgy
                nx2 = bgx : ny2 = bgy + ww * System.Math.Tan(ang)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)
            Case 3
                iCommand = 5
                ' This is the same rr record as the first one in layout 1, followed by layout 2's
                ' bar and blade.
                nx1 = bgx + rr : ny1 = bgy
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nx1, ny1, rr)

                iCommand = 102
                nPenWid = 2
                nx1 = bgx : ny1 = bgy - Ver / 2
                nx2 = bgx : ny2 = bgy + Ver / 2
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 102
                nPenWid = 2
                nx1 = bgx + ww : ny1 = bgy
                nx2 = bgx : ny2 = bgy + ww * System.Math.Tan(ang)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)
        End Select
    End Sub

    '====================================================
    'BH 闸，偏压开关，视镜
    '====================================================
    Private Sub DrawSwi(ByRef iFilenum As Short, ByRef IType As Short, ByRef ww As Short, ByRef rr As Short, ByRef ang As Single, ByRef Ver As Short, ByRef bgx As Single, ByRef bgy As Single, ByRef nPenWid As Short)
        ' IType chooses the symbol. Case 1 draws its bar with the caller's pen width, then sets
        ' nPenWid to 2 for the blade, so the caller's variable ends at 2. Case 2 does the same
        ' after its first stroke, and case 3 never changes nPenWid.
        Dim iCommand As Short
        Dim nx1 As Single
        Dim ny1 As Single
        Dim nx2 As Single
        Dim ny2 As Single

        '闸
        Select Case IType
            Case 1
                iCommand = 102
                nx1 = bgx : ny1 = bgy - Ver / 2
                nx2 = bgx : ny2 = bgy + Ver / 2
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 102
                nPenWid = 2
                nx1 = bgx + ww : ny1 = bgy
                nx2 = bgx : ny2 = bgy + ww * System.Math.Tan(ang)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)
            Case 2
                iCommand = 102
                ' Two diagonals of a square Ver/2 wide and Ver/2 tall, starting at bgx, cross to
                ' form an X. With Ver=20 they run from (bgx, bgy-5) to (bgx+10, bgy+5) and from
                ' (bgx, bgy+5) to (bgx+10, bgy-5).
                nx1 = bgx : ny1 = bgy - Ver / 4
                nx2 = bgx + Ver / 2 : ny2 = bgy + Ver / 4
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 102
                nPenWid = 2
                nx1 = bgx : ny1 = bgy + Ver / 4
                nx2 = bgx + Ver / 2 : ny2 = bgy - Ver / 4
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 102
                nPenWid = 2
                nx1 = bgx + ww : ny1 = bgy
                nx2 = bgx : ny2 = bgy + ww * System.Math.Tan(ang)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)
            Case 3
                iCommand = 102
                ' This is the same X as case 2, but every stroke here keeps the caller's pen
                ' width.
                nx1 = bgx : ny1 = bgy - Ver / 4
                nx2 = bgx + Ver / 2 : ny2 = bgy + Ver / 4
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 102
                nx1 = bgx : ny1 = bgy + Ver / 4
                nx2 = bgx + Ver / 2 : ny2 = bgy - Ver / 4
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 102
                nx1 = bgx + ww : ny1 = bgy
                nx2 = bgx : ny2 = bgy + ww * System.Math.Tan(ang)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

                iCommand = 5
                ' The point is the blade's midpoint, halfway between (bgx+ww, bgy) and (bgx,
                ' bgy+ww·tan(ang)), and the radius is 2.5 times rr.
                nx1 = bgx + ww / 2 : ny1 = bgy + ww / 2 * System.Math.Tan(ang)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nx1, ny1, rr * 2.5)
        End Select
    End Sub

    '====================================================
    '功率表
    '====================================================
    Private Sub DrawPE_N(ByVal iFilenum As Short, ByRef lngS As Short, ByVal ww As Short, ByVal Ver As Short, ByVal bgx As Single, ByVal bgy As Single, ByVal nPenWid As Short, ByVal Txt As String, ByVal ww_txt As Short, ByVal hh_txt As Short, ByVal arf As Single)
        ' lngS picks the layout: 1 gives a box with a row of labels, 2 gives four small boxes, and
        ' any other value gives a meter box, drawn only when gblnDrawXinHao is True. nSmoothCount
        ' and fafj are fixed values written into every text record.
        Dim iCommand As Short
        Dim nSmoothCount As Short = 3
        Dim fafj As Short = 1
        Dim nLength As Short
        Dim Tx As String
        Dim nx1 As Single
        Dim ny1 As Single
        Dim nx2 As Single
        Dim ny2 As Single
        Dim i As Short

        If lngS = 1 Then
            '三层
            iCommand = 102
            ' Four lines outline a box ww wide and Ver tall, centred vertically on bgy, drawn in
            ' the order top, left, bottom, right.
            nx1 = bgx : ny1 = bgy - Ver / 2
            nx2 = bgx + ww : ny2 = bgy - Ver / 2
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

            iCommand = 102
            nx1 = bgx : ny1 = bgy - Ver / 2
            nx2 = bgx : ny2 = bgy + Ver / 2
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

            iCommand = 102
            nx1 = bgx : ny1 = bgy + Ver / 2
            nx2 = bgx + ww : ny2 = bgy + Ver / 2
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

            iCommand = 102
            nx1 = bgx + ww : ny1 = bgy + Ver / 2
            nx2 = bgx + ww : ny2 = bgy - Ver / 2
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nPenWid, nx1, ny1, nx2, ny2)

            For i = 1 To 5
                iCommand = 9
                ' Five "0" labels are spaced ww/5 apart and each is shifted ww/20 to the right.
                ' They are raised to 4/5·Ver above bgy, so they sit above the box top at Ver/2.
                ' With ww=100 they start at bgx+5, 25, 45, 65 and 85.
                nx1 = bgx + ww * 2 * (i - 1) / 10 + ww / 20
                ny1 = bgy - Ver * 4 / 5
                Tx = "0" : nLength = LenB(Tx)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nSmoothCount, fafj, nx1, ny1, ww_txt, hh_txt, arf, nLength)
                If Trim(Tx) = "" Then Tx = "未选择"
                PrintLine(iFilenum, Tx)
            Next i

            iCommand = 9
            ' The caller's Txt goes just past the box's right edge, at the same height as the row
            ' of zeros.
            nx1 = bgx + ww + ww / 20
            ny1 = bgy - Ver * 4 / 5
            Tx = Txt : nLength = LenB(Tx)
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nSmoothCount, fafj, nx1, ny1, ww_txt, hh_txt, arf, nLength)
            ' A blank Txt is replaced by the placeholder, so the printed text line is never empty.
            If Trim(Tx) = "" Then Tx = "未选择"
            PrintLine(iFilenum, Tx)

        ElseIf lngS = 2 Then
            '快速图例
            For i = 1 To 4
                iCommand = 113
                ' Each command-113 record carries two corner points. Each box is a Ver-sided
                ' square, and the boxes step 6·Ver/5 apart, leaving a Ver/5 gap between them. With
                ' Ver=10 their left edges are bgx, bgx+12, bgx+24 and bgx+36.
                nx1 = bgx + (i - 1) * 6 * Ver / 5 : ny1 = bgy - Ver / 2
                nx2 = nx1 + Ver : ny2 = bgy + Ver / 2
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nx1, ny1, nx2, ny2)

                iCommand = 9
                ' Each label sits Ver/5 in from its box's left edge and above the box. The first
                ' three boxes get "A" and the fourth gets "V".
                nx1 = nx1 + Ver / 5
                ny1 = bgy - Ver * 4 / 5
                If i = 4 Then
                    Tx = "V"
                Else
                    Tx = "A"
                End If
                nLength = LenB(Tx)
                WriteLine(iFilenum, iCommand)
                WriteLine(iFilenum, nSmoothCount, fafj, nx1, ny1, ww_txt, hh_txt, arf, nLength)
                If Trim(Tx) = "" Then Tx = "未选择"
                PrintLine(iFilenum, Tx)
            Next i
        Else
            ' When gblnDrawXinHao is False, the method returns without writing anything.
            If gblnDrawXinHao = False Then Exit Sub

            '电能表
            iCommand = 113
            nx1 = bgx : ny1 = bgy - Ver / 2
            nx2 = nx1 + ww : ny2 = bgy + Ver / 2
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nx1, ny1, nx2, ny2)

            ' iCommand still holds 113, so this second record marks a full-width lower band
            ' running from bgy+Ver/5 to the bottom edge.
            nx1 = bgx : ny1 = bgy + Ver / 5
            nx2 = nx1 + ww : ny2 = bgy + Ver / 2
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nx1, ny1, nx2, ny2)

            '=================================================================================
            '增加电表型号
            iCommand = 9
            ' nx1 still holds bgx from the band record, so "kwh" lands at bgx+ww/5, at height
            ' bgy-Ver/3.
            nx1 = nx1 + ww / 5 : ny1 = bgy - Ver / 3
            Tx = "kwh" : nLength = LenB(Tx)
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nSmoothCount, fafj, nx1, ny1, ww_txt, hh_txt, arf, nLength)
            PrintLine(iFilenum, Tx)

            ' This position is relative to the previous label: bgx+ww/5-ww/2 = bgx-3·ww/10. With
            ' ww=50, the gstrXinHao text starts 15 units left of the box, on its bottom edge.
            ' iCommand is still 9 here.
            nx1 = nx1 - ww / 2 : ny1 = bgy + Ver / 2
            Tx = gstrXinHao : nLength = LenB(Tx)
            WriteLine(iFilenum, iCommand)
            WriteLine(iFilenum, nSmoothCount, fafj, nx1, ny1, ww_txt, hh_txt, arf, nLength)
            If Trim(Tx) = "" Then Tx = "未选择"
            PrintLine(iFilenum, Tx)
            '=================================================================================
        End If
    End Sub

    '求取字符串的长度，返回byte数
    Public Function LenB(ByVal oString As String) As Integer
        ' LenB counts bytes, not characters, using Encoding.Default, so the result depends on the
        ' platform's default encoding. "kwh" gives 3, while non-ASCII text can take several bytes
        ' per character. DrawPE_N writes this count before each text line it prints.
        Dim utfun As System.Text.Encoding = System.Text.Encoding.Default
        Dim temp As Byte() = utfun.GetBytes(oString)   '这里将根据字符编码进行转换
        Dim oSTringLen As Integer = temp.Length    '得到的长度，byte[]的长度也就是字节数的长度
        Return oSTringLen
    End Function

End Module
