' Reads precomputed scaffold check results from an open sequential file and writes them as
' formatted Chinese formula lines into the rich text control on frmTestMyControl. Each routine
' reads its values with Input in a fixed order, which must match the order in which the file was
' written. Printed results come from the file rather than being recomputed here. WriteKouJian_FF
' reports the fastener anti-slip check and may clear gblnOpt. WriteLoad reports static, live and
' wind loads and the pole axial force, and stores results in NGk, NQk, ff_Xiehe and ffW_Xiehe.
Imports TXTextControl
Partial Public Class Jsj_SmallLargeKouJianSH : Inherits ClsBK

    '*********************************************************************
    Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Receives the first field of the block, which is read only to advance the file position
        ' and is never printed.
        Dim strDataName As String = ""

        ' These locals are reused slots rather than fixed quantities: each formula group refills
        ' them, and 单扣件 ends up holding each group's printed result, not a single-fastener value.
        Dim 水平杆的自重标准值, 脚手板的荷载标准值 As Single
        Dim 跨距 As Single
        Dim 脚手板铺设层数 As Integer
        Dim 单扣件 As Single
        Dim 单双扣件标记 As Integer


        ' From here to the end of the routine the read order must match the writer field for
        ' field; one missing or extra Input shifts every later value.
        Input(nFileNum, strDataName)

        ' Read once and reused by the P2 and Q lines, which print it plus one as the divisor, e.g.
        ' 2 layers prints "/3".
        Input(nFileNum, 脚手板铺设层数)

        With frmTestMyControl.MyRechTxt1

            .InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算(规范5.2.5):", False)

            WriteSpace(32, False)
            .InsertString("R ≤ R", False)
            WriteDownNote("c", False)

            .InsertLineString("", False)

            .InsertString("其中  R", False)
            WriteDownNote("c", False)
            .InsertLineString(" —— 扣件抗滑承载力设计值,单扣件取8.0kN,双扣件取12.0kN；", False)
            .InsertLineString("     R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)

            WriteT3("1.荷载值计算", False)

            ' P1 group: two factors and their product, printed as "a×b=c kN". Format "###0.000"
            ' always shows at least one integer digit and three decimals, so 1.5 prints as 1.500
            ' and 0.04 as 0.040.
            Input(nFileNum, 水平杆的自重标准值)
            Input(nFileNum, 跨距)
            Input(nFileNum, 单扣件)
            .InsertString("横杆的自重标准值    ", False)
            .InsertString("P", False)
            WriteDownNote("1", False)
            .InsertString("=" & Format(水平杆的自重标准值, "###0.000") & "×", False)
            .InsertString(Format(跨距, "###0.000"), False)
            .InsertLineString("=" & Format(单扣件, "###0.000") & "kN", False)

            ' Each group rereads its slots, so no value from the previous group is carried into
            ' the next line except the layer count.
            Input(nFileNum, 水平杆的自重标准值)
            Input(nFileNum, 跨距)
            Input(nFileNum, 脚手板的荷载标准值)
            Input(nFileNum, 单扣件)
            .InsertString("脚手板的荷载标准值  ", False)
            .InsertString("P", False)
            WriteDownNote("2", False)
            .InsertString("=" & Format(水平杆的自重标准值, "###0.000") & "×", False)
            .InsertString(Format(跨距, "###0.000") & "×", False)
            .InsertString(Format(脚手板的荷载标准值, "###0.000") & "/", False)
            .InsertString(Format(脚手板铺设层数 + 1, "###0"), False)
            .InsertLineString("=" & Format(单扣件, "###0.000") & "kN", False)

            Input(nFileNum, 水平杆的自重标准值)
            Input(nFileNum, 跨距)
            Input(nFileNum, 脚手板的荷载标准值)
            Input(nFileNum, 单扣件)
            ' The Q line prints the same shape as P2 (a×b×c/(layers+1)) with its own four freshly
            ' read values.
            .InsertString("      活荷载标准值  ", False)
            .InsertString("Q", False)
            .InsertString("=" & Format(水平杆的自重标准值, "###0.000") & "×", False)
            .InsertString(Format(跨距, "###0.000") & "×", False)
            .InsertString(Format(脚手板的荷载标准值, "###0.000") & "/", False)
            .InsertString(Format(脚手板铺设层数 + 1, "###0"), False)
            .InsertLineString("=" & Format(单扣件, "###0.000") & "kN", False)

            ' The design value line prints the fixed factors 1.2, 1.2 and 1.4 before the three
            ' values read; the factors are only text, and the fourth value read is shown as the
            ' total.
            Input(nFileNum, 水平杆的自重标准值)
            Input(nFileNum, 跨距)
            Input(nFileNum, 脚手板的荷载标准值)
            Input(nFileNum, 单扣件)
            .InsertString("      荷载的计算值  ", False)
            .InsertString("R", False)
            .InsertString("=1.2×" & Format(水平杆的自重标准值, "###0.000") & "+", False)
            .InsertString("1.2×" & Format(跨距, "###0.000") & "+", False)
            .InsertString("1.4×" & Format(脚手板的荷载标准值, "###0.000"), False)
            .InsertLineString("=" & Format(单扣件, "###0.000") & "kN", False)

            ' Result flag: 1 means the single fastener passes, 2 means single fails but double
            ' passes, and any other value means both fail. Only that last case calls WriteW with
            ' different arguments and sets gblnOpt to False.
            Input(nFileNum, 单双扣件标记)

            Select Case 单双扣件标记
                Case 1
                    WriteW("单扣件抗滑承载力的设计计算满足要求!", True, True, False)
                Case 2
                    WriteW("单扣件抗滑承载力的设计计算不满足要求,故采用双扣件,满足抗滑承载力要求!", True, True, False)
                Case Else
                    WriteW("双扣件抗滑承载力的设计计算不满足要求,建议可以考虑调整立杆纵距或排距!", False, True, True)
                    gblnOpt = False
            End Select

            ' The closing note on fastener slip loads is written whatever the flag was.
            .InsertLineString("", False) : SetDefault(False)
            .InsertLineString("当直角扣件的拧紧力矩达40--65N.m时,试验表明:单扣件在12kN的荷载下会滑动,其抗滑承载力可取8.0kN；", False)
            .InsertLineString("双扣件在20kN的荷载下会滑动,其抗滑承载力可取12.0kN。", False)

        End With

    End Sub
    '*********************************************************************
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Holds the leading label field, which is read to keep the file position aligned and is
        ' not printed.
        Dim strDataName As String = ""


        ' Reused slots: 每米立杆承受的结构自重标准值 later carries deck weight, railing weight, net load, wind
        ' pressure and the G term. 立杆横距 and 立杆步距 also carry Uz, Us, the Q term and other factors.
        ' N_Gk holds whatever result the current step just read.
        Dim 每米立杆承受的结构自重标准值, 立杆横距, 立杆步距, 内立杆离建筑物外墙面的距离 As Single
        Dim 脚手板类别 As Integer
        Dim N_Gk As Single

        Dim 脚手板铺设层数 As Integer
        Dim 支杆布置情况, 脚手架实际搭设跨数 As Integer

        Input(nFileNum, strDataName)


        With frmTestMyControl.MyRechTxt1

            .InsertLineString("作用于脚手架的荷载包括静荷载、活荷载和风荷载。静荷载标准值包括以下内容：", False)

            ' N_G1 group: five fields, the last being the printed result.
            Input(nFileNum, 每米立杆承受的结构自重标准值)
            Input(nFileNum, 立杆横距)
            Input(nFileNum, 立杆步距)
            Input(nFileNum, 内立杆离建筑物外墙面的距离)
            Input(nFileNum, N_Gk)

            .InsertString("(1)每米立杆承受的结构自重标准值(kN/m)；本例为" & Format(每米立杆承受的结构自重标准值, "###0.0000"), False)
            .InsertLineString("", False)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G1", False)
            .InsertString(" = " & Format(每米立杆承受的结构自重标准值, "###0.000") & "×", False)
            .InsertString(Format(立杆横距, "###0.000"), False)
            ' The second term is printed only when the value in this slot exceeds 0.01. With 0 the
            ' line reads "N_G1 = a×b=r kN"; with 1.8 it adds "+1.800×d" before the result.
            If 立杆步距 > 0.01 Then
                .InsertString("+" & Format(立杆步距, "###0.000") & "×", False)
                .InsertString(Format(内立杆离建筑物外墙面的距离, "###0.000"), False)
            End If
            .InsertString("=" & Format(N_Gk, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, 每米立杆承受的结构自重标准值)
            Input(nFileNum, 脚手板类别)

            .InsertString("(2)脚手板的自重标准值(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            ' Deck type 0 to 3 selects the wording; any other value prints only the heading and no
            ' value.
            If 脚手板类别 = 0 Then
                .InsertString("本例采用冲压钢脚手板，标准值为" & Format(每米立杆承受的结构自重标准值, "###0.00"), False)
            ElseIf 脚手板类别 = 1 Then
                .InsertString("本例采用竹串片脚手板，标准值为" & Format(每米立杆承受的结构自重标准值, "###0.00"), False)
            ElseIf 脚手板类别 = 2 Then
                .InsertString("本例采用木脚手板，标准值为" & Format(每米立杆承受的结构自重标准值, "###0.00"), False)
            ElseIf 脚手板类别 = 3 Then
                .InsertString("本例采用竹笆片脚手板，标准值为" & Format(每米立杆承受的结构自重标准值, "###0.00"), False)
            End If
            .InsertLineString("", False)
            ' N_G2 reads six fields. The deck type read among them only decides whether "/2" is
            ' appended, e.g. type 1 prints "…×(h+d)/2=r kN".
            Input(nFileNum, 脚手板铺设层数)
            Input(nFileNum, 立杆横距)
            Input(nFileNum, 立杆步距)
            Input(nFileNum, 内立杆离建筑物外墙面的距离)
            Input(nFileNum, 脚手板类别)
            Input(nFileNum, N_Gk)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G2", False)
            .InsertString(" = " & Format(每米立杆承受的结构自重标准值, "###0.000") & "×", False)
            .InsertString(Format(脚手板铺设层数, "###0") & "×", False)
            .InsertString(Format(立杆横距, "###0.000") & "×(", False)
            .InsertString(Format(立杆步距, "###0.000") & "+", False)
            .InsertString(Format(内立杆离建筑物外墙面的距离, "###0.000") & ")", False)
            If 脚手板类别 = 1 Then
                .InsertString("/2", False)
            End If

            .InsertString("=" & Format(N_Gk, "###0.000") & "kN", False)
            .InsertLineString("", False)

            Input(nFileNum, 每米立杆承受的结构自重标准值)
            Input(nFileNum, 脚手板类别)

            .InsertString("(3)栏杆与挡脚手板自重标准值(kN/m)；", False)
            ' Same four-way choice as the deck text, driven by the type freshly read for the
            ' railing line.
            If 脚手板类别 = 0 Then
                .InsertString("本例采用栏杆、冲压钢脚手板挡板，标准值为" & Format(每米立杆承受的结构自重标准值, "###0.00"), False)
            ElseIf 脚手板类别 = 1 Then
                .InsertString("本例采用栏杆、竹串片脚手板挡板，标准值为" & Format(每米立杆承受的结构自重标准值, "###0.00"), False)
            ElseIf 脚手板类别 = 2 Then
                .InsertString("本例采用栏杆、木脚手板挡板，标准值为" & Format(每米立杆承受的结构自重标准值, "###0.00"), False)
            ElseIf 脚手板类别 = 3 Then
                .InsertString("本例采用栏杆、竹笆片脚手板挡板，标准值为" & Format(每米立杆承受的结构自重标准值, "###0.00"), False)
            End If
            .InsertLineString("", False)

            ' The value read into 脚手板类别 here is printed as an integer factor at the end of the
            ' N_G3 product, not used as a deck type.
            Input(nFileNum, 脚手板类别)
            Input(nFileNum, 立杆横距)
            Input(nFileNum, N_Gk)

            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G3", False)
            .InsertString(" = " & Format(每米立杆承受的结构自重标准值, "###0.000") & "×", False)
            .InsertString(Format(立杆横距, "###0.000") & "×", False)
            .InsertString(Format(脚手板类别, "###0") & "", False)

            .InsertString("=" & Format(N_Gk, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' A single field for the safety-net load, printed on its own before the N_G4 group
            ' reads its two factors and result.
            Input(nFileNum, 每米立杆承受的结构自重标准值)

            .InsertString("(4)吊挂的安全设施荷载，包括安全网(kN/m", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)

            .InsertString(Format(每米立杆承受的结构自重标准值, "###0.000"), False)
            .InsertLineString("", False)
            Input(nFileNum, 立杆横距)
            Input(nFileNum, 立杆步距)
            Input(nFileNum, N_Gk)
            WriteSpace(12, False)
            .InsertString("N", False)
            WriteDownNote("G4", False)
            .InsertString(" = " & Format(每米立杆承受的结构自重标准值, "###0.000") & "×", False)
            .InsertString(Format(立杆横距, "###0.000") & "×", False)
            .InsertString(Format(立杆步距, "###0.000"), False)

            .InsertString("=" & Format(N_Gk, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' The total static load is read into N_Gk and copied to NGk below; the copy must
            ' happen before N_Gk is overwritten by the live-load read.
            Input(nFileNum, N_Gk)
            .InsertString("经计算得到，静荷载标准值 N", False)
            WriteDownNote("G", False)
            .InsertString(" = N", False)
            WriteDownNote("G1", False)
            .InsertString("+N", False)
            WriteDownNote("G2", False)
            .InsertString("+N", False)
            WriteDownNote("G3", False)
            .InsertString("+N", False)
            WriteDownNote("G4", False)
            .InsertString(" = " & Format(N_Gk, "###0.000") & "kN。", False)
            .InsertLineString("", False)
            NGk = N_Gk
            .InsertString("活荷载为施工荷载标准值产生的轴向力总和，内、外立杆按一纵距内施工荷载总和的1/2取值。", False)
            .InsertLineString("", False)
            ' Live load: five fields printed as "a×n×b×c/2"; the result read last is copied into
            ' NQk.
            Input(nFileNum, 每米立杆承受的结构自重标准值)
            Input(nFileNum, 脚手板铺设层数)
            Input(nFileNum, 立杆横距)
            Input(nFileNum, 立杆步距)
            Input(nFileNum, N_Gk)
            .InsertString("经计算得到，活荷载标准值 N", False)
            WriteDownNote("Q", False)
            .InsertString(" = " & Format(每米立杆承受的结构自重标准值, "###0.000") & "×", False)
            .InsertString(Format(脚手板铺设层数, "###0") & "×", False)
            .InsertString(Format(立杆横距, "###0.000") & "×", False)
            .InsertString(Format(立杆步距, "###0.000") & "/2", False)

            .InsertString("=" & Format(N_Gk, "###0.000") & "kN", False)
            .InsertLineString("", False)
            NQk = N_Gk
            ' The wind flag is read once here. The same value governs both this wind-load block
            ' and the combined-force block below, so when it is 1 the file must contain the fields
            ' of both blocks.
            Input(nFileNum, 脚手板类别)
            If 脚手板类别 = 1 Then
                .InsertString("风荷载标准值应按照以下公式计算", False)
                .InsertLineString("", False)
                WriteSpace(4, False)
                ' The bitmap path is formed by plain concatenation, so strPath must already end
                ' with a path separator.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_WIND_JSJ.BMP", 100, 100, True, False)
                SetDefault(False)
                ' W0, Uz, Us and Wk are each read just before being printed, into the 每米…, 立杆横距,
                ' 立杆步距 and N_Gk slots in that order.
                Input(nFileNum, 每米立杆承受的结构自重标准值)
                .InsertString("其中  W", False)
                WriteDownNote("0", False)
                .InsertString(" —— 基本风压(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")，    W", False)
                WriteDownNote("0", False)

                .InsertString(" = " & Format(每米立杆承受的结构自重标准值, "###0.000"), False)

                .InsertLineString("", False)
                Input(nFileNum, 立杆横距)
                .InsertString("      U", False)
                WriteDownNote("z", False)
                .InsertString(" —— 风荷载高度变化系数，U", False)
                WriteDownNote("z", False)

                .InsertString(" = " & Format(立杆横距, "###0.000"), False)


                .InsertLineString("", False)
                Input(nFileNum, 立杆步距)
                .InsertString("     U", False)
                WriteDownNote("s", False)
                .InsertString(" —— 风荷载体型系数：    U", False)
                WriteDownNote("s", False)

                .InsertString(" = " & Format(立杆步距, "###0.000"), False)

                .InsertLineString("", False)
                Input(nFileNum, N_Gk)

                .InsertString("经计算得到：W", False)
                WriteDownNote("k", False)

                .InsertString(" = " & Format(每米立杆承受的结构自重标准值, "###0.000") & "×", False)
                .InsertString(Format(立杆横距, "###0.000") & "×", False)
                .InsertString(Format(立杆步距, "###0.000"), False)

                .InsertString(" = " & Format(N_Gk, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                .InsertString("。", False)

                .InsertLineString("", False)

            End If



            If 脚手板类别 = 1 Then

                .InsertString("考虑风荷载时,立杆的轴向压力设计值计算公式", False)
                .InsertLineString("", False)
                .InsertString("    N = 1.2N", False)
                WriteDownNote("G", False)
                .InsertString(" + 0.9×1.4N", False)
                WriteDownNote("Q", False)
                .InsertLineString("", False)

                ' Layout code 0 or 1 prints the bottom-pole force. Code 2 or 3 prints the force
                ' divided for staged unloading, using the layer and step slots. Any other code
                ' reads nothing more in this block.
                Input(nFileNum, 支杆布置情况)
                Input(nFileNum, 脚手架实际搭设跨数)
                If (支杆布置情况 = 0 Or 支杆布置情况 = 1) Then
                    Input(nFileNum, 每米立杆承受的结构自重标准值)
                    Input(nFileNum, 立杆横距)
                    Input(nFileNum, N_Gk)
                    .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                    .InsertString("    N=1.2×", False)
                    .InsertString(Format(每米立杆承受的结构自重标准值, "###0.000") & "+0.9×1.4×", False)
                    .InsertString(Format(立杆横距, "###0.000") & "=", False)
                    .InsertString(Format(N_Gk, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                    ' A span count of 1 or 2 adds the force at the single/double pole junction;
                    ' its three fields overwrite the bottom-pole values.
                    If 脚手架实际搭设跨数 = 1 Or 脚手架实际搭设跨数 = 2 Then
                        Input(nFileNum, 每米立杆承受的结构自重标准值)
                        Input(nFileNum, 立杆横距)

                        Input(nFileNum, N_Gk)
                        .InsertLineString("单双立杆交接位置的最大轴向压力：", False)
                        .InsertString("    N=1.2×", False)
                        .InsertString(Format(每米立杆承受的结构自重标准值, "###0.000") & "+0.9×1.4×", False)
                        .InsertString(Format(立杆横距, "###0.000") & "=", False)
                        .InsertString(Format(N_Gk, "###0.000") & "kN", False)
                        .InsertLineString("", False)
                    End If

                ElseIf (支杆布置情况 = 2 Or 支杆布置情况 = 3) Then
                    Input(nFileNum, 每米立杆承受的结构自重标准值)
                    Input(nFileNum, 立杆横距)
                    Input(nFileNum, 脚手板铺设层数)
                    Input(nFileNum, 立杆步距)
                    Input(nFileNum, N_Gk)
                    .InsertLineString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力：", False)
                    .InsertString("    N=(1.2×", False)
                    .InsertString(Format(每米立杆承受的结构自重标准值, "###0.000") & "+0.9×1.4×", False)
                    .InsertString(Format(立杆横距, "###0.000") & ")/", False)
                    .InsertString(Format(脚手板铺设层数, "###0") & "×", False)
                    .InsertString(Format(立杆步距, "###0.00") & "=", False)
                    .InsertString(Format(N_Gk, "###0.000") & "kN", False)
                    .InsertLineString("", False)

                End If
                ' ffW_Xiehe is 1.2G + 1.26Q minus the last N read, where 1.26 = 0.9×1.4. For
                ' example, G=10, Q=5 and N=6 give 12+6.3-6 = 12.3. After a junction read, N is the
                ' junction value; with a layout code outside 0 to 3, the operands are whatever the
                ' slots last held.
                ffW_Xiehe = 1.2 * 每米立杆承受的结构自重标准值 + 1.26 * 立杆横距 - N_Gk

            End If

            .InsertLineString("不考虑风荷载时,立杆的轴向压力设计值计算公式", False)
            .InsertString("    N = 1.2N", False)
            WriteDownNote("G", False)
            .InsertString(" + 1.4N", False)
            WriteDownNote("Q", False)
            .InsertLineString("", False)

            ' The no-wind block always rereads the layout code and span count, so the file carries
            ' them again even when the wind block already did.
            Input(nFileNum, 支杆布置情况)
            Input(nFileNum, 脚手架实际搭设跨数)
            If 支杆布置情况 = 0 Or 支杆布置情况 = 1 Then
                Input(nFileNum, 每米立杆承受的结构自重标准值)
                Input(nFileNum, 立杆横距)
                Input(nFileNum, N_Gk)
                .InsertLineString("经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=1.2×", False)
                .InsertString(Format(每米立杆承受的结构自重标准值, "###0.000") & "+1.4×", False)
                .InsertString(Format(立杆横距, "###0.000") & "=", False)
                .InsertString(Format(N_Gk, "###0.000") & "kN", False)
                .InsertLineString("", False)
                If 脚手架实际搭设跨数 = 1 Or 脚手架实际搭设跨数 = 2 Then
                    Input(nFileNum, 每米立杆承受的结构自重标准值)
                    Input(nFileNum, 立杆横距)
                    Input(nFileNum, N_Gk)
                    .InsertLineString("单双立杆交接位置的最大轴向压力：", False)
                    .InsertString("    N=1.2×", False)
                    .InsertString(Format(每米立杆承受的结构自重标准值, "###0.000") & "+1.4×", False)
                    .InsertString(Format(立杆横距, "###0.000") & "=", False)
                    .InsertString(Format(N_Gk, "###0.000") & "kN", False)
                    .InsertLineString("", False)
                End If

            ElseIf 支杆布置情况 = 2 Or 支杆布置情况 = 3 Then
                Input(nFileNum, 每米立杆承受的结构自重标准值)
                Input(nFileNum, 立杆横距)
                Input(nFileNum, 脚手板铺设层数)
                Input(nFileNum, 立杆步距)
                Input(nFileNum, N_Gk)
                .InsertLineString("考虑到分段卸荷作用，经过计算得到，底部立杆的最大轴向压力：", False)
                .InsertString("    N=(1.2×", False)
                .InsertString(Format(每米立杆承受的结构自重标准值, "###0.000") & "+1.4×", False)
                .InsertString(Format(立杆横距, "###0.000") & ")/", False)
                .InsertString(Format(脚手板铺设层数, "###0") & "×", False)
                .InsertString(Format(立杆步距, "###0.00") & "=", False)
                .InsertString(Format(N_Gk, "###0.000") & "kN", False)
                .InsertLineString("", False)
            End If
            ' Same construction with factor 1.4: G=10, Q=5 and N=6 give 12+7-6 = 13. It is
            ' computed whether or not wind was included.
            ff_Xiehe = 1.2 * 每米立杆承受的结构自重标准值 + 1.4 * 立杆横距 - N_Gk
            ' A second, separately read wind flag controls the moment section; it does not reuse
            ' the value read before the wind-load block.
            Input(nFileNum, 脚手板类别)
            If 脚手板类别 = 1 Then

                .InsertString("风荷载设计值产生的立杆段弯矩 M", False)
                WriteDownNote("W", False)
                .InsertLineString("计算公式", False)
                .InsertString("    M", False)
                WriteDownNote("W", False)

                .InsertString(" = 0.9×1.4W", False)
                WriteDownNote("k", False)
                .InsertString("l", False)
                WriteDownNote("a", False)
                .InsertString("h", False)
                WriteUpNote("2", False)
                .InsertString("/10", False)
                .InsertLineString("", False)


                .InsertString("其中  W", False)
                WriteDownNote("k", False)
                .InsertString(" ——  风荷载标准值(kN/m", False)
                WriteUpNote("2", False)
                .InsertString(")；", False)

                .InsertLineString("", False)

                .InsertString("      l", False)
                WriteDownNote("a", False)
                .InsertString(" —— 立杆的纵距 (m)；", False)
                .InsertLineString("", False)

                .InsertString("      h —— 立杆的步距 (m)。", False)
                .InsertLineString("", False)


                ' The result M_w is read first into N_Gk, then Wk, la and h. The step h is printed
                ' twice to show h² in "…×h×h/10".
                Input(nFileNum, N_Gk)
                Input(nFileNum, 每米立杆承受的结构自重标准值)
                Input(nFileNum, 立杆横距)
                Input(nFileNum, 立杆步距)
                .InsertLineString("经过计算得到风荷载产生的弯矩：", False)

                .InsertString("    M", False)
                WriteDownNote("w", False)
                .InsertString("=0.9×1.4×" & Format(每米立杆承受的结构自重标准值, "###0.000") & "×", False)
                .InsertString(Format(立杆横距, "###0.000") & "×", False)
                .InsertString(Format(立杆步距, "###0.000") & "×", False)
                .InsertString(Format(立杆步距, "###0.000") & "/10=", False)
                .InsertString(Format(N_Gk, "###0.000") & "kN.m", False)
                .InsertLineString("", False)

            End If


        End With


    End Sub



End Class
