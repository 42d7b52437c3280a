' A modal dialog for setting the spacing of support poles under a beam section, and for drawing a
' sketch of the section with its poles and tops on Picture1. The spacing is either computed evenly
' from a pole count or typed by hand as a comma-separated list. One of the three Show methods
' stores the beam width, the pole span, the support type, the top count and the option flags in
' fields, then opens the form, and Load copies the incoming list and parameters into the controls.
' Every paint runs DrawPic, which picks a layout from the type and writes the list it drew back
' into TextEdit1. OK checks the list and returns it through gstrReturnVal and gstrReturnVal1,
' while Cancel clears both.
Partial Public Class frmSuportDisAdjust
    ''' <summary>
    ''' Beam width, drawn from 0 to this value; CheckNumPole uses it as the limit for types 2, 3 and
    ''' 6, and OK returns it as the third return field.
    ''' </summary>
    Dim mdblSumDis As Double
    Dim mblnWK As Boolean '梁是否为外扣的
    ''' <summary>
    ''' Despite its prefix this is an Integer, and only the value 1 matters: DrawPic then folds the
    ''' type codes into fewer layouts.
    ''' </summary>
    Dim mblnSH As Integer
    Dim mstrDis As String
    ''' <summary>
    ''' Comma-separated parameters: field 1 is the mode text, field 2 the pole count, and a field 4
    ''' equal to 1 turns on the edge-pole rule checked by OK.
    ''' </summary>
    Dim mstrParam As String

    ''' <summary>
    ''' Support type code; wherever it is used (DrawPic, CheckNumPole, OK) it is first raised by 7
    ''' when mblnWK is set, so outer-buckled beams use codes 7 to 14.
    ''' </summary>
    Dim mnType As Integer
    ''' <summary>
    ''' Span between the outer poles after the factor of 1000, in the same units as mdblSumDis;
    ''' layouts 7 to 9 spread poles over this wider span, with half the excess over the beam width
    ''' hanging past each side.
    ''' </summary>
    Dim mfDistLG As Double
    ''' <summary>
    ''' Number of tops drawn evenly across the beam in layouts 2, 3 and 8.
    ''' </summary>
    Dim mnWood As Long
    Dim mfDx As Double = 0 '2020.1.17添加，若梁断面不是在地面的中心点，而且偏左，那么偏移量是多少（只对梁断面和间距图的起点位置，画图有影响，其他不受影响）

    ''' <summary>
    ''' Reads the type, the pole span and the top count from stored values through FindValue and
    ''' getdata, then blocks in ShowDialog; the result comes back only through gstrReturnVal and
    ''' gstrReturnVal1.
    ''' </summary>
    Public Function ShowMe(ByVal dblSumDis As Double, ByVal strDis As String, ByVal strParam As String, Optional ByVal blnWK As Boolean = False, Optional blnSH As Integer = 0) As Boolean
        mblnWK = blnWK
        mblnSH = blnSH
        mdblSumDis = dblSumDis
        mstrDis = strDis
        mstrParam = strParam
        mnType = CInt(getdata(FindValue("梁底是否增加承重立杆2", ""))) '获得梁模板支撑形式
        mfDistLG = c2dbl(getdata(FindValue("梁两侧立杆间距", ""))) * 1000 '获得梁两侧立杆距离（即梁断面宽值）
        mnWood = CType(c2dbl(getdata(FindValue("梁底木方根数", ""))), Long)
        Me.ShowDialog()
    End Function

    ''' <summary>
    ''' Same as ShowMe, but the caller passes the type, span and top count directly; the span gets
    ''' the same factor of 1000.
    ''' </summary>
    Public Function ShowMe2(ByVal nType As Integer, ByVal fDistLG As Double, ByVal nWood As Long, ByVal dblSumDis As Double, ByVal strDis As String, ByVal strParam As String, Optional ByVal blnWK As Boolean = False, Optional blnSH As Integer = 0) As Boolean
        mblnWK = blnWK
        mblnSH = blnSH
        mdblSumDis = dblSumDis
        mstrDis = strDis
        mstrParam = strParam
        mnType = nType
        mfDistLG = fDistLG * 1000 '获得梁两侧立杆距离（即梁断面宽值）
        mnWood = nWood
        Me.ShowDialog()
    End Function

    Public Function ShowMeNew(ByVal nType As Integer, ByVal fDistLG As Double, ByVal nWood As Long, ByVal dblSumDis As Double, ByVal fDistToLSide As Double, ByVal strDis As String, ByVal strParam As String, Optional ByVal blnWK As Boolean = False, Optional blnSH As Integer = 0) As Boolean
        mblnWK = blnWK
        mblnSH = blnSH
        mdblSumDis = dblSumDis
        mstrDis = strDis
        mstrParam = strParam
        mnType = nType
        mfDistLG = fDistLG * 1000 '获得梁两侧立杆距离（即梁断面宽值）
        mnWood = nWood
        ' The beam is centred between the outer poles when fDistToLSide*1000 equals half of
        ' (mfDistLG - mdblSumDis), which makes mfDx 0; e.g. span 1000, width 600: a side gap of
        ' 200 gives 200+300-500 = 0, a gap of 300 gives 100, shifting the outline right.
        mfDx = fDistToLSide * 1000 + mdblSumDis / 2 - mfDistLG / 2
        Me.ShowDialog()
    End Function


    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' Index 0 is automatic and nothing is editable, since the callers keep their own pole
        ' count then. Index 1 is manual and opens the pole count and the spacing list. The redraw
        ' is needed because DrawPic builds the spacing differently for each mode.
        If Me.ComboBoxEdit1.SelectedIndex = 0 Then
            Me.Label2.Enabled = False
            Me.TextEdit20.Enabled = False
            Me.Label3.Enabled = False
            Me.TextEdit1.Enabled = False
        ElseIf Me.ComboBoxEdit1.SelectedIndex = 1 Then
            Me.Label2.Enabled = True
            Me.TextEdit20.Enabled = True
            Me.Label3.Enabled = True
            Me.TextEdit1.Enabled = True
        End If
        ' The refresh raises Paint, so DrawPic runs again and in automatic mode overwrites
        ' TextEdit1 with evenly spaced values.
        Me.Picture1.Refresh()
    End Sub

    '绘制立杆布置示意图
    Private Sub DrawPic(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The spacing is read from TextEdit1 with full-width commas made ASCII, but in automatic
        ' mode each layout replaces it with a computed list; whichever list was drawn is written
        ' back at the end.
        Dim dblSumDis As Double = mdblSumDis
        Dim strDis As String = TextEdit1.Text.Replace("，", ",")
        Dim DV As New ClsDrawer
        DV.e = e
        Dim dblDistLG As Double = mfDistLG
        Dim nType As Integer = mnType
        ' Outer-buckled beams move up by 7, e.g. type 2 becomes 9.
        If mblnWK Then nType = nType + 7
        Dim nType1 As Integer = nType
        ' Example: type 5 with mblnWK gives 12, which maps to layout 8; types 3 and 4 both draw as
        ' 3, and 6 maps to 4. Codes with no Case in the layout Select below (such as 0, 1, 4 and
        ' 5) draw only the beam outline and labels.
        If mblnSH = 1 Then
            Select Case nType1
                Case 0
                    nType = 0
                Case 1
                    nType = 1
                Case 2
                    nType = 2
                Case 3, 4
                    nType = 3
                Case 5, 6, 7, 8
                    nType = 4
                Case 9, 10, 11
                    nType = 7
                Case 12, 13, 14
                    nType = 8
            End Select

        End If
        ' Layout 6 zeroes the pole span, so the scale below depends on the beam width alone.
        If nType = 6 Then
            dblDistLG = 0
        End If

        ' The scale is 240 divided by the larger of width and span, e.g. 1200 gives 0.2.
        Dim beishu = 0.4 / (Max(dblSumDis, dblDistLG) / 600)
        Dim beishu1 = 0.4 / (Max(dblSumDis, dblDistLG) / 600)

        ' beishu times beishu_WZ is always 0.2, so an offset written as 250*beishu_WZ comes out as
        ' 50 after scaling whatever the span is; symbols and label rows keep one size on screen.
        Dim beishu_WZ As Double = Max(dblSumDis, dblDistLG) / 1200
        '建立坐标系
        DV.CreateCoordinate(Picture1.Width * 1 / 2 - dblSumDis * beishu1 / 2, Picture1.Height / 2, beishu1, beishu)

        ' Beam outline: bottom edge and both sides shifted by mfDx, sides 2/5 of the width tall,
        ' closed at the top by a break line.
        DV.LineP2P(0 + mfDx, 0, dblSumDis + mfDx, 0, ColorTranslator.ToWin32(RGB(255, 255, 0)), 0)
        DV.LineP2P(0 + mfDx, 0, 0 + mfDx, dblSumDis * 2 / 5, ColorTranslator.ToWin32(RGB(255, 255, 0)), 0)
        DV.LineP2P(dblSumDis + mfDx, 0, dblSumDis + mfDx, dblSumDis * 2 / 5, ColorTranslator.ToWin32(RGB(255, 255, 0)), 0)
        DV.DrawBreakline(-30 * (dblSumDis / 600) + mfDx, dblSumDis * 2 / 5, dblSumDis + mfDx + 30 * (dblSumDis / 600), dblSumDis * 2 / 5, ColorTranslator.ToWin32(RGB(255, 255, 0)))

        ' The width label is not shifted by mfDx; it stays centred on 0 to dblSumDis.
        DV.WriteText(dblSumDis / 2 - 40 * (dblSumDis / 600), 80 * beishu_WZ, dblSumDis, Brushes.White, 0, 12)
        DV.WriteText(dblSumDis / 2 - 40 * (dblSumDis / 600), 180, "梁断面", Brushes.White, 0, 12)
        Dim dblWood, dblDis As Double
        Dim i As Integer
        Select Case nType
            Case 2, 3
                ' Layouts 2 and 3: poles stand under the beam and tops sit on it. In automatic
                ' mode the count n in TextEdit20 gives n equal spacings Int(width/(n+1)); e.g.
                ' width 600, n=2 gives "200,200" and dblWood 400.
                Dim lngWood As Long = mnWood
                dblWood = 0
                If Me.ComboBoxEdit1.SelectedIndex = 0 Then
                    strDis = ""
                    For i = 1 To CInt(Me.TextEdit20.Text)
                        If strDis = "" Then
                            strDis = Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) + 1))
                            dblWood = Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) + 1))
                        Else
                            strDis = strDis & "," & Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) + 1))
                            dblWood = dblWood + Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) + 1))
                        End If
                    Next
                End If
                ' strPoleDis keeps the pole-only list; the remainder appended next is needed only
                ' for drawing, and the pole-only list is restored at the end of this case.
                Dim strPoleDis As String = strDis
                ' In manual mode dblWood is still 0 here, so the appended entry equals the whole
                ' width; either way the running total reaches the width on this entry and closes
                ' the dimension chain.
                strDis = strDis & "," & dblSumDis - dblWood '最后一根立杆
                dblWood = 0
                DV.LineP2P(-80 * beishu_WZ, -65 * beishu_WZ, dblSumDis + 80 * beishu_WZ, -65 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 3)
                Dim nNum As Integer = getNumStr(strDis, ",")
                For i = 1 To nNum
                    dblWood = dblWood + c2dbl(GetSubStr(strDis, i, ","))
                    ' The first entry whose running total reaches the width draws the closing
                    ' dimension from the previous pole to the width and ends the loop; zero
                    ' entries draw no pole.
                    If dblWood >= CType(dblSumDis, Double) Then
                        DV.DrawLabelLine2(dblWood - c2dbl(GetSubStr(strDis, i, ",")), -250 * beishu_WZ, dblSumDis, -250 * beishu_WZ, dblSumDis - dblWood + c2dbl(GetSubStr(strDis, i, ",")), Brushes.White, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                        Exit For
                    ElseIf c2dbl(GetSubStr(strDis, i, ",")) <> 0 Then
                        DV.LineP2P(dblWood, -30 * beishu_WZ, dblWood, -250 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 2)
                        DV.DrawLabelLine2(dblWood - c2dbl(GetSubStr(strDis, i, ",")), -250 * beishu_WZ, dblWood, -250 * beishu_WZ, GetSubStr(strDis, i, ","), Brushes.White, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                    End If
                Next
                If dblWood < dblSumDis Then
                    DV.DrawLabelLine2(dblWood, -250 * beishu_WZ, dblSumDis, -250 * beishu_WZ, dblSumDis - dblWood, Brushes.White, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                End If
                dblWood = 0
                strDis = ""
                ' Tops: mnWood-2 equal gaps Int(width/(mnWood-1)) plus the remainder; e.g. width
                ' 600, 4 tops gives "200,200,200".
                For i = 1 To lngWood - 2
                    If strDis = "" Then
                        strDis = Int(dblSumDis / (lngWood - 1))
                        dblWood = Int(dblSumDis / (lngWood - 1))
                    Else
                        strDis = strDis & "," & Int(dblSumDis / (lngWood - 1))
                        dblWood = dblWood + Int(dblSumDis / (lngWood - 1))
                    End If
                Next
                strDis = strDis & "," & dblSumDis - dblWood '最后一根立杆

                dblWood = 0
                '起点点顶托
                DV.DrawRect(0, -60 * beishu_WZ, 60 * beishu_WZ, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                DV.LineP2P(0, -60 * beishu_WZ, 60 * beishu_WZ, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                DV.LineP2P(0, 0, 60 * beishu_WZ, -60 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                '终点点顶托
                DV.DrawRect(dblSumDis - 60 * beishu_WZ, -60 * beishu_WZ, dblSumDis, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                DV.LineP2P(dblSumDis - 60 * beishu_WZ, -60 * beishu_WZ, dblSumDis, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                DV.LineP2P(dblSumDis - 60 * beishu_WZ, 0, dblSumDis, -60 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)

                Dim nNum2 As Integer = getNumStr(strDis, ",")
                For i = 1 To nNum2
                    dblWood = dblWood + c2dbl(GetSubStr(strDis, i, ","))
                    If dblWood >= CType(dblSumDis, Double) Then
                        Exit For
                    ElseIf c2dbl(GetSubStr(strDis, i, ",")) <> 0 Then
                        DV.DrawRect(dblWood, -60 * beishu_WZ, dblWood + 60 * beishu_WZ, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                        DV.LineP2P(dblWood, -60 * beishu_WZ, dblWood + 60 * beishu_WZ, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                        DV.LineP2P(dblWood, 0, dblWood + 60 * beishu_WZ, -60 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                    End If
                Next
                strDis = strPoleDis
            Case 6
                ' Layout 6 in automatic mode starts the list with 0 so a pole stands on the left
                ' edge, then n-2 equal gaps and the remainder; e.g. width 600, n=3 gives
                ' "0,300,300", poles at 0, 300 and 600.
                dblWood = 0
                If Me.ComboBoxEdit1.SelectedIndex = 0 Then
                    strDis = ""
                    If getNumStr(strDis, ",") = 2 Then
                        strDis = "0" & "," & dblSumDis
                    Else
                        strDis = "0"
                        For i = 1 To CType(CDbl(Me.TextEdit20.Text) - 2, Integer)
                            strDis = strDis & "," & Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) - 1))
                            dblWood = dblWood + Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) - 1))
                        Next
                        strDis = strDis & "," & dblSumDis - dblWood '最后一根立杆
                    End If
                End If

                dblWood = 0

                DV.LineP2P(-80 * beishu_WZ, -150 * beishu_WZ, dblSumDis + 80 * beishu_WZ, -150 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 3)
                Dim nNum As Integer = getNumStr(strDis, ",")
                For i = 1 To nNum
                    dblWood = dblWood + c2dbl(GetSubStr(strDis, i, ","))
                    ' The test is > rather than >=, so a pole exactly at the width is still drawn,
                    ' with its symbol, stem and dimension.
                    If dblWood > CType(dblSumDis, Double) Then
                        DV.DrawLabelLine2(dblWood - c2dbl(GetSubStr(strDis, i, ",")), -350 * beishu_WZ, dblSumDis, -350 * beishu_WZ, dblSumDis - dblWood + c2dbl(GetSubStr(strDis, i, ",")), Brushes.White, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                        Exit For
                    Else
                        DV.DrawRect(dblWood - 30 * beishu_WZ, -60 * beishu_WZ, dblWood + 30 * beishu_WZ, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                        DV.LineP2P(dblWood - 30 * beishu_WZ, -60 * beishu_WZ, dblWood + 30 * beishu_WZ, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                        DV.LineP2P(dblWood - 30 * beishu_WZ, 0, dblWood + 30 * beishu_WZ, -60 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                        DV.LineP2P(dblWood, -60 * beishu_WZ, dblWood, -250 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 2)

                        DV.DrawLabelLine2(dblWood - c2dbl(GetSubStr(strDis, i, ",")), -250 * beishu_WZ, dblWood, -250 * beishu_WZ, GetSubStr(strDis, i, ","), Brushes.White, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                    End If
                Next
                If dblWood < dblSumDis Then
                    DV.DrawLabelLine2(dblWood, -250 * beishu_WZ, dblSumDis, -250 * beishu_WZ, dblSumDis - dblWood, Brushes.White, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                End If

            Case 7, 9

                ' Layouts 7 and 9 use the overhang on each side, e.g. span 1000, width 600 gives
                ' 200. In automatic mode the list starts with that overhang; since the running
                ' total starts at -dblDis, the first pole lands on 0.
                dblDis = mfDistLG
                dblDis = (dblDis - dblSumDis) / 2
                dblWood = 0
                If Me.ComboBoxEdit1.SelectedIndex = 0 Then
                    strDis = ""
                    If getNumStr(strDis, ",") = 2 Then
                        strDis = "0" & "," & dblSumDis
                    Else
                        strDis = dblDis
                        For i = 1 To CType(CDbl(Me.TextEdit20.Text) - 2, Integer)
                            strDis = strDis & "," & Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) - 1))
                            dblWood = dblWood + Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) - 1))
                        Next
                        strDis = strDis & "," & dblSumDis - dblWood '最后一根立杆
                    End If
                End If

                dblWood = 0
                ' The ground line and the band under the beam cover the full pole span from
                ' -dblDis to width+dblDis.
                DV.LineP2P(-1 * dblDis - 30 * beishu_WZ, -150 * beishu_WZ, dblSumDis + dblDis + 30 * beishu_WZ, -150 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 3)
                DV.DrawRect(-1 * dblDis, -40 * beishu_WZ, dblSumDis + dblDis, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                dblWood = -1 * dblDis
                Dim nNum As Integer = getNumStr(strDis, ",")
                For i = 1 To nNum
                    dblWood = dblWood + c2dbl(GetSubStr(strDis, i, ","))
                    ' Poles past the right outer line stop the loop; only positive spacings get a
                    ' dimension, so a leading 0 draws a pole with no label.
                    If dblWood > CType(dblSumDis, Double) + dblDis Then
                        Exit For
                    Else
                        DV.DrawRect(dblWood - 30 * beishu_WZ, -100 * beishu_WZ, dblWood + 30 * beishu_WZ, -40 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                        DV.LineP2P(dblWood - 30 * beishu_WZ, -100 * beishu_WZ, dblWood + 30 * beishu_WZ, -40 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                        DV.LineP2P(dblWood - 30 * beishu_WZ, -40 * beishu_WZ, dblWood + 30 * beishu_WZ, -100 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                        DV.LineP2P(dblWood, -100 * beishu_WZ, dblWood, -250 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 2)
                        Dim dblLZSize As Double = c2dbl(GetSubStr(strDis, i, ","))
                        If c2dbl(dblLZSize) > 0 Then
                            DV.DrawLabelLine2(dblWood - c2dbl(GetSubStr(strDis, i, ",")), -250 * beishu_WZ, dblWood, -250 * beishu_WZ, dblLZSize, Brushes.White, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                        End If
                    End If
                Next

            Case 8
                ' Layout 8 first draws mnWood tops evenly across the beam from mfDx; e.g. width
                ' 600, 3 tops gives "0,300,300" at mfDx, mfDx+300 and mfDx+600. The list always
                ' holds exactly mnWood entries, matching the loop.
                dblDis = mfDistLG
                Dim lngWood As Long = mnWood
                Dim strDisAdjust1 As String = ""
                dblWood = 0
                If lngWood = 2 Then
                    strDisAdjust1 = "0" & "," & dblSumDis
                Else
                    strDisAdjust1 = "0"
                    For i = 1 To lngWood - 2
                        strDisAdjust1 = strDisAdjust1 & "," & Int(dblSumDis / (lngWood - 1))
                        dblWood = dblWood + Int(dblSumDis / (lngWood - 1))
                    Next
                    strDisAdjust1 = strDisAdjust1 & "," & dblSumDis - dblWood '最后一根立杆
                End If
                dblWood = 0 + mfDx
                For i = 1 To lngWood
                    dblWood = dblWood + c2dbl(GetSubStr(strDisAdjust1, i, ","))
                    DV.DrawRect(dblWood - 30 * beishu_WZ, -60 * beishu_WZ, dblWood + 30 * beishu_WZ, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                    DV.LineP2P(dblWood - 30 * beishu_WZ, -60 * beishu_WZ, dblWood + 30 * beishu_WZ, 0, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                    DV.LineP2P(dblWood - 30 * beishu_WZ, 0, dblWood + 30 * beishu_WZ, -60 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)
                Next

                ' The poles then follow the layout 7/9 rules, drawn lower and without the mfDx
                ' shift.
                dblDis = (dblDis - dblSumDis) / 2

                dblWood = 0
                If Me.ComboBoxEdit1.SelectedIndex = 0 Then
                    strDis = ""
                    If getNumStr(strDis, ",") = 2 Then
                        strDis = "0" & "," & dblSumDis
                    Else
                        strDis = dblDis
                        For i = 1 To CType(CDbl(Me.TextEdit20.Text) - 2, Integer)
                            strDis = strDis & "," & Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) - 1))
                            dblWood = dblWood + Int(dblSumDis / (c2dbl(Me.TextEdit20.Text) - 1))
                        Next
                        strDis = strDis & "," & dblSumDis - dblWood '最后一根立杆
                    End If
                End If
                dblWood = 0
                DV.LineP2P(-1 * dblDis - 30 * beishu_WZ, -250 * beishu_WZ, dblSumDis + dblDis + 30 * beishu_WZ, -250 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 3)

                DV.DrawRect(-1 * dblDis, -100 * beishu_WZ, dblSumDis + dblDis, -60 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 1)

                dblWood = -1 * dblDis
                Dim nNum As Integer = getNumStr(strDis, ",")
                For i = 1 To nNum
                    dblWood = dblWood + c2dbl(GetSubStr(strDis, i, ","))
                    If dblWood > CType(dblSumDis, Double) + dblDis Then
                        Exit For
                    Else
                        DV.LineP2P(dblWood, -100 * beishu_WZ, dblWood, -350 * beishu_WZ, ColorTranslator.ToWin32(RGB(0, 255, 255)), 2)
                        Dim dblLZSize As Double = c2dbl(GetSubStr(strDis, i, ","))
                        If c2dbl(dblLZSize) > 0 Then
                            DV.DrawLabelLine2(dblWood - c2dbl(GetSubStr(strDis, i, ",")), -350 * beishu_WZ, dblWood, -350 * beishu_WZ, dblLZSize, Brushes.White, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                        End If
                    End If
                Next
                If Me.ComboBoxEdit1.SelectedIndex = 1 Then
                    dblWood = dblWood + dblDis
                End If

        End Select
        ' Writing back shows the computed spacing in automatic mode; for layouts 2 and 3 it is the
        ' pole list without the closing remainder.
        Me.TextEdit1.Text = strDis
    End Sub

    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        ' Each Refresh in the handlers leads here, so every redraw also recomputes the list.
        DrawPic(e)
    End Sub

    Private Sub frmSuportDisAdjust_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' UpdateData runs with False on each activation, and with True in FormClosing and at the
        ' start of OK.
        UpdateData(False, Me)
    End Sub

    Private Sub frmSuportDisAdjust_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub frmSuportDisAdjust_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        UpdateData(True, Me)
    End Sub

    Private Sub frmSuportDisAdjust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty incoming list leaves TextEdit1 as it is; the count and mode come from mstrParam
        ' fields 2 and 1, the same order OK writes into gstrReturnVal.
        If mstrDis <> "" Then
            Me.TextEdit1.Text = mstrDis
        End If
        If mstrParam <> "" Then
            Me.TextEdit20.Text = GetSubStr(mstrParam, 2, ",")
            Me.ComboBoxEdit1.Text = GetSubStr(mstrParam, 1, ",")
        End If
    End Sub

    '检查间距与根数是否相符
    Private Function CheckNumPole() As Boolean
        ' Counts the poles the list implies under the rules of the type, then runs three checks in
        ' order (count field, number of entries, total against the limit); the first to fail shows
        ' its message and returns False.
        Dim n As Integer
        Dim dblFact As Double = 0
        CheckNumPole = True
        ' i holds the running total of the spacings.
        Dim i As Double
        Dim nNum As Integer = 0
        Dim dblSumDis As Double = mfDistLG
        Dim strDis1 As String = TextEdit1.Text
        Dim strDisTemp As String
        i = 0 '距离
        nNum = 0 '根数
        Dim A As Long
        A = mnType
        If mblnWK Then A = A + 7
        Select Case A
            ' Example, width 600: "200,200" has totals 200 and 400, both below 600, giving 2
            ' poles; "200,200,200" still counts 2 but has 3 entries, so the second check fails.
            Case 2, 3
                For n = 1 To getNumStr(strDis1, ",")
                    strDisTemp = GetSubStr(strDis1, n, ",")
                    If strDisTemp <> "" Then
                        i = i + c2dbl(strDisTemp)
                        If c2dbl(strDisTemp) <> 0 And i < CType(mdblSumDis, Double) Then
                            nNum = nNum + 1
                        End If
                    End If
                Next
                dblFact = CType(mdblSumDis, Double)
            ' Zero entries count here, and a total equal to the width is allowed: "0,300,300"
            ' counts 3.
            Case 6
                For n = 1 To getNumStr(strDis1, ",")
                    strDisTemp = GetSubStr(strDis1, n, ",")
                    If strDisTemp <> "" Then
                        i = i + c2dbl(strDisTemp)
                        If i <= CType(mdblSumDis, Double) Then
                            nNum = nNum + 1
                        End If
                    End If
                Next
                dblFact = CType(mdblSumDis, Double)
            ' Every non-empty entry counts, and the limit is the pole span rather than the beam
            ' width.
            Case 7, 8, 9
                For n = 1 To getNumStr(strDis1, ",")
                    strDisTemp = GetSubStr(strDis1, n, ",")
                    If strDisTemp <> "" Then
                        i = i + c2dbl(strDisTemp)
                        nNum = nNum + 1
                    End If
                Next
                dblFact = CType(dblSumDis, Double)
        End Select
        ' For a type with no case above, nNum and dblFact stay 0, so only a count of 0 passes.
        If CType(Me.TextEdit20.Text, Double) <> nNum Then
            MsgBox("立杆根数不符!")
            CheckNumPole = False
        ElseIf getNumStr(strDis1, ",") <> nNum Then
            MsgBox("立杆根数应与立杆间距数量保持一致!")
            CheckNumPole = False
        ElseIf i > dblFact Then
            MsgBox("立杆间距之和超出支设范围，请检查!")
            CheckNumPole = False
        End If
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        Dim ss As Double
        Dim dblDis As Double
        dblDis = (mfDistLG - mdblSumDis) / 2

        Dim LX As Long
        LX = mnType  '查询梁的立杆布置形式
        If mblnWK Then LX = LX + 7
        UpdateData(True, Me)
        '检查间距与根数是否相符
        If Me.ComboBoxEdit1.SelectedIndex <> 0 Then
            If CheckNumPole() = False Then Exit Sub
        End If

        If Me.ComboBoxEdit1.SelectedIndex <> 0 Then
            ' With field 4 of mstrParam at 1, the first spacing must be 0 and the entries must add
            ' up to exactly the width as Doubles; e.g. width 600: "0,300,300" passes, "0,300,250"
            ' is refused.
            If CType(GetSubStr(mstrParam, 4, ","), Double) = 1 Then
                Dim strTemp As String
                strTemp = Me.TextEdit1.Text
                If CType(GetSubStr(strTemp, 1, ","), Double) <> 0 Then
                    MsgBox("当支撑形式为""多根承重立杆，木方顶托支撑A""时，梁的最左边必须布置立杆！")
                    Exit Sub
                End If
                Dim dblTolWd As Double = 0
                For i As Integer = 1 To getNumStr(strTemp, ",")
                    dblTolWd += CType(GetSubStr(strTemp, i, ","), Double)
                Next
                If dblTolWd <> mdblSumDis Then
                    MsgBox("当支撑形式为""多根承重立杆，木方顶托支撑A""时,梁的最右边必须布置立杆！")
                    Exit Sub
                End If
            End If
        End If


        gstrReturnVal = ""
        gstrReturnVal1 = ""
        ' Return format: mode text, pole count and beam width; gstrReturnVal1 gets the spacing
        ' entries rejoined with ASCII commas.
        gstrReturnVal = ComboBoxEdit1.Text & "," & Me.TextEdit20.Text & "," & mdblSumDis
        Dim strDis As String
        strDis = Me.TextEdit1.Text
        For i As Integer = 1 To getNumStr(strDis, ",")
            ss = ss + c2dbl(GetSubStr(strDis, i, ","))
            If gstrReturnVal1 = "" Then
                gstrReturnVal1 = GetSubStr(strDis, i, ",")
            Else
                gstrReturnVal1 = gstrReturnVal1 & "," & GetSubStr(strDis, i, ",")
            End If
        Next

        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Both results are cleared, so the caller sees empty strings after Cancel; FormClosing
        ' still runs UpdateData(True).
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        Me.Close()
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        ' Full-width commas that arrive by paste or by setting the value are converted too, then
        ' the sketch is redrawn.
        Me.TextEdit1.EditValue = Me.TextEdit1.EditValue.Replace("，", ",")
        Me.Picture1.Refresh()
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' A typed full-width comma becomes ",", and the caret then moves past it.
        If e.KeyChar = "，" Then
            e.KeyChar = ","
            Dim nPos As Integer = Me.TextEdit1.SelectionStart
            ' The comma replaces any selected text at the caret.
            Me.TextEdit1.Text = Me.TextEdit1.Text.Remove(nPos, Me.TextEdit1.SelectionLength).Insert(nPos, ",")
            Me.TextEdit1.SelectionStart = nPos + 1
            e.Handled = True
        End If
    End Sub
End Class
