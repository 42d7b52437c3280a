''' <summary>
''' Turns an integer member index and a category code into a catalogue label for disc-lock scaffold
''' tubes. It is built from three independent lookup tables with no fields or shared state, so the
''' calls may come in any order. GetSteelTubeType gives full labels with section and cut length.
''' GetSteelTubeTypeWK gives a second catalogue's length-coded labels plus bare pipe sections, and
''' GetSteelTubeTypeLK gives short codes. Every chain ends in an Else, so an index past the last
''' listed case, or a negative one, gets the final label rather than failing.
''' </summary>
Public Class Jsj_Function
    Inherits ClsBK
#Region "标准段杆件匹配"
    ''' <summary>
    ''' Returns the full label for a member. nType 0 selects uprights, and every other value, not
    ''' only 1, selects horizontals. Uprights come in blocks by series. Indices 0-5 and 6-11 each
    ''' run from 500 to 3000 in 500 steps. In the first block the length is (nMark + 1) × 500, so
    ''' nMark 3 gives 2000. In the second it is (nMark − 5) × 500, so nMark 9 gives 2000.
    ''' </summary>
    Public Function GetSteelTubeType(nMark As Integer, nType As Integer) As String    'nType:0-立杆，1-水平杆  nMark:杆件序号
        ' Every branch below ends in an Else that overwrites this value, so the function never
        ' returns an empty string.
        GetSteelTubeType = ""
        If nType = 0 Then   '立杆
            ' Indices 0-5 are the Φ60×3.2 series, and 6-11 repeat the same six lengths in Φ48×3.2.
            If nMark = 0 Then
                GetSteelTubeType = "A-LG-500(Φ60×3.2×500)"  '锁盘立杆
            ElseIf nMark = 1 Then
                GetSteelTubeType = "A-LG-1000(Φ60×3.2×1000)"   '锁盘立杆 间距1000
            ElseIf nMark = 2 Then
                GetSteelTubeType = "A-LG-1500(Φ60×3.2×1500)"   '锁盘立杆 间距1500
            ElseIf nMark = 3 Then
                GetSteelTubeType = "A-LG-2000(Φ60×3.2×2000)"   '锁盘立杆 间距1000
            ElseIf nMark = 4 Then
                GetSteelTubeType = "A-LG-2500(Φ60×3.2×2500)"   '锁盘立杆 间距1500
            ElseIf nMark = 5 Then
                GetSteelTubeType = "A-LG-3000(Φ60×3.2×3000)"   '锁盘立杆 间距1500
            ElseIf nMark = 6 Then
                GetSteelTubeType = "B-LG-500(Φ48×3.2×500)"  '锁盘立杆
            ElseIf nMark = 7 Then
                GetSteelTubeType = "B-LG-1000(Φ48×3.2×1000)"   '锁盘立杆 间距1000
            ElseIf nMark = 8 Then
                GetSteelTubeType = "B-LG-1500(Φ48×3.2×1500)"   '锁盘立杆 间距1500
            ElseIf nMark = 9 Then
                GetSteelTubeType = "B-LG-2000(Φ48×3.2×2000)"   '锁盘立杆 间距1000
            ElseIf nMark = 10 Then
                GetSteelTubeType = "B-LG-2500(Φ48×3.2×2500)"   '锁盘立杆 间距1500
            ElseIf nMark = 11 Then
                GetSteelTubeType = "B-LG-3000(Φ48×3.2×3000)"   '锁盘立杆 间距1500
            ElseIf nMark = 12 Then
                ' Index 12 stands alone between the series blocks: a Φ48.3×3.2 member 2000 long.
                GetSteelTubeType = "2.0M(Φ48.3×3.2×2000)"   '锁盘立杆 三跨梁立杆
            ElseIf nMark = 13 Then
                ' Indices 13-16 and 17-20 each hold four lengths in 600 steps, from 600 to 2400,
                ' in the Φ60 and Φ48 sections. In the first block, index − 12 gives the multiple
                ' of 600, so 15 gives 3 × 600 = 1800.
                GetSteelTubeType = "SH-A-LG-600(Φ60×3.2×600)"  '锁盘立杆 上横杆
            ElseIf nMark = 14 Then
                GetSteelTubeType = "SH-A-LG-1200(Φ60×3.2×1200)" '锁盘立杆 上横杆 间距1000
            ElseIf nMark = 15 Then
                GetSteelTubeType = "SH-A-LG-1800(Φ60×3.2×1800)"  '锁盘立杆 上横杆 间距1500
            ElseIf nMark = 16 Then
                GetSteelTubeType = "SH-A-LG-2400(Φ60×3.2×2400)"  '锁盘立杆 上横杆 间距1000
            ElseIf nMark = 17 Then
                GetSteelTubeType = "SH-B-LG-600(Φ48×3.2×600)"  '锁盘立杆 上横杆
            ElseIf nMark = 18 Then
                GetSteelTubeType = "SH-B-LG-1200(Φ48×3.2×1200)" '锁盘立杆 上横杆 间距1000
            ElseIf nMark = 19 Then
                GetSteelTubeType = "SH-B-LG-1800(Φ48×3.2×1800)"  '锁盘立杆 上横杆 间距1500
            ElseIf nMark = 20 Then
                GetSteelTubeType = "SH-B-LG-2400(Φ48×3.2×2400)"  '锁盘立杆 上横杆 间距1000

            ElseIf nMark = 21 Then
                ' Indices 21-26, and 27-31 together with the final Else, are two thin-wall Φ48
                ' series with 2.7 and 2.75 walls. Each again runs from 500 to 3000 in 500 steps.
                GetSteelTubeType = "Bs-LG-500(Φ48×2.7×500)"  '薄壁锁盘立杆
            ElseIf nMark = 22 Then
                GetSteelTubeType = "Bs-LG-1000(Φ48×2.7×1000)"   '薄壁锁盘立杆 间距1000
            ElseIf nMark = 23 Then
                GetSteelTubeType = "Bs-LG-1500(Φ48×2.7×1500)"   '薄壁锁盘立杆 间距1500
            ElseIf nMark = 24 Then
                GetSteelTubeType = "Bs-LG-2000(Φ48×2.7×2000)"   '薄壁锁盘立杆 间距1000
            ElseIf nMark = 25 Then
                GetSteelTubeType = "Bs-LG-2500(Φ48×2.7×2500)"   '薄壁锁盘立杆 间距1500
            ElseIf nMark = 26 Then
                GetSteelTubeType = "Bs-LG-3000(Φ48×2.7×3000)"   '薄壁锁盘立杆 间距1500
            ElseIf nMark = 27 Then
                GetSteelTubeType = "Bi-LG-500(Φ48×2.75×500)"  '薄壁锁盘立杆
            ElseIf nMark = 28 Then
                GetSteelTubeType = "Bi-LG-1000(Φ48×2.75×1000)"   '薄壁锁盘立杆 间距1000
            ElseIf nMark = 29 Then
                GetSteelTubeType = "Bi-LG-1500(Φ48×2.75×1500)"   '薄壁锁盘立杆 间距1500
            ElseIf nMark = 30 Then
                GetSteelTubeType = "Bi-LG-2000(Φ48×2.75×2000)"   '薄壁锁盘立杆 间距1000
            ElseIf nMark = 31 Then
                GetSteelTubeType = "Bi-LG-2500(Φ48×2.75×2500)"   '薄壁锁盘立杆 间距1500
            Else
                GetSteelTubeType = "Bi-LG-3000(Φ48×2.75×3000)"   '薄壁锁盘立杆 间距1500
            End If

        Else    ' 水平杆
            ' Horizontal labels give a nominal size, with a tube length 60 shorter in the
            ' brackets: 600 nominal gives 540, and 2000 gives 1940.
            If nMark = 0 Then
                GetSteelTubeType = "A-SG-300(Φ48×2.5×240)"
            ElseIf nMark = 1 Then
                GetSteelTubeType = "A-SG-600(Φ48×2.5×540)"   '水平杆间距600
            ElseIf nMark = 2 Then
                GetSteelTubeType = "A-SG-900(Φ48×2.5×840)"   '水平杆间距900
            ElseIf nMark = 3 Then
                GetSteelTubeType = "A-SG-1200(Φ48×2.5×1140)"   '水平杆间距1200
            ElseIf nMark = 4 Then
                GetSteelTubeType = "A-SG-1500(Φ48×2.5×1440)"   '水平杆间距1500
            ElseIf nMark = 5 Then
                GetSteelTubeType = "A-SG-1800(Φ48×2.5×1740)"
            ElseIf nMark = 6 Then
                GetSteelTubeType = "A-SG-2000(Φ48×2.5×1940)"
            ElseIf nMark = 7 Then
                ' Indices 7-13 repeat the seven sizes of 0-6, 300 to 2000, in the smaller Φ42
                ' section.
                GetSteelTubeType = "B-SG-300(Φ42×2.5×240)"
            ElseIf nMark = 8 Then
                GetSteelTubeType = "B-SG-600(Φ42×2.5×540)"   '水平杆间距600
            ElseIf nMark = 9 Then
                GetSteelTubeType = "B-SG-900(Φ42×2.5×840)"   '水平杆间距900
            ElseIf nMark = 10 Then
                GetSteelTubeType = "B-SG-1200(Φ42×2.5×1140)"   '水平杆间距1200
            ElseIf nMark = 11 Then
                GetSteelTubeType = "B-SG-1500(Φ42×2.5×1440)"   '水平杆间距1500
            ElseIf nMark = 12 Then
                GetSteelTubeType = "B-SG-1800(Φ42×2.5×1740)"
            ElseIf nMark = 13 Then
                GetSteelTubeType = "B-SG-2000(Φ42×2.5×1940)"
            ElseIf nMark = 14 Then
                ' Indices 14 and 15 are two Φ48.3×3.2 members named by metre length. Unlike the
                ' series around them, their bracketed length equals the named length.
                GetSteelTubeType = "1.57M横杆(Φ48.3×3.2×1570)"  '三跨圈梁模板梁底立杆 步距1300
            ElseIf nMark = 15 Then
                GetSteelTubeType = "2.57M横杆(Φ48.3×3.2×2570)"  '三跨圈梁模板梁底立杆 步距2300

            ElseIf nMark = 16 Then
                ' Indices 16-21 have no 300 size and end at 2400 instead of 2000, so their offset
                ' from the other series is not uniform. The 2400 size still keeps the minus-60
                ' rule, giving 2340.
                GetSteelTubeType = "SH-A-SG-600(Φ48×3.2×540)"   '水平杆间距600
            ElseIf nMark = 17 Then
                GetSteelTubeType = "SH-A-SG-900(Φ48×3.2×840)"   '水平杆间距900
            ElseIf nMark = 18 Then
                GetSteelTubeType = "SH-A-SG-1200(Φ48×3.2×1140)"   '水平杆间距1200
            ElseIf nMark = 19 Then
                GetSteelTubeType = "SH-A-SG-1500(Φ48×3.2×1440)"   '水平杆间距1500
            ElseIf nMark = 20 Then
                GetSteelTubeType = "SH-A-SG-1800(Φ48×3.2×1740)"
            ElseIf nMark = 21 Then
                GetSteelTubeType = "SH-A-SG-2400(Φ48×3.2×2340)"

            ElseIf nMark = 22 Then
                ' Indices 22-28 and 29-35 are the thin-wall horizontal series, with 2.7 and 2.75
                ' walls, each holding the seven sizes of 0-6.
                GetSteelTubeType = "Ab-SG-300(Φ48×2.7×240)"
            ElseIf nMark = 23 Then
                GetSteelTubeType = "Ab-SG-600(Φ48×2.7×540)"   '水平杆间距600
            ElseIf nMark = 24 Then
                GetSteelTubeType = "Ab-SG-900(Φ48×2.7×840)"   '水平杆间距900
            ElseIf nMark = 25 Then
                GetSteelTubeType = "Ab-SG-1200(Φ48×2.7×1140)"   '水平杆间距1200
            ElseIf nMark = 26 Then
                GetSteelTubeType = "Ab-SG-1500(Φ48×2.7×1440)"   '水平杆间距1500
            ElseIf nMark = 27 Then
                GetSteelTubeType = "Ab-SG-1800(Φ48×2.7×1740)"
            ElseIf nMark = 28 Then
                GetSteelTubeType = "Ab-SG-2000(Φ48×2.7×1940)"
            ElseIf nMark = 29 Then
                GetSteelTubeType = "Ai-SG-300(Φ48×2.75×240)"
            ElseIf nMark = 30 Then
                GetSteelTubeType = "Ai-SG-600(Φ48×2.75×540)"   '水平杆间距600
            ElseIf nMark = 31 Then
                GetSteelTubeType = "Ai-SG-900(Φ48×2.75×840)"   '水平杆间距900
            ElseIf nMark = 32 Then
                GetSteelTubeType = "Ai-SG-1200(Φ48×2.75×1140)"   '水平杆间距1200
            ElseIf nMark = 33 Then
                GetSteelTubeType = "Ai-SG-1500(Φ48×2.75×1440)"   '水平杆间距1500
            ElseIf nMark = 34 Then
                GetSteelTubeType = "Ai-SG-1800(Φ48×2.75×1740)"
            Else
                GetSteelTubeType = "Ai-SG-2000(Φ48×2.75×1940)"
            End If
        End If
    End Function

    '获取型材名称根据标准wk 不带括号规格
    Public Function GetSteelTubeTypeWK(nMark As Integer, nType As Integer) As String    'nType:0-立杆，1-水平杆  nMark:杆件序号
        ' Each category branch ends in an Else, and unknown categories get the text below, so this
        ' empty value is always replaced.
        GetSteelTubeTypeWK = ""
        ' Category 0 is uprights, 1 is horizontals, 2 is a separate JSPG horizontal group and 3 is
        ' bare pipe sections. Any other value returns the fixed text in the last Else rather than
        ' an empty string.
        If nType = 0 Then   '立杆
            ' The number after the series letter is one tenth of the bracketed length, so 120
            ' pairs with 1200. Indices 0-3 are series A in 600 steps from 1200 to 3000.
            If nMark = 0 Then
                GetSteelTubeTypeWK = "LG-A-120(1200)"  '锁盘立杆
            ElseIf nMark = 1 Then
                GetSteelTubeTypeWK = "LG-A-180(1800)"
            ElseIf nMark = 2 Then
                GetSteelTubeTypeWK = "LG-A-240(2400)"
            ElseIf nMark = 3 Then
                GetSteelTubeTypeWK = "LG-A-300(3000)"
            ElseIf nMark = 4 Then
                ' Indices 4-13 are series B, ten lengths from 800 to 3000 with uneven steps. Index
                ' 13, any value above it and any value below zero fall to 3000.
                GetSteelTubeTypeWK = "LG-B-80(800)"   '锁盘立杆 间距1000
            ElseIf nMark = 5 Then
                GetSteelTubeTypeWK = "LG-B-100(1000)"   '锁盘立杆 间距1500
            ElseIf nMark = 6 Then
                GetSteelTubeTypeWK = "LG-B-130(1300)"   '锁盘立杆 间距1000
            ElseIf nMark = 7 Then
                GetSteelTubeTypeWK = "LG-B-150(1500)"   '锁盘立杆 间距1500
            ElseIf nMark = 8 Then
                GetSteelTubeTypeWK = "LG-B-180(1800)"   '锁盘立杆 间距1500
            ElseIf nMark = 9 Then
                GetSteelTubeTypeWK = "LG-B-200(2000)"  '锁盘立杆
            ElseIf nMark = 10 Then
                GetSteelTubeTypeWK = "LG-B-230(2300)"
            ElseIf nMark = 11 Then
                GetSteelTubeTypeWK = "LG-B-250(2500)"   '锁盘立杆 间距1500
            ElseIf nMark = 12 Then
                GetSteelTubeTypeWK = "LG-B-280(2800)"   '锁盘立杆 间距1000
            Else
                GetSteelTubeTypeWK = "LG-B-300(3000)"   '锁盘立杆 间距1500
            End If
        ElseIf nType = 1 Then    ' 水平杆
            ' Indices 0-5 run from 300 to 1800 in 300 steps, so the length is (nMark + 1) × 300
            ' and nMark 3 gives 1200. Higher or negative indices stay at 1800.
            If nMark = 0 Then
                GetSteelTubeTypeWK = "SPG-30(300)"
            ElseIf nMark = 1 Then
                GetSteelTubeTypeWK = "SPG-60(600)"   '水平杆间距600
            ElseIf nMark = 2 Then
                GetSteelTubeTypeWK = "SPG-90(900)"   '水平杆间距900
            ElseIf nMark = 3 Then
                GetSteelTubeTypeWK = "SPG-120(1200)"   '水平杆间距1200
            ElseIf nMark = 4 Then
                GetSteelTubeTypeWK = "SPG-150(1500)"   '水平杆间距1500
            Else
                GetSteelTubeTypeWK = "SPG-180(1800)"
            End If
        ElseIf nType = 2 Then
            ' After 900 and 1200, indices 2 and 3 give labels that combine 1200 with 300 or with
            ' 600. Index 3, anything above it and anything below zero return the 1200+600 label.
            If nMark = 0 Then
                GetSteelTubeTypeWK = "JSPG-90(900)"
            ElseIf nMark = 1 Then
                GetSteelTubeTypeWK = "JSPG-120(1200)"   '水平杆间距600
            ElseIf nMark = 2 Then
                GetSteelTubeTypeWK = "JSPG-120+30(1200+300)"   '水平杆间距900

            Else
                GetSteelTubeTypeWK = "JSPG-120+60(1200+600)"   '水平杆间距900

            End If
        ElseIf nType = 3 Then
            ' Category 3 returns only diameter × wall with no length, in twelve entries at indices
            ' 0-11. Index 11 and any value outside 0-10 give Φ48×2.5.
            If nMark = 0 Then
                GetSteelTubeTypeWK = "Φ48×3.5"
            ElseIf nMark = 1 Then
                GetSteelTubeTypeWK = "Φ48×3.25."
            ElseIf nMark = 2 Then
                GetSteelTubeTypeWK = "Φ48×3.2"
            ElseIf nMark = 3 Then
                GetSteelTubeTypeWK = "Φ48×3.0"
            ElseIf nMark = 4 Then
                GetSteelTubeTypeWK = "Φ51×3.0"
            ElseIf nMark = 5 Then
                GetSteelTubeTypeWK = "Φ48×2.9"
            ElseIf nMark = 6 Then
                GetSteelTubeTypeWK = "Φ48×2.8"
            ElseIf nMark = 7 Then
                GetSteelTubeTypeWK = "Φ48.3×3.6"
            ElseIf nMark = 8 Then
                GetSteelTubeTypeWK = "Φ48.3×3.5"
            ElseIf nMark = 9 Then
                GetSteelTubeTypeWK = "Φ48×2.7."
            ElseIf nMark = 10 Then
                GetSteelTubeTypeWK = "Φ48×2.6"
            Else
                GetSteelTubeTypeWK = "Φ48×2.5"
            End If
        Else
            GetSteelTubeTypeWK = "选择错误"
        End If
    End Function

    '获取型材名称lk 不带括号规格
    Public Function GetSteelTubeTypeLK(nMark As Integer, nType As Integer) As String    'nType:0-立杆，1-水平杆  nMark:杆件序号
        ' Every path assigns a code, so the empty starting value is never returned.
        GetSteelTubeTypeLK = ""
        ' Only nType 0 gives uprights, and any other value, including 2 or 3, is treated as
        ' horizontal.
        If nType = 0 Then   '立杆
            ' Upright codes for indices 0-4 step by 60, from LG-60 to LG-300, so code = (nMark +
            ' 1) × 60 and nMark 2 gives LG-180.
            If nMark = 0 Then
                GetSteelTubeTypeLK = "LG-60"  '锁盘立杆
            ElseIf nMark = 1 Then
                GetSteelTubeTypeLK = "LG-120"   '锁盘立杆 间距1000
            ElseIf nMark = 2 Then
                GetSteelTubeTypeLK = "LG-180"   '锁盘立杆 间距1500
            ElseIf nMark = 3 Then
                GetSteelTubeTypeLK = "LG-240"   '锁盘立杆 间距1000
            ElseIf nMark = 4 Then
                GetSteelTubeTypeLK = "LG-300"   '锁盘立杆 间距1500
            Else
                ' Out-of-range indices do not get the longest upright, LG-300; they repeat the
                ' LG-180 of index 2.
                GetSteelTubeTypeLK = "LG-180" 'LG-180
            End If
        Else    ' 水平杆
            ' Horizontal codes for indices 0-7 rise unevenly: 30, 50, 60, 90, 120, 150, 180 and
            ' 240.
            If nMark = 0 Then
                GetSteelTubeTypeLK = "HG-30"
            ElseIf nMark = 1 Then
                GetSteelTubeTypeLK = "HG-50"   '水平杆间距600
            ElseIf nMark = 2 Then
                GetSteelTubeTypeLK = "HG-60"   '水平杆间距900
            ElseIf nMark = 3 Then
                GetSteelTubeTypeLK = "HG-90"   '水平杆间距1200
            ElseIf nMark = 4 Then
                GetSteelTubeTypeLK = "HG-120"   '水平杆间距1500
            ElseIf nMark = 5 Then
                GetSteelTubeTypeLK = "HG-150"
            ElseIf nMark = 6 Then
                GetSteelTubeTypeLK = "HG-180"
            ElseIf nMark = 7 Then
                GetSteelTubeTypeLK = "HG-240"
            Else
                ' Index 8 and above, and negative indices, return HG-180, the same as index 6,
                ' rather than the largest code, HG-240.
                GetSteelTubeTypeLK = "HG-180"
            End If
        End If
    End Function
#End Region
End Class
