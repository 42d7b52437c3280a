''' <summary>
''' Picks the report writer for a report type, as 009's clsOutPut.WriteJSS does; each writer
''' reads its result file from strWork (which ends with a path separator) and writes into frmBk.
''' A type with no Case here writes nothing.
''' </summary>
Public Class BookService
    Public Sub show(ByVal strPath As String, ByVal strWork As String, ByVal nType As Integer)
        ' 009's InsertBmp types through frmTestMyControl, which 009's Sub main makes.
        If frmTestMyControl Is Nothing Then
            frmTestMyControl = New SGJSnet.frmTestMyControl1
        End If
        Select Case nType
            Case 1 '锚杆 DangXXXX.TXT
                Dim clsJSS As New AnchorReportWriter
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 2 '水泥土墙规范计算公式
                Dim clsJSS As New Jkzh_2DS_Equ
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 3 '钢板桩锚拉 DangXXXX.TXT
                Dim clsJSS As New Jkzh_2DSteelMaoLa
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 4 '钢板桩/钢梁截面强度 DangXXXX.TXT
                Dim clsJSS As New Jkzh_2DSteelSec
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 5 '土钉墙位移 DangXXXX.TXT
                Dim clsJSS As New Jkzh_2DTDDisp
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 6 '土钉墙 TDXXXX.TXT
                Dim clsJSS As New Jkzh_2DTDing
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 7 '排桩/钢板桩/地下连续墙 DangXXXX.TXT
                Dim clsJSS As New Jkzh_2DWall
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 8 '梁配筋 CAL_XXXX.DAT
                Dim clsJSS As New Jkzh_BRein
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 9 '桩配筋 DangXXXX.TXT
                Dim clsJSS As New Jkzh_PileRein
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 10 '砼截面配筋 DangXXXX.TXT
                Dim clsJSS As New Jkzh_WallRein
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 11 'M法 DangXXXX.TXT
                Dim clsJSS As New MMethodReport
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 12 '挡土桩(墙)支撑规范计算公式
                Dim clsJSS As New RetainingWallFormulaWriter
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 13 'SMW工法 DangXXXX.TXT
                Dim clsJSS As New SmwCalculationReport
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 14 '放坡 POUXXXX.TXT
                Dim clsJSS As New jkzh_2DPou
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 15 '水泥土墙 ShuiXXXX.TXT
                Dim clsJSS As New jkzh_2DShui
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 16 '排桩/钢板桩/地下连续墙(简) DangXXXX.TXT
                Dim clsJSS As New jkzh_ZW_Simple
                clsJSS.WriteJiSuanShu(strPath, strWork)
            Case 22 '塔吊桩基础稳定性 DangXXXX.TXT
                Dim clsJSS As New PileFoundationReport
                clsJSS.WriteJiSuanShu(strPath, strWork)
        End Select
    End Sub
End Class
