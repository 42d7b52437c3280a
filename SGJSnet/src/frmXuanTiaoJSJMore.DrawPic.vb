' Drives a form for several loads on a cantilevered steel beam. A three-column DataTable holds
' sequence number, distance from the wall support (mm) and load (kN); it is bound to the grid,
' resized through SpinEdit2, and read by DrawPic to sketch the beam. The SpinEdit2 handler does
' nothing while dt1 is Nothing, so InitData has to create the table first. Text edits and Button1
' call Picture1.Refresh, which raises Paint; DrawPic then redraws everything through a new
' ClsDrawer, reading only dt1 and the control values.
Imports Xceed.Words.NET
Partial Public Class frmXuanTiaoJSJMore
    Inherits BaseForm
  
    Private Sub loadPic()
        Dim path1 As String = app.path
        If Strings.Right(path1, 1) = "\" Then
            path1 = path1 & "bmp\"
        Else
            path1 = path1 & "/bmp/"
        End If
        ' The separator before bmp depends on whether the application path already ends in a
        ' backslash. Setting SpinEdit2 to 3 raises its EditValueChanged handler, which resizes the
        ' table to three rows once dt1 exists.
        Me.PictureEdit1.Image = Image.FromFile(path1 & "XuanTMore.jpg")
        Me.SpinEdit2.Text = "3"
    End Sub

    Public Overrides Sub InitData()
        If dt1 Is Nothing Then
            dt1 = New DataTable("多排架悬挑梁荷载")
            dt1.Columns.Add("序号", Type.GetType("System.String"))
            dt1.Columns.Add("悬挑梁荷载位置与墙支点的距离(mm)", Type.GetType("System.String"))
            dt1.Columns.Add("悬挑梁荷载大小(kN)", Type.GetType("System.String"))
        End If
        ' Runs before the column loop, so the grid is already bound to dt1 when the loop below
        ' indexes its three columns.
        SetGridRowsSteel()

        ' Each table column is renamed to C0..C2 and the grid's FieldName is set to match, so the
        ' binding survives the rename; sorting and filtering are off, so the row order follows the
        ' sequence numbers.
        For I As Integer = 0 To 2
            '悬挑梁荷载位置与墙支点的距离(mm)悬挑梁荷载大小(kN)，
            dt1.Columns(I).ColumnName = "C" & I
            GridView1.Columns(I).FieldName = "C" & I
            GridView1.Columns(I).OptionsFilter.AllowFilter = False
            GridView1.Columns(I).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            GridView1.Columns(I).DisplayFormat.FormatString = "0.000"
        Next
        GridView1.Columns("C0").Width = 15

        GridView1.Columns("C1").ColumnEdit = Me.RepositoryItemTextEdit1
        GridView1.Columns("C1").Width = 50

        GridView1.Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit1
        GridView1.Columns("C2").Width = 40

    End Sub


    '设置缺省行数
    Sub SetGridRowsSteel(Optional ByVal Index As Integer = 0, Optional ByVal Rows As Integer = 1)
        ' Only Index 0 or 1 resizes the table. New rows get sequence i+1, distance 500+500*i and
        ' load 10.0, so growing from 0 to 3 rows adds (1, 500, 10.0), (2, 1000, 10.0) and (3,
        ' 1500, 10.0). Rows that already exist keep their values.
        Dim r(2) As Object
        Dim r2(3) As Object
        Dim r3(3) As Object
        Dim r5(4) As Object
        Dim r6(3) As Object
        Dim r7(3) As Object
        Dim r1(2) As Object
        Dim i As Integer = 0
        If Index = 0 Or Index = 1 Then
            r(0) = Rows
            r(1) = Str(500) '单位 mm
            r(2) = "10.0" '单位 kN
            If Rows > dt1.Rows.Count Then
                For i = dt1.Rows.Count To Rows - 1
                    r(0) = i + 1
                    r(1) = 500 + 500 * i
                    dt1.Rows.Add(r)
                Next
            Else
                ' Shrinking deletes from the last row downward, so each RemoveAt index stays
                ' valid; for example, going from 5 rows to 3 removes index 4 and then index 3.
                For i = dt1.Rows.Count - 1 To Rows Step -1
                    r(0) = i + 1
                    r(1) = 500 + 500 * i
                    dt1.Rows.RemoveAt(i)
                Next
            End If
            dt1.AcceptChanges()
            Me.GridControl1.DataSource = dt1
        End If
    End Sub

    Private Function CheckData(ByVal lngNum As Short) As Boolean
        CheckData = False
        Dim i As Short
        For i = 0 To dt1.Columns.Count - 1
            ' The row fails as soon as any cell renders as an empty string.
            If dt1.Rows(lngNum)(i).ToString = "" Then
                Exit Function
            End If
        Next
        CheckData = True
    End Function

    Private Function CheckAllData() As Boolean
        CheckAllData = False
        Dim i As Short
        ' Stops at the first incomplete row and reports its 1-based number.
        For i = 0 To dt1.Rows.Count - 1
            If CheckData(i) = False Then
                MsgBox("参数表中，第" & i + 1 & "行的数据不完整!")
                Exit Function
            End If
        Next
        CheckAllData = True
    End Function

    Private Sub RepositoryItemComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox2.SelectedIndexChanged
        '悬挑梁荷载位置与墙支点的距离(mm)悬挑梁荷载大小(kN)，
        Dim rowShow As DataRow
        ' Writes the first button's caption into the distance column of the first selected row,
        ' then commits the change.
        rowShow = GridView1.GetDataRow(GridView1.GetSelectedRows(0))
        rowShow(1) = Me.RepositoryItemComboBox2.Buttons(0).Caption
        dt1.AcceptChanges()


    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ' With one tie point or fewer the spacing term (i-1)*dblCtHigh in DrawPic is always zero,
        ' so the spacing field is disabled.
        If Val(Me.SpinEdit1.Text) <= 1 Then
            TextEdit9.Enabled = False
        Else
            TextEdit9.Enabled = True
        End If
    End Sub

    Private Sub SpinEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit2.EditValueChanged
        If dt1 Is Nothing = False Then
            SetGridRowsSteel(1, Val(Me.SpinEdit2.Text))
        End If
    End Sub

    Private Sub GridView1_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView1.ShowingEditor
        '屏蔽序号列
        If Me.GridView1.FocusedColumn.AbsoluteIndex = 0 Then
            ' The sequence column stays read-only because SetGridRowsSteel maintains it.
            e.Cancel = True
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim w1 As Double = Val(Me.TextEdit1.Text)
        ' For example, an input of 10 gives 10*1.25+0.01 = 12.51.
        Dim w As Double = w1 * 1.25 + 0.01
        Me.TextEdit2.Text = Format(w, "###0.00")
    End Sub

    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        DrawPic(e)
    End Sub

    Private Sub DrawPic(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim dblMaxH As Double '最大总高度
        Dim dblCtHigh As Double
        Dim dblHeight As Double '墙体高度
        Dim dblWall() As Double = New Double(50) {}
        Dim dblGzGz() As Double = New Double(50) {}
        Dim i As Integer

        m_clsDraw = New ClsDrawer()
        m_clsDraw.e = e

        Dim dblBeamH As Double '钢梁截面高度
        Dim dblGzX As Double
        Dim dblGzZ As Double
        Dim dblgzSFW As Double '钢梁上吊点
        Dim dblGzxjdw As Double '钢梁下吊点
        Dim dblYpHigh As Double '压平筋高度
        Dim dblTemp As Double
        Dim lngNum1 As Long, lngNum3 As Long

        '钢梁长度，这里我们取3米
        dblMaxH = 3 * c2dbl(Me.TextEdit16.Text)
        ' The drawing span is three times TextEdit16, clamped to (0.1, 10000] so the scale passed
        ' to CreateCoordinate stays positive and bounded.
        If dblMaxH <= 0 Then dblMaxH = 0.1
        If dblMaxH > 10000 Then dblMaxH = 10000

        dblgzSFW = c2dbl(Me.TextEdit4.Text)
        ' The anchor positions are read only for the first ComboBoxEdit6 item; otherwise both are
        ' zero.
        If Me.ComboBoxEdit6.SelectedIndex = 0 Then
            dblGzX = c2dbl(Me.TextEdit6.Text)
            dblGzZ = c2dbl(Me.TextEdit5.Text)
        Else
            dblGzX = 0
            dblGzZ = 0
        End If

        '钢梁荷载相关
        lngNum1 = Val(Me.SpinEdit2.Text) '无梯口时的钢梁荷载数量
        ' At most as many loads as the table has rows are drawn. Distances are converted from mm
        ' to m, so 1500 becomes 1.5, and a row with an empty cell is drawn at 0 with load 0.
        If lngNum1 > dt1.Rows.Count Then lngNum1 = dt1.Rows.Count
        For i = 0 To lngNum1 - 1
            If dt1.Rows(i)(1) = "" Or dt1.Rows(i)(2) = "" Then
                dblWall(i) = 0
                dblGzGz(i) = 0
            Else
                dblWall(i) = c2dbl(dt1.Rows(i)(1)) / 1000
                dblGzGz(i) = c2dbl(dt1.Rows(i)(2))
            End If
        Next
        '拉结点
        dblBeamH = c2dbl(Me.TextEdit10.Text)
        lngNum3 = Val(Me.SpinEdit1.Text)
        dblCtHigh = c2dbl(Me.TextEdit9.Text)
        dblYpHigh = c2dbl(Me.TextEdit8.Text)
        dblGzxjdw = c2dbl(Me.TextEdit11.Text)

        dblHeight = 6

        e.Graphics.DrawLine(System.Drawing.Pens.Yellow, 0, -8, 0, 8)

        '设置绘图动态库
        m_clsDraw.LineP2P(0, -dblHeight, 0, dblHeight, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.Brown), 3)
        ' Places the origin at three fifths of Picture1's width and half its height, with both
        ' scales set to ten times the span.
        m_clsDraw.CreateCoordinate(Me.Picture1.Width * 3 / 5, Me.Picture1.Height * 1 / 2, 10 * dblMaxH, 10 * dblMaxH)

        '画墙体
        m_clsDraw.LineP2P(0, -dblHeight, 0, dblHeight, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.Brown), 3)

        '画剪刀撑
        For dblTemp = 5.5 To -5.5 Step -0.5
            m_clsDraw.LineEx(0, dblTemp, 0.6, 315, System.Drawing.ColorTranslator.ToWin32(mdlPublic.RGB(0, 255, 0)), 0)
        Next

        m_clsDraw.LineP2P(dblGzX, 0, -1 * dblgzSFW, 0, System.Drawing.ColorTranslator.ToWin32(mdlPublic.RGB(255, 32, 0)), 4)
        m_clsDraw.LineP2P(dblGzZ, -0.1 * dblGzZ, dblGzZ, 0.1 * dblGzZ, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White), 4)
        m_clsDraw.WriteText(0, 0, "支承点", System.Drawing.Brushes.White, 0, 9)
        m_clsDraw.WriteText(dblGzZ, -0.1 * dblGzZ, "锚固点", System.Drawing.Brushes.White, 0, 9)
        '当是有荷载的数据的时候，画出荷载示意图

        For i = 0 To lngNum1 - 1
            ' Each distance is negated to put the load on the beam side. A 1.5 m load draws from
            ' (-1.5, 0) to (-1.5, 1.5), adds strokes at 80 and 100 degrees, and writes the rounded
            ' kN value at (-1.7, 1.8).
            dblTemp = -1 * dblWall(i)
            m_clsDraw.LineP2P(dblTemp, 0, dblTemp, 1.5, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.Yellow), 0)
            m_clsDraw.LineEx(dblTemp, 0, 0.3, 80, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.Yellow), 0)
            m_clsDraw.LineEx(dblTemp, 0, 0.3, 100, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.Yellow), 0)
            '    写数据
            m_clsDraw.WriteText(dblTemp - 0.2, 1.8, Format(dblGzGz(i), "0"), System.Drawing.Brushes.Red, 0, 6)
        Next

        '画压平筋以及拉结点
        If Me.CheckEdit1.Checked Then
            '当是拉结筋的时候
            If Me.ComboBoxEdit11.SelectedIndex = 0 Then
                ' Tie point i joins (0, dblBeamH) to x = -((i-1)*dblCtHigh + dblYpHigh), so the
                ' points sit dblCtHigh apart, starting dblYpHigh from the wall; only the first one
                ' is labelled.
                For i = 1 To lngNum3

                    m_clsDraw.LineP2P(0, dblBeamH, -1 * ((i - 1) * dblCtHigh + dblYpHigh), 0, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White), 2)
                    If i = 1 Then
                        m_clsDraw.WriteText(0, dblBeamH, "拉结点", System.Drawing.Brushes.White, 0, 9)
                    End If
                Next
            ElseIf Me.ComboBoxEdit11.SelectedIndex = 1 Then
                For i = 1 To lngNum3
                    ' In this mode TextEdit10 is an angle in degrees, clamped to [0, 89.5] so the
                    ' tangent stays finite. For example, at 45 degrees with dblYpHigh 1.5 and
                    ' dblCtHigh 1, the second point's wall end lies at 2.5*tan(45°) = 2.5.
                    If dblBeamH >= 90 Then dblBeamH = 89.5
                    If dblBeamH < 0 Then dblBeamH = 0
                    dblTemp = ((i - 1) * dblCtHigh + dblYpHigh) * Math.Tan(dblBeamH * Math.PI / 180)
                    m_clsDraw.LineP2P(0, dblTemp, -1 * ((i - 1) * dblCtHigh + dblYpHigh), 0, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White), 2)
                    If i = 1 Then
                        m_clsDraw.WriteText(0, dblTemp, "拉结点", System.Drawing.Brushes.White, 0, 9)
                    End If
                Next
            End If

        End If

        '画下支点
        If Me.CheckEdit2.Checked Then
            '当是拉结筋的时候
            If Me.ComboBoxEdit12.SelectedIndex = 0 Then
                For i = 1 To lngNum3

                    ' Lower supports mirror the tie points below the beam, using the same spacing
                    ' and the negated TextEdit11 height.
                    m_clsDraw.LineP2P(0, -1 * dblGzxjdw, -1 * ((i - 1) * dblCtHigh + dblYpHigh), 0, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White), 2)
                    If i = 1 Then
                        m_clsDraw.WriteText(0, -1 * dblGzxjdw, "下支点", System.Drawing.Brushes.White, 0, 9)
                    End If
                Next
            ElseIf Me.ComboBoxEdit12.SelectedIndex = 1 Then
                For i = 1 To lngNum3
                    ' Uses the same angle clamp as the tie points, with the resulting height
                    ' negated.
                    If dblGzxjdw >= 90 Then dblGzxjdw = 89.5
                    If dblGzxjdw < 0 Then dblGzxjdw = 0
                    dblTemp = ((i - 1) * dblCtHigh + dblYpHigh) * Math.Tan(dblGzxjdw * Math.PI / 180)
                    m_clsDraw.LineP2P(0, -1 * dblTemp, -1 * ((i - 1) * dblCtHigh + dblYpHigh), 0, System.Drawing.ColorTranslator.ToWin32(System.Drawing.Color.White), 2)
                    If i = 1 Then
                        m_clsDraw.WriteText(0, -1 * dblTemp, "下支点", System.Drawing.Brushes.White, 0, 9)
                    End If
                Next
            End If

        End If

    End Sub

    Private Sub TextEdit16_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit16.EditValueChanged
        ' The refresh raises Paint, which rebuilds the sketch through DrawPic.
        Me.Picture1.Refresh()
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        Me.Picture1.Refresh()
    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit5.EditValueChanged
        Me.Picture1.Refresh()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Picture1.Refresh()
    End Sub


End Class
