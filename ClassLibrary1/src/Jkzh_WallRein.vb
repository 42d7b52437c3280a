''' <summary>
''' Reads a stored text file of section reinforcement results from the work folder and writes it out
''' as a Chinese reinforcement calculation report. WriteJiSuanShu writes the title and then calls
''' Write_Book. Write_Book opens the file, reads a leading label that picks the wall or
''' rectangular-section wording, and passes the open file number to WritePileReinResult. That method
''' reads the remaining fields in a fixed order and writes three headed sections: reinforcement
''' parameters, internal forces and results. A read or open error closes the file and tells the user
''' to run the force and auto-reinforcement steps first.
''' </summary>
Public Class Jkzh_WallRein
    Inherits ReportWriterBase
    Dim PowerBmp As New InsertBmp
    Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        JSS_Title()
        Write_Book(strPath, strWork)
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
        WriteT1("砼截面配筋计算书")
    End Sub

    Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        Dim Label As Short
        Dim nFileNum As Integer
        ' Any error from here on, including a missing data file or a short read, jumps to label
        ' 101.
        On Error GoTo 101
        nFileNum = FreeFile()
        FileOpen(nFileNum, strWork & "DangXXXX.TXT", OpenMode.Input)
        Input(nFileNum, Label)
        WriteZWL("")
        WriteSpace(4)
        ' Label 0 gives the continuous-wall wording and 1 the rectangular-section wording. Any
        ' other value writes no basis sentence but the report still continues.
        If Label = 0 Then
            WriteZW("连续墙配筋计算依据《混凝土结构设计规范》(GB50010-2010)")
        ElseIf Label = 1 Then
            WriteZW("矩形砼截面配筋计算依据《混凝土结构设计规范》(GB50010-2010)")
        End If
        WriteZWL("")

        WritePileReinResult(Label, nFileNum, strPath)

        FileClose(nFileNum)
        Exit Sub
101:    FileClose(nFileNum)
        MsgBox("未产生配筋数据,请先点'计算内力'和'自动配筋'菜单!")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each Input call takes the next field, so the reads must stay in the exact order the data
    ''' file was written. Label only changes what is printed. All fields, including the wall-only
    ''' ones, are read whatever its value, so the file layout does not depend on it.
    ''' </summary>
    Private Sub WritePileReinResult(ByRef Label As Short, ByRef nFileNum As Integer, ByRef strPath As String)
        Dim Dj_r, Ag, Ag_1, S_b As Single
        ' Areas, bar counts and dimensions are held as Short, so they are kept only as whole
        ' numbers.
        Dim As1, As_1, N_ld, N_lu As Short
        Dim Lag, N2, H1 As Short
        Dim Mg, I0, Vg, Vt As Single
        Dim Tzy, Bh As Short
        Dim Y As Single
        Dim kbh1, kbh2, Hs, ggpx As Short

        WriteZWL("", True)
        SetHead_2()
        WriteZW("一、配筋参数", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)
        Dim tmpstr, tmpstr1, stmp As String
        ' The first field of each group is read into tmpstr and then overwritten by later
        ' formatting. It is skipped rather than printed.
        Input(nFileNum, tmpstr)
        Dim Vg1 As Single

        Dim kak1, kak2, ka2, k1 As Short
        Input(nFileNum, k1)
        Input(nFileNum, ka2)
        Input(nFileNum, Vt)
        Input(nFileNum, Tzy)
        Input(nFileNum, kak1)
        Input(nFileNum, kbh2)
        Input(nFileNum, kbh1)
        Input(nFileNum, Lag)

        tmpstr = Format(Tzy, "###0")
        WriteZW("砼标号为C" & tmpstr & ".", False)

        WriteZWL("", True)
        WriteSpace(4)
        ' Grade codes 1 to 3 map to named steel grades. Any other code, zero included, is reported
        ' as RRB 400.
        If k1 = 1 Then
            tmpstr = "HPB 235"
        ElseIf k1 = 2 Then
            tmpstr = "HRB 335"
        ElseIf k1 = 3 Then
            tmpstr = "HRB 400"
        Else
            tmpstr = "RRB 400"
        End If
        tmpstr1 = Format(ka2, "###0")
        stmp = Format(Vt, "###0")
        WriteZW("钢筋级别为" & tmpstr & "级,直径" & tmpstr1 & "mm.强度设计值为" & stmp & "MPa.", False)
        WriteZWL("", True)
        WriteSpace(4)
        stmp = Format(kbh2, "###0")
        tmpstr = Format(kbh1, "###0")
        tmpstr1 = Format(kak1, "###0")
        WriteZW("截面宽度为" & stmp & "mm,高(厚)度为" & tmpstr & "mm,砼保护层厚" & tmpstr1 & "mm.", False)
        WriteZWL("", True)
        WriteSpace(4)
        Input(nFileNum, Hs)
        Input(nFileNum, ggpx)
        Input(nFileNum, Bh)
        Input(nFileNum, H1)
        Input(nFileNum, kak2)
        Input(nFileNum, N2)

        If Label = 0 Then
            tmpstr = Format(Hs, "###0")
            tmpstr1 = Format(ggpx, "###0")
            WriteZW("水平筋直径" & tmpstr & "mm,间距" & tmpstr1 & "mm.", False)
            WriteZWL("", True)
            WriteSpace(4)

            tmpstr = Format(Bh, "###0")
            tmpstr1 = Format(H1, "###0")
            WriteZW("拉结筋直径" & tmpstr & "mm,间距" & tmpstr1 & "mm.", False)
            WriteZWL("", True)
            WriteSpace(4)

            tmpstr = Format(kak2, "###0")
            tmpstr1 = Format(N2, "###0")
            WriteZW("桁架筋直径" & tmpstr & "mm,共" & tmpstr1 & "根.", False)
            WriteZWL("", True)
        End If
        WriteZWL("", True)

        SetHead_2()
        WriteZW("二、内力参数", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)

        Input(nFileNum, tmpstr)
        Input(nFileNum, Mg)
        Input(nFileNum, I0)
        Input(nFileNum, Vg)
        Input(nFileNum, Dj_r)
        Input(nFileNum, Vg1)

        ' The design moment is the computed moment times the amplification factor. For example, Mg
        ' 240 with Dj_r 1.25 gives Ag 300, printed as "240 x 1.25=300". The same factor scales the
        ' negative moment below, while shear uses its own factor Vg1.
        Ag = Mg * Dj_r
        tmpstr = Format(Mg, "###0")
        tmpstr1 = Format(Dj_r, "###0.00")
        stmp = Format(Ag, "###0")
        WriteZW("正弯矩计算值为" & tmpstr & "kN-m,弯矩放大系数为" & tmpstr1 & ",故正弯矩设计值=" & tmpstr & " x " & tmpstr1 & "=" & stmp & " kN-m.", False)
        WriteZWL("", True)
        WriteSpace(4)

        Ag_1 = I0 * Dj_r
        tmpstr = Format(I0, "###0")
        tmpstr1 = Format(Dj_r, "###0.00")
        stmp = Format(Ag_1, "###0")
        WriteZW("负弯矩计算值为" & tmpstr & "kN-m,弯矩放大系数为" & tmpstr1 & ",故负弯矩设计值=" & tmpstr & " x " & tmpstr1 & "=" & stmp & " kN-m.", False)
        WriteZWL("", True)
        WriteSpace(4)

        S_b = Vg * Vg1
        tmpstr = Format(Vg, "###0")
        tmpstr1 = Format(Vg1, "###0.00")
        stmp = Format(S_b, "###0")
        WriteZW("剪力计算值为" & tmpstr & "kN,剪力放大系数为" & tmpstr1 & ",故剪力设计值=" & tmpstr & " x " & tmpstr1 & "=" & stmp & " kN.", False)
        WriteZWL("", True)

        WriteZWL("", True)

        SetHead_2()
        WriteZW("三、配筋计算结果", False)
        SetDefault()
        WriteZWL("", True)
        WriteSpace(4)
        WriteZW("分别按最大正负弯矩计算配筋,取钢筋面积的最大值并满足0.2%的最小配筋率.", False)
        WriteZWL("", True)
        WriteSpace(4)
        If Label = 0 Then
            tmpstr = Format(Lag, "###0")
            ' Lag is a Short, so the panel length prints in whole metres.
            WriteZW("槽段长度为" & tmpstr & "m，以下的钢筋面积和根数为全槽段的数据.", False)
            WriteZWL("", True)
            WriteSpace(4)
            WriteZW("受拉钢筋配在基坑内侧,受压钢筋配在基坑外侧.", False)
            WriteZWL("", True)
            WriteSpace(4)
        End If

        Input(nFileNum, tmpstr)
        Input(nFileNum, As1)
        Input(nFileNum, As_1)
        Input(nFileNum, N_ld)
        Input(nFileNum, N_lu)

        tmpstr = Format(As1, "###0")
        tmpstr1 = Format(As_1, "###0")
        WriteZW("受拉钢筋面积为" & tmpstr & "mm2,受压钢筋面积为" & tmpstr1 & "mm2.", False)
        WriteZWL("", True)
        WriteSpace(4)
        tmpstr = Format(N_ld, "###0")
        tmpstr1 = Format(N_lu, "###0")
        WriteZW("受拉钢筋根数为" & tmpstr & ",受压钢筋根数为" & tmpstr1 & ".", False)
        WriteZWL("", True)
        WriteSpace(4)

        Input(nFileNum, Y)
        ' A ratio below 0.01 is treated as needing no calculated stirrups, and the report states
        ' that constructional stirrups are enough.
        If Y < 0.01 Then
            WriteZW("抗剪箍筋按构照配箍即可.", False)
        Else
            tmpstr = Format(Y, "###0.00")
            WriteZW("配箍率应为" & tmpstr, False)
        End If
        WriteZWL("", True)

    End Sub
End Class
