' Reads a fixed sequence of values from an already opened file with the VB Input statement and
' writes them as a report section into the rich text control of frmTestMyControl. The section
' checks fastener slip resistance where horizontal bars meet the upright. No load figure is
' computed here: each product and total is read as a finished number and only printed beside its
' factors. nMark_GuiFan picks one of two formula layouts, and a result code read last picks the
' verdict text and may clear gblnOpt. The reads must follow the order in which the file holds the
' values.
Imports System.Math
Partial Public Class Jsj_KouJian
    Inherits SGJSnet.ClsBK
#Region "纵向或横向水平杆与立杆连接时，扣件的抗滑承载力的设计计算"
    '1.荷载值计算
    '    横杆的自重标准值    P&1=0.035x1.500=0.053kN
    '    脚手板的荷载标准值  P&2=0.300x1.200X1.800/3=0.216kN
    '          活荷载标准值  Q=3.000X1.200X1.800/3=2.160kN
    '          荷载的计算值  R=1.000X0.053+1.000X0.216+1.400X2.160=3.229kN 
    '单扣件抗滑承载力的设计计算满足要求 
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        '1.荷载值计算
        '    横杆的自重标准值    P&1=0.035x1.500=0.053kN
        '    脚手板的荷载标准值  P&2=0.300x1.200X1.800/3=0.216kN
        '          活荷载标准值  Q=3.000X1.200X1.800/3=2.160kN
        '          荷载的计算值  R=1.000X0.053+1.000X0.216+1.400X2.160=3.229kN 
        '单扣件抗滑承载力的设计计算满足要求 
        Dim qHg_L, qHg_B, qhjb_DianLiuMd, qHwj_QxL As Single
        Dim sline As String = ""
        Dim nKJ, iRst As Integer
        Dim rtf_np As MyRechTxt2
        ' The first record is read only to move the file position forward; its text is never used.
        Input(nFileNum, sline) '纵向水平杆或横向水平杆(小横杆)在立杆处与立杆连接时,按承受计算跨度内脚手板和活荷载的水平杆作为计算依据再加上纵向(或横向)水平杆(小横杆)自重按作用于立杆中线处的集中荷载考虑
        ' nKJ is printed later as the divisor nKJ + 1, so nKJ = 2 shows as "/3" in the deck load
        ' and live load lines.
        Input(nFileNum, nKJ)
        rtf_np = frmTestMyControl.MyRechTxt1
        ' Codes 0, 2 and 3 print the check with γ0 on the left side; every other code prints the
        ' plain R ≤ Rc form.
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then '旧规范或扣件钢管承载力容许值规范JGJ-98
            rtf_np.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
            WriteSpace(32, False)
            rtf_np.InsertString("γ", False)
            WriteDownNote("0", False)
            rtf_np.InsertString("R ≤ R", False)
            WriteDownNote("c", False)
            rtf_np.InsertLineString("", False)
            rtf_np.InsertString("其中  R", False)
            WriteDownNote("c", False)
            rtf_np.InsertLineString(" —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", False)
            rtf_np.InsertLineString("     R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
            rtf_np.InsertString("     γ", False)
            WriteDownNote("0", False)
            rtf_np.InsertLineString(" —— 结构重要性系数；", False)
        Else
            rtf_np.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算(规范5.2.5):", False)
            WriteSpace(32, False)
            rtf_np.InsertString("R ≤ R", False)
            WriteDownNote("c", False)
            rtf_np.InsertLineString("", False)
            rtf_np.InsertString("其中  R", False)
            WriteDownNote("c", False)
            rtf_np.InsertLineString(" —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", False)
            rtf_np.InsertLineString("     R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
        End If

        WriteT3("1.荷载值计算", False)
        ' Reads two factors and then the finished self-weight; the third value is printed as the
        ' result and is not recomputed from the first two.
        Input(nFileNum, qHg_L)
        Input(nFileNum, qHg_B)
        Input(nFileNum, qHwj_QxL)
        rtf_np.InsertString("横杆的自重标准值    ", False)
        rtf_np.InsertString("P", False)
        WriteDownNote("1", False)
        rtf_np.InsertString("=" + Format(qHg_L, "###0.000") + "×", False)
        rtf_np.InsertString(Format(qHg_B, "###0.000"), False)
        rtf_np.InsertLineString("=" + Format(qHwj_QxL, "###0.000") + "kN", False)


        ' The same variables are reused for each load line, so what they hold changes from group
        ' to group, and each group must be read in full before the next.
        Input(nFileNum, qHg_L)
        Input(nFileNum, qHg_B)
        Input(nFileNum, qhjb_DianLiuMd)
        Input(nFileNum, qHwj_QxL)
        rtf_np.InsertString("脚手板的荷载标准值  ", False)
        rtf_np.InsertString("P", False)
        WriteDownNote("2", False)
        rtf_np.InsertString("=" + Format(qHg_L, "###0.000") + "×", False)
        rtf_np.InsertString(Format(qHg_B, "###0.000") + "×", False)
        rtf_np.InsertString(Format(qhjb_DianLiuMd, "###0.000") + "/", False)
        rtf_np.InsertString(Format(nKJ + 1, "###0"), False)
        rtf_np.InsertLineString("=" + Format(qHwj_QxL, "###0.000") + "kN", False)
        '------
        Input(nFileNum, qHg_L)
        Input(nFileNum, qHg_B)
        Input(nFileNum, qhjb_DianLiuMd)
        Input(nFileNum, qHwj_QxL)
        rtf_np.InsertString("      活荷载标准值  ", False)
        rtf_np.InsertString("Q", False)
        rtf_np.InsertString("=" + Format(qHg_L, "###0.000") + "×", False)
        rtf_np.InsertString(Format(qHg_B, "###0.000") + "×", False)
        rtf_np.InsertString(Format(qhjb_DianLiuMd, "###0.000") + "/", False)
        rtf_np.InsertString(Format(nKJ + 1, "###0"), False)
        rtf_np.InsertLineString("=" + Format(qHwj_QxL, "###0.000") + "kN", False)

        ' This group holds the self-weight, the deck load and the live load, followed by qHwj_QxL
        ' as the already factored design value; the dead and live load coefficients printed with
        ' them come from gfDeadL_XiShu and gfLiveL_XiShu.
        Input(nFileNum, qHg_L)
        Input(nFileNum, qHg_B)
        Input(nFileNum, qhjb_DianLiuMd)
        Input(nFileNum, qHwj_QxL)
        If nMark_GuiFan = 0 Or nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then '旧规范或扣件钢管承载力容许值规范JGJ-98
            ' In this layout the factored sum is wrapped in brackets and multiplied by
            ' gfImp_XiShu, so the printed total is γ0·R rather than R.
            WriteZW_U_D("      荷载的计算值  γ&0&R = " + Format(gfImp_XiShu, "###0.000") + "×(" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(qHg_L, "###0.000"), False, False)
            rtf_np.InsertString("+" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(qHg_B, "###0.000") + "+", False)
            rtf_np.InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(qhjb_DianLiuMd, "###0.000"), False)
            rtf_np.InsertLineString(") = " + Format(qHwj_QxL, "###0.000") + "kN", False)
        Else
            rtf_np.InsertString("      荷载的计算值  R", False)
            rtf_np.InsertString("=" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(qHg_L, "###0.000") + "+", False)
            rtf_np.InsertString("" + Format(gfDeadL_XiShu, "###0.00") + "×" + Format(qHg_B, "###0.000") + "+", False)
            rtf_np.InsertString("" + Format(gfLiveL_XiShu, "###0.00") + "×" + Format(qhjb_DianLiuMd, "###0.000"), False)
            rtf_np.InsertLineString("=" + Format(qHwj_QxL, "###0.000") + "kN", False)
        End If

        ' A value of 1 means the single fastener passes, and 2 means a double fastener is used
        ' instead. Any other value, including 0, prints the double fastener failure text and sets
        ' gblnOpt to False.
        Input(nFileNum, iRst)
        If iRst = 1 Then
            WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
        ElseIf iRst = 2 Then
            WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
        Else
            WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
            gblnOpt = False
        End If

        rtf_np.InsertLineString("", False)
        SetDefault(False)
        ' This closing note on the 8.0 kN and 12.0 kN values is written whatever the result was.
        rtf_np.InsertLineString("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", False)
        rtf_np.InsertLineString("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN。", False)
        ' Clears only the local reference to the control.
        rtf_np = Nothing
    End Sub
#End Region
End Class
