' Writes the "calculation formulas" section of a report into the rich-text control on
' frmTestMyControl, choosing its content from the template name passed to DJSG_Equation. Most
' branches insert formula bitmaps from strBmpPath, separated by WriteSpace indents and one-space
' line strings. A few branches write the formulas and their symbol legends as text lines through
' WriteZWL_U_D instead. The branches for yhsj1, yhsj2, yhcw1, yhcw2, yhcw4 and yhcw5 take the
' bitmap name from the field strAddOptional, so it must hold the right name before the call; the
' method also opens tmppara.tmp through the shared fields strFileName and intFileNum and closes
' that file number at the end.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports DevExpress.Utils
Partial Public Class clsDJSGOutPut
    Inherits ClsBK
    ''' <summary>
    ''' Output always starts with the section heading, and the Select Case then appends one
    ''' template's formulas. Matching is an exact, case-sensitive comparison under the default
    ''' Option Compare Binary, so a name such as "yWSYR" must arrive with the same casing. A name
    ''' that matches no Case writes only the heading before the file is closed.
    ''' </summary>
    Private Sub DJSG_Equation(ByVal strCurMbNm As String)
        ' myrt1 is only a local handle to the form's MyRechTxt1. Its InsertLineString(" ", False)
        ' calls insert the one-space line that separates consecutive pictures in the branches
        ' below.
        Dim myrt1 As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' strFileName and intFileNum are class fields rather than locals, so this overwrites
        ' whatever other methods of the class left in them. strDataPath is concatenated directly,
        ' so it has to end with a path separator for the name to fall inside that folder.
        strFileName = strDataPath & "tmppara.tmp"
        ' FreeFile returns the next file number not in use, so the value depends on which files
        ' are still open. It is kept in intFileNum for the FileClose at the end.
        intFileNum = FreeFile()
        ' OpenMode.Input requires the file to exist; if it is missing, FileOpen throws and nothing
        ' below is written. The close at the end runs only when every call before it returns
        ' normally.
        FileOpen(intFileNum, strFileName, OpenMode.Input)

        ' The heading text reads "1. Calculation formulas". It is written before any branch, so
        ' every template name produces it.
        WriteT3("一、计算公式", False)
        '-------------------------------------------------------------------
        Select Case strCurMbNm
            ' Four formula pictures, d10.1 to d10.4. Each is followed by an indent, a one-space
            ' line and another indent, so the next item starts indented on a new line.
            Case "hwxjr"
                ' Every Pow_InsertBmpFile call in this method passes the same trailing arguments
                ' 100, 100, True, False. Branches differ only in which bitmap they load and in the
                ' spacing around it.
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d10.1.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d10.2.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d10.3.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d10.4.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                ' The note is one plain text line, not a picture. It gives η as 0.00014 for
                ' iron-chromium-aluminium wire and 0.00011 for nickel-chromium wire, so these
                ' values can be edited here without touching any bitmap file.
                myrt1.InsertLineString("(注:当电阻丝类型为铁铬铝时,η=0.00014;为镍铬时,η=0.00011)", False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
            ' Same pattern as the branch above with three pictures, d9.1 to d9.3. It ends on a
            ' one-space line and calls neither SetDefault nor SetHead_2.
            Case "djjrf" ' 电加热法     
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d9.1.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d9.2.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d9.3.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
            ' Unlike the multi-picture branches, the drqf group indents before the picture and
            ' then calls SetDefault and SetHead_2 after the last line. Whatever those calls set
            ' therefore applies to anything written after this section.
            Case "drqf1" '  单对地下式全面埋管法-热源放在暖棚中央-地下热源简图
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d8.1.1.bmp", 100, 100, True, False)

                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                Call SetHead_2(False)
            ' Two pictures with 8-space indents around the separating line. The drqf3 branch below
            ' repeats this layout with its own d8.3 files.
            Case "drqf2" '单对地上式全面埋管法-热源放在暖棚中央-地上热源简图
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d8.2.1.bmp", 100, 100, True, False)
                WriteSpace(8, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(8, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d8.2.2.bmp", 100, 100, True, False)

                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                Call SetHead_2(False)
            Case "drqf3" '单对地下式全面埋管法-热源放在暖棚一侧-地下热源简图
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d8.3.1.bmp", 100, 100, True, False)
                WriteSpace(8, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(8, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d8.3.2.bmp", 100, 100, True, False)

                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                Call SetHead_2(False)
            ' No pictures here: the single formula and its legend are written as text lines,
            ' starting with an empty line for spacing. Markers such as the ones in P&总& are passed
            ' to WriteZWL_U_D as they stand. Example: with P总 = 30 kW, η = 0.75 and P = 5 kW, the
            ' printed formula gives N = 30 / 3.75 = 8 heaters.
            Case "drqf4" '热气循环法 
                WriteZWL_U_D("", True, False)
                WriteZWL_U_D("  N = P&总& / ηP", True, False)
                WriteSpace(8, False)
                WriteZWL_U_D("  式中:", True, False)
                WriteZWL_U_D("          P&总&——所需总功率(kW)；", True, False)
                WriteZWL_U_D("          η  ——加热器效率；", True, False)
                WriteZWL_U_D("          P  ——加热器功率Ｐ(kW)；", True, False)
                WriteZWL_U_D("          N  ——加热器数量.", True, False)

                Call SetDefault(False)
                Call SetHead_2(False)
            ' Six pictures, d7.1 to d7.6. The last one is followed directly by the line string,
            ' without a trailing indent.
            Case "mgmbf"
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d7.1.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d7.2.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d7.3.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d7.4.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d7.5.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d7.6.bmp", 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
            ' Writes three related formula groups as text, each with its own legend, separated by
            ' empty lines. The first gives total heat loss Q0 as envelope loss Q1 plus ventilation
            ' loss Q2, or by the table method from Q100. The other two give fuel consumption and
            ' heater count derived from Q0.
            Case "npf" '暖棚、暖房、暖池法
                WriteZWL_U_D("     Q&0& = Q&1& + Q&2&", True, False)
                WriteZWL_U_D("     Q&1& = A·K·(T&b&-T&a&)", True, False)
                ' The /3.6 turns kJ per hour into watts, matching Q1. Example: for V = 100 m3, n =
                ' 2, c = 1 kJ/kg·K, ρ = 1.37 kg/m3 and a 10 K difference, Q2 = 100·2·1·1.37·10/3.6
                ' ≈ 761 W.
                WriteZWL_U_D("     Q&2& = V·n·c&a&·ρ&a&·(T&b&-T&a&)/3.6", True, False)
                WriteZWL_U_D("     查表法： Q&0& = αQ&100&V/100", True, False)
                WriteSpace(8, False)
                WriteZWL_U_D("式中:", True, False)
                WriteZWL_U_D("          Q&0&——暖棚总耗热量(W)；", True, False)
                WriteZWL_U_D("          Q&1&——通过围护结构各部位的散热量之和(W)；", True, False)
                WriteZWL_U_D("          Q&2&——由通风换气引起的热损失(W)；", True, False)
                WriteZWL_U_D("          Q&100&——每100m#2#暖棚耗热量(W)；", True, False)
                WriteZWL_U_D("          A  ——围护结构总面积(m2)；", True, False)
                WriteZWL_U_D("          K  ——围护结构平均传热系数(W/m.K)；", True, False)
                WriteZWL_U_D("          T&b&——棚内温度；", True, False)
                WriteZWL_U_D("          T&a&——室外气温；", True, False)
                WriteZWL_U_D("          V  ——暖棚体积(m3)；", True, False)
                WriteZWL_U_D("          c&a&——空气比热容，取1kJ/kg·K；", True, False)
                WriteZWL_U_D("          ρ&a&——空气的表观密度（容重），取1.37kg/m3；", True, False)
                WriteZWL_U_D("          α  ——散热系数；", True, False)
                WriteZWL_U_D("          n  ——每小时换气次数，一般按二次计算。", True, False)
                WriteZWL_U_D("", True, False)
                ' Q0 is in watts, and ×3.6 converts it to kJ per hour, so dividing by ηR in kJ/kg
                ' gives kg/h. Example: for Q0 = 10000 W, η = 0.8 and R = 30000 kJ/kg, Gp = 36000 /
                ' 24000 = 1.5 kg/h.
                WriteZWL_U_D("燃料加热： G&p& = Q&0&×3.6 /ηR", True, False)
                WriteSpace(8, False)
                WriteZWL_U_D("  式中:", True, False)
                WriteZWL_U_D("          Q&0&——暖棚总耗热量(W)；", True, False)
                WriteZWL_U_D("          η  ——加热效率；", True, False)
                WriteZWL_U_D("          R  ——燃料发热量(kJ/kg)；", True, False)
                WriteZWL_U_D("          G&p&——单位时间燃料消耗量(kg/h).", True, False)
                WriteZWL_U_D("", True, False)
                ' The 1000 converts Q0 from watts to kilowatts to match P. Example: for Q0 = 20000
                ' W, η = 0.8 and P = 5 kW, N = 20000 / 4000 = 5 heaters.
                WriteZWL_U_D("电加热：  N = Q&0& / (1000ηP)", True, False)
                WriteSpace(8, False)
                WriteZWL_U_D("  式中:", True, False)
                WriteZWL_U_D("          Q&0&——暖棚总耗热量(W)；", True, False)
                WriteZWL_U_D("          η  ——加热器效率；", True, False)
                WriteZWL_U_D("          P  ——加热器功率Ｐ(kW)；", True, False)
                WriteZWL_U_D("          N  ——加热器数量.", True, False)
            ' Three pictures, d5.1 to d5.3, in the same indent-and-line pattern as the d9 branch.
            Case "nbtqf"
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d5.1.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d5.2.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d5.3.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
            ' Four pictures, d4.1 to d4.4, in the same indent-and-line pattern.
            Case "xrlql"
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d4.1.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d4.2.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d4.3.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d4.4.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
            ' Five pictures, d3.1 to d3.5, in the same indent-and-line pattern.
            Case "yhrl"
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d3.1.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d3.2.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d3.3.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d3.4.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d3.5.bmp", 100, 100, True, False)
                WriteSpace(4, False)
                myrt1.InsertLineString(" ", False)
            ' Both names share this branch, and the picture comes from strAddOptional. The two
            ' templates can therefore show different formulas only through the value stored there
            ' beforehand.
            Case "yhsj1", "yhsj2"
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + strAddOptional, 100, 100, True, False)
                myrt1.InsertLineString(" ", False)

                Call SetDefault(False)
                Call SetHead_2(False)
            ' yhsj3 and yhsj4 use the fixed files d2.3 and d2.4 instead of strAddOptional, with
            ' the same single-picture layout as the branch above.
            Case "yhsj3"
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d2.3.bmp", 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                Call SetHead_2(False)
            Case "yhsj4"
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d2.4.bmp", 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                Call SetHead_2(False)
            Case "yhcw1"
                WriteSpace(12, False)
                ' The intro text says the mix temperature is found by summing, for each material,
                ' mass × specific heat × temperature. The formula itself is the strAddOptional
                ' picture that follows, then the symbol legend.
                WriteZWL_U_D("由于混凝土伴合物的热量系由各种材料提供，各种材料的热量则可按材料的重量、比热容及温度的乘积相加求得，因而混凝伴合物的温度可按下面公式计算。", True, False)
                WriteSpace(16, False)
                ' Unlike yhcw2 and yhcw4, no one-space line is inserted after this picture before
                ' SetDefault and the legend.
                PowerBmp.Pow_InsertBmpFile(strBmpPath + strAddOptional, 100, 100, True, False)
                Call SetDefault(False)
                ' Legend indents are built into the strings with Space(8) for the heading and
                ' Space(12) for each symbol line, rather than through WriteSpace.
                WriteZWL_U_D(Space(8) & "式中:", True, False)
                WriteZWL_U_D(Space(12) & "T&0&——混凝土伴合物温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "m&w&——水用量(kg)；", True, False)
                WriteZWL_U_D(Space(12) & "m&ce&——水泥用量(kg)；", True, False)
                WriteZWL_U_D(Space(12) & "m&sa&——砂子用量(kg)；", True, False)
                WriteZWL_U_D(Space(12) & "m&g&——石子用量(kg)；", True, False)
                WriteZWL_U_D(Space(12) & "m&s&——掺合料用量(kg)；", True, False)
                WriteZWL_U_D(Space(12) & "T&w&——水的温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&ce&——水泥的温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&sa&——砂子的温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&g&——石子的温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&s&——掺合料温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "w&sa&——砂子的含水率(%)；", True, False)
                WriteZWL_U_D(Space(12) & "w&g&——石子的含水率(%)；", True, False)
                WriteZWL_U_D(Space(12) & "c&1&——水的比热容(kJ/kg·K)；", True, False)
                WriteZWL_U_D(Space(12) & "c&2&——冰的溶解热(kJ/kg)。", True, False)

            ' Picture from strAddOptional, then a three-symbol legend for mix temperature,
            ' discharge temperature T1 and mixer-shed temperature Ti.
            Case "yhcw2"
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + strAddOptional, 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                WriteZWL_U_D(Space(8) & "式中:", True, False)
                WriteZWL_U_D(Space(12) & "T&0&——混凝土伴合物温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&1&——混凝土伴合物出机温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&i&——搅拌机棚内温度(℃)。", True, False)
            Case "yhcw3"

                WriteZWL_U_D(Space(8) & "1 现场拌制混凝土采用装卸式运输工具时：", True, False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d1.3.1.1.bmp", 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                WriteZWL_U_D(Space(8) & "2 现场拌制混凝土采用泵送施工时：", True, False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d1.3.1.2.bmp", 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                WriteZWL_U_D(Space(8) & "3 采用商品混凝土泵送施工时：", True, False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d1.3.1.3.bmp", 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)

                WriteZWL_U_D(Space(8) & "其中△Ty,△Tb可按下列公式计算：", True, False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d1.3.1.4.bmp", 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)

                WriteZWL_U_D(Space(8) & "式中:", True, False)
                WriteZWL_U_D(Space(12) & "T&1&——混凝土伴合物出机温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&2&——混凝土伴合物运输到浇筑时温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "△T&y&——采用装卸式运输工具运输混凝土时的温度降低(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "△T&b&——采用泵管输送混凝土时的温度降低(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "△T&1&——泵管内混凝土的温度与环境气温差(℃)；", True, False)
                ' ΔT1 depends on the case: on-site pumped mix uses T1 − Ta, while ready-mixed
                ' pumped concrete also subtracts the transport drop ΔTy. Example: with T1 = 15,
                ' ΔTy = 3 and Ta = −10, the two rules give 25 and 22.
                WriteZWL_U_D(Space(16) & "当现场拌制混凝土采用泵送工艺输送时，△T&1& = T&1& - T&a&；", True, False)
                WriteZWL_U_D(Space(16) & "当商品混凝土采用泵送工艺输送时，△T&1& = T&1& - △T&y& - T&a&。", True, False)
                WriteZWL_U_D(Space(12) & "T&a&——混凝土伴合物运输时环境温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "t&1&——混凝土伴合物运输的时间(h)；", True, False)
                WriteZWL_U_D(Space(12) & "t&2&——混凝土伴合物在泵管内输送时间(h)；", True, False)
                WriteZWL_U_D(Space(12) & "n ——混凝土伴合物运转次数。", True, False)
                WriteZWL_U_D(Space(12) & "c&c&——混凝土的比热容[kJ/(kg.K)]；", True, False)
                WriteZWL_U_D(Space(12) & "ρ&c&——混凝土的质量密度(kg/m3)；", True, False)
                WriteZWL_U_D(Space(12) & "λ&b&——泵管外保温材料导热系数[W/(m.K)]；", True, False)
                WriteZWL_U_D(Space(12) & "d&b&——泵管外保温层厚度(m)；", True, False)
                WriteZWL_U_D(Space(12) & "D&l&——混凝土泵管内径(m)；", True, False)
                WriteZWL_U_D(Space(12) & "D&W&——混凝土泵管外围直径(m)；", True, False)
                WriteZWL_U_D(Space(12) & "ω——透风系数，参考JGJ104冬施新规程表A.2.2-2取值；", True, False)
                ' The α lines range from 0.10 for a closed dump truck to 0.50 for a hand cart.
                ' They are fixed text, so any value changed here appears in the report exactly as
                ' written.
                WriteZWL_U_D(Space(12) & "α——温度损失系数(h#-1#):", True, False)
                WriteZWL_U_D(Space(16) & "当用混凝土搅拌车输送时，α = 0.25", True, False)
                WriteZWL_U_D(Space(16) & "当用开敞式大型自卸车时，α = 0.20；", True, False)
                WriteZWL_U_D(Space(16) & "当用开敞式小型自卸车时，α = 0.30；", True, False)
                WriteZWL_U_D(Space(16) & "当用封闭式自卸车时，α = 0.10；", True, False)
                WriteZWL_U_D(Space(16) & "当用手推车时，α= 0.50。", True, False)

            ' Picture from strAddOptional, followed by a legend for the temperature after forming.
            ' That legend accounts for heat taken up by the formwork and reinforcement in contact
            ' with each m3 of concrete.
            Case "yhcw4"
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + strAddOptional, 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                WriteZWL_U_D(Space(8) & "式中:", True, False)
                WriteZWL_U_D(Space(12) & "T&2&——混凝土伴合物运输到浇筑时温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&3&——考虑模板和钢筋吸热影响，混凝土成型完成时的温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "C&c&——混凝土的比热容(kJ/kg·K)；", True, False)
                WriteZWL_U_D(Space(12) & "C&f&——模板的比热容(kJ/kg·K)；", True, False)
                WriteZWL_U_D(Space(12) & "C&s&——钢筋的比热容(kJ/kg·K)；", True, False)
                WriteZWL_U_D(Space(12) & "m&c&——每m#3#混凝土的重量(kg)；", True, False)
                WriteZWL_U_D(Space(12) & "m&f&——每m#3#混凝土相接触的模板重量(kg)；", True, False)
                WriteZWL_U_D(Space(12) & "m&s&——每m#3#混凝土相接触的钢筋重量(kg)；", True, False)
                WriteZWL_U_D(Space(12) & "T&f&——模板的温度,末预热时可采用当时的环境温度(℃)；", True, False)
                WriteZWL_U_D(Space(12) & "T&s&——钢筋的温度,末预热时可采用当时的环境温度(℃)。", True, False)
            ' Only the strAddOptional picture is written. This branch has no legend and does not
            ' call SetHead_2.
            Case "yhcw5"
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + strAddOptional, 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
            ' Three fixed pictures, d1.6.1 to d1.6.3, with 8-space indents. It ends with
            ' SetDefault and SetHead_2, like the drqf branches.
            Case "yhcw6"
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d1.6.1.bmp", 100, 100, True, False)
                WriteSpace(8, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(8, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d1.6.2.bmp", 100, 100, True, False)
                WriteSpace(8, False)
                myrt1.InsertLineString(" ", False)
                WriteSpace(8, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d1.6.3.bmp", 100, 100, True, False)

                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                Call SetHead_2(False)
            Case "yWSYR"
                WriteSpace(4, False)
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "d1.0.1.1.bmp", 100, 100, True, False)
                myrt1.InsertLineString(" ", False)
                Call SetDefault(False)
                Call SetHead_2(False)
        End Select
        ' Clears only the local reference; the control itself stays on frmTestMyControl.
        myrt1 = Nothing
        '--------------------------------------------------------------------
        Dim clform() As Integer = {intFileNum}
        FileClose(clform)

    End Sub

End Class
'**************************↑↑↑↑↑↑↑↑计算公式
