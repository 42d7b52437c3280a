Partial Public Class Jsj_PanKou_High2021

    ' The panel and longitudinal-tube sections of the book are not among this class's pieces;
    ' these are the ones of the earlier disc-lock writer (Jsj_PanKou_High), which reads the same
    ' blocks of the result file through the same helpers (WriteLianLoad, WriteLianMQ, ComMB_Fun).

    Private Sub WriteSlabPlate(nFileNum As Integer, strWork As String, strPath As String)
        '计算模板面板
        Dim L1 As Single, A As Single, n_DeadL As Single, n_LivebL As Single, F_BanHou As Single
        ' myRech is only a local alias for the shared rich-text control, so setting it to Nothing
        ' at the end leaves the control and its text in place.
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1
        Dim nBeam As Long

        myRech.InsertLineString("", False)

        ' nBeam is the first record of this block. Zero selects the three-span wording here and
        ' book function 7 below. Any other value selects the simple-span wording and book function
        ' 18, so the text and the calculation that follows always agree.
        Input(nFileNum, nBeam)
        If nBeam = 0 Then
            myRech.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。", False)
        Else
            myRech.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
        End If
        '强度计算
        myRech.InsertLineString("", False)
        ' L1 is the strip width and is read before the factors. The dead-load result comes last.
        Input(nFileNum, L1)
        ' The q1 line prints A×n_DeadL×L1+n_LivebL×L1 and then F_BanHou as read, with no
        ' arithmetic done here. Example: 0.100×25.000×1.000+1.100×1.000 prints =3.600.
        Input(nFileNum, A)
        Input(nFileNum, n_DeadL)
        Input(nFileNum, n_LivebL)
        Input(nFileNum, F_BanHou)
        myRech.InsertString("静荷载标准值 q1 = " & Format(A, "###0.000"), False)
        myRech.InsertString("×" & Format(n_DeadL, "###0.000"), False)
        myRech.InsertString("×" & Format(L1, "###0.000"), False)
        myRech.InsertString("+" & Format(n_LivebL, "###0.000"), False)
        myRech.InsertString("×" & Format(L1, "###0.000"), False)
        myRech.InsertString("=" & Format(F_BanHou, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        ' The q2 group has four records, not five, and reuses the same locals. It prints as
        ' (A+n_DeadL)×L1, for example (2.000+2.000)×1.000=4.000.
        Input(nFileNum, L1)
        Input(nFileNum, A)
        Input(nFileNum, n_DeadL)
        Input(nFileNum, F_BanHou)
        myRech.InsertString("活荷载标准值 q2 = (" & Format(A, "###0.000"), False)
        myRech.InsertString("+" & Format(n_DeadL, "###0.000"), False)
        myRech.InsertString(")×" & Format(L1, "###0.000"), False)
        myRech.InsertString("=" & Format(F_BanHou, "###0.000") & "kN/m", False)
        myRech.InsertLineString("", False)
        If nBeam = 0 Then

            ' WriteBookFunction keeps reading from the current file position, so both load groups
            ' above must be fully consumed before either call.
            ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, gfImp_XiShu, bln)

        Else
            ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        End If
        myRech = Nothing
    End Sub

    Private Sub WriteSlabGang0(nFileNum As Integer, strPath As String)
        Dim f1 As Single, F2 As Single, Fv As Single, fb_k As Single, Qfv As Single, QL_L As Single
        Dim str_s3 As String = ""
        Dim Res As Integer

        ' This record only advances the file position; str_s3 is not used afterwards.
        Input(nFileNum, str_s3)
        Dim myRech As MyRechTxt2 = frmTestMyControl.MyRechTxt1

        myRech.InsertLineString("", False)

        myRech.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
        myRech.InsertLineString("", False)
        ' Section properties are read first. WriteLianLoad then expects its block immediately
        ' after them.
        ComMB_Fun.WritePlateSect(nFileNum)
        '强度计算
        WriteT3("1.荷载的计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        WriteLianLoad(nFileNum, strPath)

        ' Re-fetching the alias returns the same control, so output continues in the same
        ' document.
        myRech = Nothing
        myRech = frmTestMyControl.MyRechTxt1
        WriteT3("2.抗弯强度计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)

        ' Consumes three triples (moment, shear, support force) before the stress values read
        ' below.
        WriteLianMQ(nFileNum, strPath)
        ' The bending line prints f1×10⁶/fb_k=QL_L using three values from the file, and nothing
        ' is computed here. Example: 1.200×10⁶/5080.0 prints =236.22.
        Input(nFileNum, f1)
        Input(nFileNum, fb_k)
        Input(nFileNum, QL_L)
        myRech.InsertString("抗弯计算强度 f", False)
        myRech.InsertString("=" & Format(f1, "###0.000") & "×10", False)
        WriteUpNote("6", False)
        myRech.InsertString("/" & Format(fb_k, "###0.0"), False)
        myRech.InsertString("=" & Format(QL_L, "###0.00") & "N/mm", False)
        WriteUpNote("2", False)
        myRech.InsertLineString("", False)
        Input(nFileNum, Res)
        ' Only Res = 1 passes. Any other value, including 0, prints the failure text and clears
        ' gblnOpt. The limit shown comes from the fSteelT_Strength field, not from this block.
        If Res = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        myRech.InsertLineString("", False)
        SetDefault(False)
        myRech.InsertLineString("", False)
        WriteT3("3.挠度计算", False)
        myRech.InsertLineString("", False)
        SetDefault(False)
        ' Six values are read for the deflection line, printed as
        ' (0.677×f1+0.990×F2)×Fv⁴/(100×fb_k×10⁵×Qfv)=QL_L. The 0.677 and 0.990 coefficients are
        ' fixed text and stay the same for every input.
        Input(nFileNum, f1)
        Input(nFileNum, F2)
        Input(nFileNum, Fv)
        Input(nFileNum, fb_k)
        Input(nFileNum, Qfv)
        Input(nFileNum, QL_L)
        myRech.InsertLineString("", False)
        myRech.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
        myRech.InsertLineString("", False)
        myRech.InsertString("V=(0.677×", False)
        myRech.InsertString(Format(f1, "###0.000") & "+0.990×", False)
        myRech.InsertString(Format(F2, "###0.000") & ")×", False)
        myRech.InsertString(Format(Fv, "###0.0"), False)
        WriteUpNote("4", False)
        myRech.InsertString("/(100×" & Format(fb_k, "###0.00") & "×10", False)
        WriteUpNote("5", False)
        myRech.InsertString("×" & Format(Qfv, "###0.0") & ")", False)
        myRech.InsertString("=" & Format(QL_L, "###0.000") & "mm", False)
        myRech.InsertLineString("", False)
        ' f1 is reused for the value shown in the limit text as f1/150. The comparison arrives
        ' already decided in Res, which follows the same pass rule as the bending check.
        Input(nFileNum, f1)
        Input(nFileNum, Res)
        If Res = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(f1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(f1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        SetDefault(False)
        myRech.InsertLineString("", False)
        myRech = Nothing
    End Sub

End Class
