Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

''' <summary>
''' Turns a tube index and a standard-or-ledger flag into a fixed label of the form
''' series-kind-size(Φ outer diameter × wall thickness × length), using one If/ElseIf chain per
''' kind. The function keeps no state and reads nothing from its ClsBK base, so repeated calls with
''' the same arguments give the same string. Exactly one branch assigns the function name on every
''' path, so the result is never Nothing.
''' </summary>
Public Class Jsj_FunctionSH
    Inherits ClsBK '公共调用


#Region "查找钢管类型"
    ''' <summary>
    ''' 钢管类型较多单独编写函数调用
    ''' </summary>
    ''' <param name="nMark">钢管序号</param>
    ''' <param name="nType">0立杆1横杆</param>
    ''' <returns>钢管类型</returns>
    Public Function GetSteelTubeType(nMark As Integer, nType As Integer) As String
        ' Any nType other than 0, including negative values, takes the ledger branch, not just 1.
        If nType = 0 Then

            ' Indexes are positional: standards run A 0-5, B 6-11, the 2.0M tube 12, SH-A 13-16,
            ' SH-B 17-20, Bs 21-26 and Bi 27-32. Inserting an entry renumbers every later index.
            If nMark = 0 Then
                ' For standards the size in the label equals the length in parentheses, so
                ' A-LG-500 is 500 long, unlike the ledger labels below.
                GetSteelTubeType = "A-LG-500(Φ60×3.2×500)"
            ElseIf nMark = 1 Then
                GetSteelTubeType = "A-LG-1000(Φ60×3.2×1000)"
            ElseIf nMark = 2 Then
                GetSteelTubeType = "A-LG-1500(Φ60×3.2×1500)"
            ElseIf nMark = 3 Then
                GetSteelTubeType = "A-LG-2000(Φ60×3.2×2000)"
            ElseIf nMark = 4 Then
                GetSteelTubeType = "A-LG-2500(Φ60×3.2×2500)"
            ElseIf nMark = 5 Then
                GetSteelTubeType = "A-LG-3000(Φ60×3.2×3000)"
            ElseIf nMark = 6 Then
                GetSteelTubeType = "B-LG-500(Φ48×3.2×500)"
            ElseIf nMark = 7 Then
                GetSteelTubeType = "B-LG-1000(Φ48×3.2×1000)"
            ElseIf nMark = 8 Then
                GetSteelTubeType = "B-LG-1500(Φ48×3.2×1500)"
            ElseIf nMark = 9 Then
                GetSteelTubeType = "B-LG-2000(Φ48×3.2×2000)"
            ElseIf nMark = 10 Then
                GetSteelTubeType = "B-LG-2500(Φ48×3.2×2500)"
            ElseIf nMark = 11 Then
                GetSteelTubeType = "B-LG-3000(Φ48×3.2×3000)"
            ElseIf nMark = 12 Then
                ' This single entry uses a Φ48.3 diameter with a 3.2 wall, where the B standards
                ' use Φ48 with the same wall; its length 2000 matches the 2.0M label.
                GetSteelTubeType = "2.0M(Φ48.3×3.2×2000)"
            ElseIf nMark = 13 Then
                ' The SH standards step by 600 rather than 500 and stop at 2400, giving four sizes
                ' where the A and B series have six.
                GetSteelTubeType = "SH-A-LG-600(Φ60×3.2×600)"
            ElseIf nMark = 14 Then
                GetSteelTubeType = "SH-A-LG-1200(Φ60×3.2×1200)"
            ElseIf nMark = 15 Then
                GetSteelTubeType = "SH-A-LG-1800(Φ60×3.2×1800)"
            ElseIf nMark = 16 Then
                GetSteelTubeType = "SH-A-LG-2400(Φ60×3.2×2400)"
            ElseIf nMark = 17 Then
                GetSteelTubeType = "SH-B-LG-600(Φ48×3.2×600)"
            ElseIf nMark = 18 Then
                GetSteelTubeType = "SH-B-LG-1200(Φ48×3.2×1200)"
            ElseIf nMark = 19 Then
                GetSteelTubeType = "SH-B-LG-1800(Φ48×3.2×1800)"
            ElseIf nMark = 20 Then
                GetSteelTubeType = "SH-B-LG-2400(Φ48×3.2×2400)"
            ElseIf nMark = 21 Then
                ' Bs keeps the A and B lengths but drops the wall to 2.7 on a Φ48 tube.
                GetSteelTubeType = "Bs-LG-500(Φ48×2.7×500)"
            ElseIf nMark = 22 Then
                GetSteelTubeType = "Bs-LG-1000(Φ48×2.7×1000)"
            ElseIf nMark = 23 Then
                GetSteelTubeType = "Bs-LG-1500(Φ48×2.7×1500)"
            ElseIf nMark = 24 Then
                GetSteelTubeType = "Bs-LG-2000(Φ48×2.7×2000)"
            ElseIf nMark = 25 Then
                GetSteelTubeType = "Bs-LG-2500(Φ48×2.7×2500)"
            ElseIf nMark = 26 Then
                GetSteelTubeType = "Bs-LG-3000(Φ48×2.7×3000)"
            ElseIf nMark = 27 Then
                ' Bi matches Bs in diameter and lengths but uses a 2.75 wall.
                GetSteelTubeType = "Bi-LG-500(Φ48×2.75×500)"
            ElseIf nMark = 28 Then
                GetSteelTubeType = "Bi-LG-1000(Φ48×2.75×1000)"
            ElseIf nMark = 29 Then
                GetSteelTubeType = "Bi-LG-1500(Φ48×2.75×1500)"
            ElseIf nMark = 30 Then
                GetSteelTubeType = "Bi-LG-2000(Φ48×2.75×2000)"
            ElseIf nMark = 31 Then
                GetSteelTubeType = "Bi-LG-2500(Φ48×2.75×2500)"
            Else
                ' The Else takes index 32 and also every index above 32 or below 0, so nMark = 40
                ' or nMark = -1 both return Bi-LG-3000 without any error.
                GetSteelTubeType = "Bi-LG-3000(Φ48×2.75×3000)"
            End If

        Else

            ' Ledger indexes run A 0-6, B 7-13, the 1.57M and 2.57M tubes 14-15, SH-A 16-21, Ab
            ' 22-28 and Ai 29-35. Inserting an entry renumbers every later index.
            If nMark = 0 Then
                ' In the series labels the tube length is the nominal size less 60. For example,
                ' A-SG-300 is 240 long and SH-A-SG-2400 is 2340 long. The 1.57M and 2.57M labels
                ' carry no such offset.
                GetSteelTubeType = "A-SG-300(Φ48×2.5×240)"
            ElseIf nMark = 1 Then
                GetSteelTubeType = "A-SG-600(Φ48×2.5×540)"
            ElseIf nMark = 2 Then
                GetSteelTubeType = "A-SG-900(Φ48×2.5×840)"
            ElseIf nMark = 3 Then
                GetSteelTubeType = "A-SG-1200(Φ48×2.5×1140)"
            ElseIf nMark = 4 Then
                GetSteelTubeType = "A-SG-1500(Φ48×2.5×1440)"
            ElseIf nMark = 5 Then
                GetSteelTubeType = "A-SG-1800(Φ48×2.5×1740)"
            ElseIf nMark = 6 Then
                GetSteelTubeType = "A-SG-2000(Φ48×2.5×1940)"
            ElseIf nMark = 7 Then
                ' B ledgers repeat the A sizes and lengths with a Φ42 tube instead of Φ48, keeping
                ' the 2.5 wall.
                GetSteelTubeType = "B-SG-300(Φ42×2.5×240)"
            ElseIf nMark = 8 Then
                GetSteelTubeType = "B-SG-600(Φ42×2.5×540)"
            ElseIf nMark = 9 Then
                GetSteelTubeType = "B-SG-900(Φ42×2.5×840)"
            ElseIf nMark = 10 Then
                GetSteelTubeType = "B-SG-1200(Φ42×2.5×1140)"
            ElseIf nMark = 11 Then
                GetSteelTubeType = "B-SG-1500(Φ42×2.5×1440)"
            ElseIf nMark = 12 Then
                GetSteelTubeType = "B-SG-1800(Φ42×2.5×1740)"
            ElseIf nMark = 13 Then
                GetSteelTubeType = "B-SG-2000(Φ42×2.5×1940)"
            ElseIf nMark = 14 Then
                ' Here the size is written in metres with the Chinese ledger word, and the length
                ' in parentheses is that figure times 1000: 1.57 gives 1570.
                GetSteelTubeType = "1.57M横杆(Φ48.3×3.2×1570)"
            ElseIf nMark = 15 Then
                GetSteelTubeType = "2.57M横杆(Φ48.3×3.2×2570)"

            ElseIf nMark = 16 Then
                ' The SH-A ledgers start at 600 with no 300 size, and their largest size is 2400
                ' rather than 2000. They also use a 3.2 wall where the A ledgers use 2.5.
                GetSteelTubeType = "SH-A-SG-600(Φ48×3.2×540)"
            ElseIf nMark = 17 Then
                GetSteelTubeType = "SH-A-SG-900(Φ48×3.2×840)"
            ElseIf nMark = 18 Then
                GetSteelTubeType = "SH-A-SG-1200(Φ48×3.2×1140)"
            ElseIf nMark = 19 Then
                GetSteelTubeType = "SH-A-SG-1500(Φ48×3.2×1440)"
            ElseIf nMark = 20 Then
                GetSteelTubeType = "SH-A-SG-1800(Φ48×3.2×1740)"
            ElseIf nMark = 21 Then
                GetSteelTubeType = "SH-A-SG-2400(Φ48×3.2×2340)"
            ElseIf nMark = 22 Then
                ' Ab repeats the seven A ledger sizes and lengths with a 2.7 wall on a Φ48 tube.
                GetSteelTubeType = "Ab-SG-300(Φ48×2.7×240)"
            ElseIf nMark = 23 Then
                GetSteelTubeType = "Ab-SG-600(Φ48×2.7×540)"
            ElseIf nMark = 24 Then
                GetSteelTubeType = "Ab-SG-900(Φ48×2.7×840)"
            ElseIf nMark = 25 Then
                GetSteelTubeType = "Ab-SG-1200(Φ48×2.7×1140)"
            ElseIf nMark = 26 Then
                GetSteelTubeType = "Ab-SG-1500(Φ48×2.7×1440)"
            ElseIf nMark = 27 Then
                GetSteelTubeType = "Ab-SG-1800(Φ48×2.7×1740)"
            ElseIf nMark = 28 Then
                GetSteelTubeType = "Ab-SG-2000(Φ48×2.7×1940)"
            ElseIf nMark = 29 Then
                ' Ai matches Ab except for a 2.75 wall.
                GetSteelTubeType = "Ai-SG-300(Φ48×2.75×240)"
            ElseIf nMark = 30 Then
                GetSteelTubeType = "Ai-SG-600(Φ48×2.75×540)"
            ElseIf nMark = 31 Then
                GetSteelTubeType = "Ai-SG-900(Φ48×2.75×840)"
            ElseIf nMark = 32 Then
                GetSteelTubeType = "Ai-SG-1200(Φ48×2.75×1140)"
            ElseIf nMark = 33 Then
                GetSteelTubeType = "Ai-SG-1500(Φ48×2.75×1440)"
            ElseIf nMark = 34 Then
                GetSteelTubeType = "Ai-SG-1800(Φ48×2.75×1740)"
            Else
                ' As in the standard branch, the Else takes index 35 and any index outside 0-35,
                ' so an unknown ledger index yields Ai-SG-2000 instead of failing.
                GetSteelTubeType = "Ai-SG-2000(Φ48×2.75×1940)"
            End If
        End If
    End Function
#End Region

End Class
