' Reads the load figures of a formwork-support calculation, field by field, from an already opened
' sequential file and types them into a shared rich text control as the load section of the
' report. WriteLoad makes one long pass: each Input call consumes the next field, so the order and
' count of reads must match exactly how the file was written. Branches on mdlPublic.nMark_nTypeYG
' and on two wind flags read partway through change which fields follow. Nothing is calculated
' here; each total printed after "=" is itself read from the file, so the products shown agree
' only if the file's writer computed them.
Imports TxTextControl
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports ZalvaNo

Partial Public Class Jsj_SMB_Jia
    Inherits ClsBK

    '----------------------------------------------------------------------------------
    ' 写计算书开头部分
    '----------------------------------------------------------------------------------

    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Single fields hold the factors and results of each load item. nDeadL1 through nDeadL4
        ' are reused as the factors of every dead-load item in turn, so each value lasts only
        ' until the next item is read.
        Dim gfDeadL1 As Single '脚手架的自重(kN)
        Dim nDeadL1 As Single '脚手架的自重(kN)
        Dim gfDeadL2 As Single '模板的自重(kN)
        Dim nDeadL2 As Single '模板的自重(kN)
        Dim gfDeadL3 As Single '钢筋混凝土楼板自重(kN)
        Dim nDeadL3 As Single '钢筋混凝土楼板自重(kN)
        Dim nDeadL4 As Single '钢筋混凝土楼板自重(kN)
        Dim gfDeadL As Single '静荷载的总和(kN)
        ' Set only when nMark_nTypeYG is 2, from the first factor of the slab block, and then
        ' printed as an extra term of the live-load sum. Otherwise it stays 0 and is never
        ' printed.
        Dim gfQL_YG As Single '活荷载的总和(kN)

        ' Integer flag read twice from the file; only the value 1 turns on the wind blocks, and
        ' any other value counts as no wind.
        Dim nWind_Now As Integer '风荷载是否存在 1==存在,0==不存在
        Dim gfWindDL As Single '风荷载标准值(kN/m2)
        Dim gfWindDL_Uz As Single '风荷载高度变化系数
        Dim gfWindDL_Us As Single '风荷载体型系数
        Dim gfWindDL_W0 As Single '基本风压(kN/m2)
        Dim ReadString$ = ""

        ' The first field is read into ReadString and not used further, but it must still be
        ' consumed so that the next reads land on the scaffold factors.
        Input(nFileNum, ReadString$)
        Dim txtCtrl As MyRechTxt2
        ' Text goes to the control held by the shared test form. Every InsertString and
        ' InsertLineString below appends at the current position, so the output order is the call
        ' order.
        txtCtrl = mdlPublic.frmTestMyControl.MyRechTxt1
        txtCtrl.InsertLineString("", False)
        txtCtrl.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。", False)
        txtCtrl.InsertLineString("", False)
        txtCtrl.InsertLineString("", False)

        WriteT3("1.静荷载标准值包括以下内容：", False)
        txtCtrl.InsertLineString("", False)
        txtCtrl.InsertLineString("", False)

        SetDefault(False)
        ' Three fields: two factors and their product. For example, 1.5, 2 and 3 print as N G1 =
        ' 1.500×2.000=3.000kN. The "###0.000" pattern always gives three decimals and keeps the
        ' leading zero, so 0.05 shows as 0.050.
        Input(nFileNum, nDeadL1) 'd,1
        Input(nFileNum, nDeadL2) 'd,1
        Input(nFileNum, gfDeadL1) 'f,4
        txtCtrl.InsertString("(1)脚手架的自重(kN)：", False)
        txtCtrl.InsertLineString("", False)
        WriteSpace(12, False)
        txtCtrl.InsertString("N", False)
        WriteDownNote("G1", False)
        txtCtrl.InsertString(" = " & Format(nDeadL1, "###0.000") & "×", False)
        txtCtrl.InsertString(Format(nDeadL2, "###0.000"), False)
        txtCtrl.InsertString("=" & Format(gfDeadL1, "###0.000") & "kN", False)
        txtCtrl.InsertLineString("", False)
        txtCtrl.InsertLineString("", False)

        ' Formwork weight takes three factors plus the result, four reads in all.
        Input(nFileNum, nDeadL1) 'ABC:mdlPublic.nDeadL1,d,1
        Input(nFileNum, nDeadL2) 'ABC:mdlPublic.nDeadL2,d,1
        Input(nFileNum, nDeadL3) 'ABC:nDeadL3,d,1
        Input(nFileNum, gfDeadL2) 'ABC:mdlPublic.gfDeadL2,f,4
        txtCtrl.InsertString("(2)模板的自重(kN)：", False)
        txtCtrl.InsertLineString("", False)
        WriteSpace(12, False)
        txtCtrl.InsertString("N", False)
        WriteDownNote("G2", False)
        txtCtrl.InsertString(" = " & Format(nDeadL1, "###0.000") & "×", False)
        txtCtrl.InsertString(Format(nDeadL2, "###0.000") & "×", False)
        txtCtrl.InsertString(Format(nDeadL3, "###0.000"), False)
        txtCtrl.InsertString("=" & Format(gfDeadL2, "###0.000") & "kN", False)
        txtCtrl.InsertLineString("", False)
        txtCtrl.InsertLineString("", False)

        ' Type 2 still reads all five slab fields to stay in step with the file, but writes no
        ' slab item. Its first factor is kept in gfQL_YG for the live-load line instead.
        If mdlPublic.nMark_nTypeYG = 2 Then
            Input(nFileNum, nDeadL1) 'ABC:mdlPublic.nDeadL1,d,1
            Input(nFileNum, nDeadL2) 'ABC:mdlPublic.nDeadL2,d,1
            Input(nFileNum, nDeadL3) 'ABC:nDeadL3,d,1
            Input(nFileNum, nDeadL4)
            Input(nFileNum, gfDeadL3)
            gfQL_YG = nDeadL1
        Else
            Input(nFileNum, nDeadL1) 'nDeadL1,d,1
            Input(nFileNum, nDeadL2) 'nDeadL2,d,1
            Input(nFileNum, nDeadL3) 'nDeadL3,d,1
            Input(nFileNum, nDeadL4)
            Input(nFileNum, gfDeadL3) 'gfDeadL3,f,4
            txtCtrl.InsertString("(3)钢筋混凝土楼板自重(kN)：", False)
            txtCtrl.InsertLineString("", False)
            WriteSpace(12, False)
            txtCtrl.InsertString("N", False)
            WriteDownNote("G3", False)
            txtCtrl.InsertString(" = " & Format(nDeadL1, "###0.000") & "×", False)
            txtCtrl.InsertString(Format(nDeadL2, "###0.000") & "×", False)
            txtCtrl.InsertString(Format(nDeadL3, "###0.000") & "×", False)
            txtCtrl.InsertString(Format(nDeadL4, "###0.000"), False)
            txtCtrl.InsertString("=" & Format(gfDeadL3, "###0.000") & "kN", False)
            txtCtrl.InsertLineString("", False)
        End If
        txtCtrl.InsertLineString("", False)
        ' Total dead load is read after the branch in both cases, so it sits at the same relative
        ' position in both file layouts.
        Input(nFileNum, gfDeadL) 'ABC:mdlPublic.gfDeadL,f,2

        ' Code 3 only changes the printed text to show the 0.9 factor; gfDeadL itself is printed
        ' as read from the file.
        If mdlPublic.nMark_GuiFan = 3 Then
            txtCtrl.InsertString("考虑0.9的结构重要系数，经计算得到静荷载标准值 N", False)
            WriteDownNote("G", False)
            txtCtrl.InsertString(" = 0.9×(N", False)
        Else
            txtCtrl.InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            txtCtrl.InsertString(" = (N", False)
        End If
        WriteDownNote("G1", False)
        txtCtrl.InsertString("+N", False)
        WriteDownNote("G2", False)
        ' The G3 term is listed only when the slab item was written above, so the sum names just
        ' the items shown.
        If mdlPublic.nMark_nTypeYG <> 2 Then
            txtCtrl.InsertString("+N", False)
            WriteDownNote("G3", False)
        End If
        txtCtrl.InsertString(")= " & Format(gfDeadL, "###0.000") & "kN。", False)
        txtCtrl.InsertLineString("", False)
        txtCtrl.InsertLineString("", False)

        ' SetBlackBold comes before the heading and SetDefault before the body text; the same
        ' pairing is repeated for every numbered heading.
        SetBlackBold(False)
        If mdlPublic.nMark_nTypeYG = 2 Then
            WriteT3("2.活荷载为大型设备结构构件可变均布荷载、施工荷载标准值与振捣混凝土时产生的荷载。", False)
        Else
            WriteT3("2.活荷载为施工荷载标准值与振捣混凝土时产生的荷载。", False)
        End If
        txtCtrl.InsertLineString("", False)
        txtCtrl.InsertLineString("", False)

        Dim nQkLibei As Single '作用在模板上的均布荷载(kN/m)
        Dim nQkSP As Single '作用在底模上的施工荷载(kN)
        Dim gfQkZD As Single '压模上的施工荷载(kN)
        Dim nQkZD As Single '压模上的施工荷载(kN)
        Dim gfQL As Single '活荷载的总和(kN)

        SetDefault(False)
        ' Five live-load fields in order: first term, second term, two multipliers and the total.
        ' The printed shape is (a+b)×c×d=total, or (a+b+gfQL_YG)×c×d for type 2. For example, 1,
        ' 2, 1.2 and 1 give (1.000+2.000)×1.200×1.000=3.600kN.
        Input(nFileNum, nQkLibei) 'ABC:mdlPublic.nQkLibei,d,1
        Input(nFileNum, nQkSP) 'ABC:mdlPublic.nQkSP,d,1
        Input(nFileNum, nQkZD) 'ABC:mdlPublic.nQkZD,d,1
        Input(nFileNum, gfQkZD) 'ABC:mdlPublic.gfQkZD,f,4
        Input(nFileNum, gfQL)

        If mdlPublic.nMark_GuiFan = 3 Then
            txtCtrl.InsertString("考虑0.9的结构重要系数，经计算得到活荷载标准值 N", False)
            WriteDownNote("Q", False)
            txtCtrl.InsertString(" = 0.9×(" & Format(nQkLibei + 0.0F, "###0.000") & "+", False)
        Else
            txtCtrl.InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            txtCtrl.InsertString(" = (" & Format(nQkLibei + 0.0F, "###0.000") & "+", False)
        End If

        If mdlPublic.nMark_nTypeYG = 2 Then
            txtCtrl.InsertString(Format(nQkSP, "###0.000") & "+" & Format(gfQL_YG, "###0.000") & ")×", False)
        Else
            txtCtrl.InsertString(Format(nQkSP, "###0.000") & ")×", False)
        End If
        txtCtrl.InsertString(Format(nQkZD, "###0.000") & "×", False)
        txtCtrl.InsertString(Format(gfQkZD, "###0.000"), False)
        txtCtrl.InsertString("=" & Format(gfQL, "###0.000") & "kN", False)
        txtCtrl.InsertLineString("", False)
        txtCtrl.InsertLineString("", False)

        ' Wind parameters are in the file only when this flag is 1, so the four reads that follow
        ' sit inside the branch. Reading them unconditionally would shift every later field.
        Input(nFileNum, nWind_Now) 'ABC:nWind_Now,d,1
        If nWind_Now = 1 Then
            txtCtrl.InsertLineString("", False)

            SetBlackBold(False)
            WriteT3("3.风荷载标准值应按照以下公式计算", False)
            txtCtrl.InsertLineString("", False)

            SetDefault(False)
            txtCtrl.InsertLineString("", False)
            WriteSpace(16, False)
            ' strPath is joined to the image folder name with no separator added, so it must
            ' already end with a path separator.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)

            SetDefault(False)
            Input(nFileNum, gfWindDL_W0) 'ABC:mdlPublic.gfWindDL_W0,f,4
            txtCtrl.InsertString("其中 W", False)
            WriteDownNote("0", False)
            txtCtrl.InsertString(" —— 基本风压(kN/m", False)
            WriteUpNote("2", False)
            txtCtrl.InsertString(")，按照《建筑结构荷载规范》(GB50009-2012)的规定采用：w", False)
            WriteDownNote("0", False)
            txtCtrl.InsertString(" = " & Format(gfWindDL_W0, "###0.000"), False)
            txtCtrl.InsertLineString("", False)

            Input(nFileNum, gfWindDL_Uz) 'ABC:mdlPublic.gfWindDL_Uz,f,4
            txtCtrl.InsertString("　　 U", False)
            WriteDownNote("z", False)
            txtCtrl.InsertString(" —— 风荷载高度变化系数，按照《建筑结构荷载规范》(GB50009-2012)的规定采用：U", False)
            WriteDownNote("z", False)
            txtCtrl.InsertString(" = " & Format(gfWindDL_Uz, "###0.000"), False)
            txtCtrl.InsertLineString("", False)

            Input(nFileNum, gfWindDL_Us) 'ABC:mdlPublic.gfWindDL_Us,f,4
            txtCtrl.InsertString("　　 U", False)
            WriteDownNote("s", False)
            txtCtrl.InsertString(" —— 风荷载体型系数：U", False)
            WriteDownNote("s", False)
            txtCtrl.InsertString(" = " & Format(gfWindDL_Us, "###0.000"), False)
            txtCtrl.InsertLineString("", False)
            txtCtrl.InsertLineString("", False)


            ' The wind standard value is read rather than computed. With w0 0.300, Uz 1.000 and Us
            ' 0.800, the file is expected to hold 0.240.
            Input(nFileNum, gfWindDL) 'ABC:mdlPublic.gfWindDL,f,4
            txtCtrl.InsertString("经计算得到，风荷载标准值w", False)
            WriteDownNote("k", False)
            txtCtrl.InsertString(" = " & Format(gfWindDL_W0, "###0.000") & "×", False)
            txtCtrl.InsertString(Format(gfWindDL_Uz, "###0.000") & "×", False)
            txtCtrl.InsertString(Format(gfWindDL_Us, "###0.000"), False)
            txtCtrl.InsertString(" = " & Format(gfWindDL, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            txtCtrl.InsertString("。", False)
            txtCtrl.InsertLineString("", False)

        End If

        ' A second flag is read into the same variable, replacing the first. This one alone
        ' decides the axial-force formula, its heading number (4 with wind, 3 without) and the
        ' moment block below.
        Input(nFileNum, nWind_Now) 'ABC:nWind_Now,d,1
        If nWind_Now = 1 Then
            txtCtrl.InsertLineString("", False)

            SetBlackBold(False)
            WriteT3("4.考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            txtCtrl.InsertLineString("", False)

            SetDefault(False)
            txtCtrl.InsertLineString("", False)
            txtCtrl.InsertString("                 N = ", False)
            ' The dead-load factor comes from mdlPublic and is shown with two decimals, so 1.2
            ' appears as 1.20. With wind, the live-load part is the fixed text 0.85×1.4 instead of
            ' gfLiveL_XiShu.
            txtCtrl.InsertString(Format(mdlPublic.gfDeadL_XiShu, "###0.00") & "N", False)
            WriteDownNote("G", False)
            txtCtrl.InsertString(" + 0.85×1.4N", False)
            WriteDownNote("Q", False)
            txtCtrl.InsertLineString("", False)
        Else
            txtCtrl.InsertLineString("", False)

            SetBlackBold(False)
            WriteT3("3.不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            txtCtrl.InsertLineString("", False)

            SetDefault(False)
            txtCtrl.InsertLineString("", False)
            txtCtrl.InsertString("    N = ", False)
            txtCtrl.InsertString(Format(mdlPublic.gfDeadL_XiShu, "###0.00") & "N", False)
            WriteDownNote("G", False)
            txtCtrl.InsertString(" + ", False)
            txtCtrl.InsertString(Format(mdlPublic.gfLiveL_XiShu, "###0.00") & "N", False)
            WriteDownNote("Q", False)
            txtCtrl.InsertLineString("", False)
        End If

        txtCtrl.InsertLineString("", False)

        ' Tests the second flag's value, since nWind_Now is not read again after the axial-force
        ' block.
        If nWind_Now = 1 Then
            txtCtrl.InsertString("风荷载设计值产生的立杆段弯矩 M", False)
            WriteDownNote("W", False)
            txtCtrl.InsertString("计算公式", False)
            txtCtrl.InsertLineString("", False)
            txtCtrl.InsertLineString("", False)

            ' The moment formula and its symbol list are fixed text; no values for la or h are
            ' read or printed here.
            txtCtrl.InsertString("    M", False)
            WriteDownNote("W", False)
            txtCtrl.InsertString(" = 0.85×1.4W", False)
            WriteDownNote("k", False)
            txtCtrl.InsertString("l", False)
            WriteDownNote("a", False)
            txtCtrl.InsertString("h", False)
            WriteUpNote("2", False)
            txtCtrl.InsertString("/10", False)
            txtCtrl.InsertLineString("", False)
            txtCtrl.InsertLineString("", False)

            txtCtrl.InsertString("其中 W", False)
            WriteDownNote("k", False)
            txtCtrl.InsertString(" ——  风荷载值(kN/m", False)
            WriteUpNote("2", False)
            txtCtrl.InsertString(")；", False)
            txtCtrl.InsertLineString("", False)

            txtCtrl.InsertString("　　 l", False)
            WriteDownNote("a", False)
            txtCtrl.InsertString(" —— 立杆的纵距 (m)；", False)
            txtCtrl.InsertLineString("", False)

            txtCtrl.InsertString("　　 h —— 立杆的步距 (m)。", False)
            txtCtrl.InsertLineString("", False)
        End If

        txtCtrl.InsertLineString("", False)

        ' Clears only the local reference; the control on the shared form keeps the text written
        ' above.
        txtCtrl = Nothing
    End Sub

End Class
