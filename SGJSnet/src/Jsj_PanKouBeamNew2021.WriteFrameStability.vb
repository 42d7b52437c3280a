' Turns the frame anti-overturning section of a results file into report text. The method reads
' one header line and then a fixed sequence of values. When wind is considered, it writes the
' values into the formulas for each resisting and overturning moment and into the two load-case
' checks. Otherwise it reads and discards the same values. The number and order of Input calls
' must match the producer of the file, because every later read depends on the file position left
' here.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Runtime.InteropServices

Partial Public Class Jsj_PanKouBeamNew2021
    Inherits ClsBK
    ''' <summary>
    ''' The nType and strPath parameters are not read in the body, and nFileNum must already be open
    ''' for sequential input.
    ''' </summary>
    Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strText As String = ""
        Dim Fg_Weight As Single, Bd_Weight As Single, Rc_Weight As Single
        Dim Total_L As Single, Total_W As Single, Total_H As Single
        Dim Total_hlj As Integer
        Dim M_sp As Single, Ms_Weight As Single
        ' The first item of the section is expected to be the literal tag "Stability_Frame:".
        Input(nFileNum, strText)
        If Len("Stability_Frame:") <> 16 And strText <> "Stability_Frame:" Then
            MsgBox("整体抗倾覆1计算结果参数传输出错！")
            Exit Sub
        End If

        ' mth is the shared rich-text target that InsertLineString writes into.
        Dim mth As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        ' Every value is read the same way in both branches: 4, 5, 6 and 7 values, then 7 more
        ' plus M_sp, then 6 and 7, which is 43 values in all.
        If Me.blnWind = 1 Then
            mth.InsertLineString("依据盘扣式规范JGJ 231-2010 和混凝土施工规范GB 50666-2011：")
            mth.InsertLineString("盘扣式梁模板支架应按混凝土浇筑前和混凝土浇筑时两种工况进行抗倾覆验算。")
            mth.InsertLineString("支架的抗倾覆验算应满足下式要求：")
            WriteS_U_D("        M&T&<M&R&")
            WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；")
            WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。")
            mth.InsertLineString("")
            ' The variables act as reusable slots rather than fixed quantities. Each group
            ' overwrites them, and the last value of a group is usually the printed result.
            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            mth.InsertLineString("支架自重产生抗倾覆力矩：")
            ' Nothing is computed here; each number is formatted straight from the file.
            ' "###0.000" keeps at least one integer digit and three decimals, so 0.25 prints as
            ' "0.250" and 12.5 as "12.500". Tokens wrapped in & or # go to WriteS_U_D exactly as
            ' written.
            WriteS_U_D("     M&G1& = 0.9×" & Format(Fg_Weight, "###0.000") _
                       & "/" & Format(Total_W, "###0.000") & "×" & Format(Total_L, "###0.000") _
                       & "×" & Format(Total_L, "###0.000") & "/2 = " & Format(Total_H, "###0.000") & "kN.m")

            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            mth.InsertLineString("模板自重产生抗倾覆力矩：")
            WriteS_U_D("     M&G2& = 0.9×" & Format(Fg_Weight, "###0.000") _
                       & "×" & Format(Total_W, "###0.000") & "×" & Format(Total_L, "###0.000") _
                       & "×" & Format(Total_H, "###0.000") & "/2 = " & Format(Bd_Weight, "###0.000") & "kN.m")

            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Rc_Weight)
            mth.InsertLineString("钢筋混凝土自重产生抗倾覆力矩：")
            WriteS_U_D("     M&G3& = 0.9×" & Format(Fg_Weight, "###0.000") _
                       & "×" & Format(Total_W, "###0.000") & "×" & Format(Total_L, "###0.000") _
                       & "×" & Format(Total_H, "###0.000") & "×" & Format(Bd_Weight, "###0.000") _
                       & "/2 = " & Format(Rc_Weight, "###0.000") & "kN.m")

            ' In the wind group, Fg_Weight holds the w_k result and Ms_Weight holds M_w.
            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Rc_Weight)
            Input(nFileNum, Ms_Weight)
            mth.InsertLineString("风荷载产生的倾覆力矩：")
            WriteS_U_D("     w&k& = " & Format(Total_W, "###0.000") & "×" & Format(Total_L, "###0.000") _
                       & "×" & Format(Total_H, "###0.000") & " = " & Format(Fg_Weight, "###0.000") & "kN/m2")
            ' gfLiveL_XiShu is a class member, not a file value, and is printed with two decimals
            ' ("###0.00").
            WriteS_U_D("     M&w& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(Fg_Weight, "###0.000") _
                       & "×" & Format(Bd_Weight, "###0.000") & "×" & Format(Rc_Weight, "###0.000") _
                       & "#2# / 2  = " & Format(Ms_Weight, "###0.000") & "kN.m")

            ' In this group, Fg_Weight is the permanent load, Total_H is F_sp, and Ms_Weight is
            ' the resulting M_sp moment.
            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Rc_Weight)
            Input(nFileNum, Ms_Weight)
            mth.InsertLineString("附加水平荷载产生倾覆力矩(附加水平荷载取永久荷载的2%)：")
            WriteS_U_D("     永久荷载(包括支架、梁模板、钢筋混凝土自重)为 " & Format(Fg_Weight, "###0.000") & "kN")
            WriteS_U_D("     附加水平荷载：F&sp& = " & Format(Fg_Weight, "###0.000") & "×2% = " & Format(Total_H, "###0.000") & "kN")
            WriteS_U_D("     M&sp& = " & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(Total_H, "###0.000") _
                       & "×" & Format(Rc_Weight, "###0.000") & " = " & Format(Ms_Weight, "###0.000") & "kN.m")

            ' M_sp is read once here and reused as the first factor in the M_T line of both load
            ' cases.
            Input(nFileNum, M_sp)
            mth.InsertLineString("工况一：混凝土浇筑前")


            ' The last value of each case is an integer flag, where 1 means the check passed. For
            ' example, reading 1.35, 2, 2.7 prints "M&T&=1.350×2.000=2.700kN.m", whatever the true
            ' product is.
            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Total_hlj)
            WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(M_sp, "###0.000") & "×" & Format(Fg_Weight, "###0.000") & "=" & Format(Total_W, "###0.000") & "kN.m")
            WriteS_U_D("　　　　抗倾覆力矩 M&R&=" & Format(Total_L, "###0.000") & "+" & Format(Total_H, "###0.000") & "=" & Format(Bd_Weight, "###0.000") & "kN.m")
            ' Only a flag equal to exactly 1 counts as a pass, so any other value takes the
            ' failure path.
            If Total_hlj = 1 Then
                Call SetRed_Color()
                WriteS_U_D(" 浇筑前抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！")
            Else
                Call SetGreen_Color()
                WriteS_U_D(" 浇筑前抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议增加梁模板支架宽度或采取其他措施增加抗倾覆力！", True, True)
                ' gblnOpt is only ever cleared here, never set to True, so a pass in one case
                ' cannot undo a failure recorded elsewhere.
                gblnOpt = False
            End If
            Call SetDefault()

            ' Case two reads one value more than case one because its resisting moment has three
            ' terms instead of two.
            mth.InsertLineString("工况二：混凝土浇筑时")
            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Rc_Weight)
            Input(nFileNum, Total_hlj)
            WriteS_U_D("　　　　倾覆力矩   M&T&=" & Format(M_sp, "###0.000") & "×" & Format(Fg_Weight, "###0.000") & "=" & Format(Total_W, "###0.000") & "kN.m")
            WriteS_U_D("　　　　抗倾覆力矩   M&R&=" & Format(Total_L, "###0.000") & "+" & Format(Total_H, "###0.000") & "+" & Format(Bd_Weight, "###0.000") & "=" & Format(Rc_Weight, "###0.000") & "kN.m")
            If Total_hlj = 1 Then
                Call SetRed_Color()
                WriteS_U_D(" 浇筑时抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！")
            Else
                Call SetGreen_Color()
                WriteS_U_D(" 浇筑时抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                WriteS_U_D(" 建议采取措施减小水平附加荷载或采用拉杆与结构连接等！", True, True)
                gblnOpt = False
            End If
            ' SetDefault follows each coloured verdict so that later text goes back to the default
            ' style.
            Call SetDefault()

        Else
            ' With blnWind not equal to 1, the same 43 values are read only to move past them.
            ' This keeps the file aligned for whatever reads after this section.
            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)

            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)

            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Rc_Weight)

            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Rc_Weight)
            Input(nFileNum, Ms_Weight)

            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Rc_Weight)
            Input(nFileNum, Ms_Weight)
            Input(nFileNum, M_sp)

            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Total_hlj)

            Input(nFileNum, Fg_Weight)
            Input(nFileNum, Total_W)
            Input(nFileNum, Total_L)
            Input(nFileNum, Total_H)
            Input(nFileNum, Bd_Weight)
            Input(nFileNum, Rc_Weight)
            Input(nFileNum, Total_hlj)
            ' The only output in this branch is a note that the overturning check is not needed
            ' because wind is not considered.
            WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。")
            Call SetDefault()
        End If

        ' This only releases the local reference; the shared frmTestMyControl.MyRechTxt1 control
        ' is left unchanged.
        mth = Nothing

    End Sub
End Class
