' Keeps a grid of beam loads (distance from the wall support in mm, size in kN) bound to dt1, and
' paints a sketch of the cantilever beam on Picture1 from that table and the form's inputs.
' InitData builds or reuses dt1, sizes it through SetGridRowsSteel, then renames its columns to C0
' to C2 so the grid settings can address them. SpinEdit2 later grows or trims the same table, and
' it and DrawPic both read dt1, so InitData must have run first. DrawPic runs from Picture1's
' Paint event, and the handlers at the end call Picture1.Refresh to force that repaint.
' CheckAllData passes every row through CheckData and reports the first incomplete one.
Partial Public Class frmMainBeam
    Inherits BaseForm

    ''' <summary>
    ''' Adds "bmp\" after app.path() with exactly one backslash, whether or not the path already
    ''' ends in one. SpinEdit2 holds the load row count that SpinEdit2_EditValueChanged and DrawPic
    ''' read.
    ''' </summary>
    Private Sub loadPic()
        Dim fn As String
        fn = app.path()
        If Strings.Right(fn, 1) = "\" Then
            fn = fn + "bmp\"
        Else
            fn = fn + "\bmp\"
        End If
        Me.PictureEdit1.Image = Image.FromFile(fn + "XuanTMore.jpg")
        Me.SpinEdit2.Text = "3"
    End Sub

    ''' <summary>
    ''' Creates dt1 only on the first call, so a later call keeps the table. SetGridRowsSteel with
    ''' its defaults then leaves exactly one row, adding the default row or trimming the rest, and
    ''' binds the grid before the columns are renamed.
    ''' </summary>
    Public Overrides Sub InitData()
        If dt1 Is Nothing Then
            dt1 = New DataTable("多排架悬挑梁荷载")
            dt1.Columns.Add("序号", Type.GetType("System.String"))
            dt1.Columns.Add("悬挑梁荷载位置与墙支点的距离(mm)", Type.GetType("System.String"))
            dt1.Columns.Add("悬挑梁荷载大小(kN)", Type.GetType("System.String"))
        End If

        Call SetGridRowsSteel()
        Dim i As Int32
        For i = 0 To 2
            ' The table's and the grid's columns are renamed C0 to C2 by position, so the grid stays
            ' bound. The width and editor lines below look them up by these names, so this loop
            ' must run first.
            dt1.Columns(i).ColumnName = "C" & i
            Me.GridView1.Columns(i).FieldName = "C" & i
            Me.GridView1.Columns(i).OptionsFilter.AllowFilter = False
            Me.GridView1.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.False
            Me.GridView1.Columns(i).DisplayFormat.FormatString = "0.000"
        Next
        ' C0 holds the row number, so it gets the narrowest width. C1 and C2 share
        ' RepositoryItemTextEdit1 as their editor.
        Me.GridView1.Columns("C0").Width = 15
        Me.GridView1.Columns("C1").ColumnEdit = RepositoryItemTextEdit1
        Me.GridView1.Columns("C1").Width = 50
        Me.GridView1.Columns("C2").ColumnEdit = RepositoryItemTextEdit1
        Me.GridView1.Columns("C2").Width = 40
    End Sub

    ''' <summary>
    ''' Resizes dt1 to Rows rows when Index is 0 or 1 and does nothing for any other Index. New rows
    ''' get number i+1, distance 500*(i+1) mm and load "10.0": growing from 1 to 3 rows appends (2,
    ''' 1000, 10.0) and (3, 1500, 10.0) and leaves row 1 as it was. Shrinking removes rows from the
    ''' end, so the first Rows rows and their edits survive. A Rows value equal to the count changes
    ''' nothing.
    ''' </summary>
    Sub SetGridRowsSteel(Optional ByVal Index As Int32 = 0, Optional ByVal Rows As Int32 = 1)

        '添加若干行
        Dim i As Int32
        Dim Values(2) As Object
        Dim ValuesXue(3) As Object
        Dim ValuesXue1(3) As Object
        Dim ValuesBolt(4) As Object
        Dim ValuesBolt1(3) As Object
        Dim ValuesBolt2(3) As Object
        Dim ValuesQu(2) As Object


        If (Index = 0 Or Index = 1) Then

            Values(0) = Rows
            Values(1) = Str(500)
            Values(2) = "10.0"
            If Rows > dt1.Rows.Count Then
                For i = dt1.Rows.Count To Rows - 1
                    Values(0) = i + 1
                    Values(1) = 500 + 500 * i

                    dt1.Rows.Add(Values)

                Next
            Else
                For i = dt1.Rows.Count - 1 To Rows Step -1
                    Values(0) = i + 1
                    Values(1) = 500 + 500 * i
                    dt1.Rows.RemoveAt(i)
                Next

            End If

            ' Marks the adds and removals as accepted, then rebinds the grid to the same dt1.
            dt1.AcceptChanges()
            Me.GridControl1.DataSource = dt1
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when every column of row lngNum gives non-empty text; a DBNull cell also
    ''' gives "" from ToString. Exit Function returns the function's default value, False, without
    ''' using z.
    ''' </summary>
    Private Function CheckData(ByVal lngNum As Short) As Boolean
        '//参数有效性检查，不包含最下面的一行
        Dim z As Boolean
        z = False
        Dim k As Short
        Dim nTotalProp As Short
        nTotalProp = dt1.Columns.Count - 1

        For k = 0 To nTotalProp

            If dt1.Rows(lngNum).Item(k).ToString = "" Then Exit Function
        Next
        z = True
        Return z
    End Function

    ''' <summary>
    ''' Stops at the first incomplete row, shows its 1-based number (index 2 is reported as row 3)
    ''' and returns False. An empty table returns True.
    ''' </summary>
    Private Function CheckAllData() As Boolean
        Dim z As Boolean = False
        Dim i As Short
        For i = 0 To dt1.Rows.Count - 1
            If Not CheckData(i) Then
                MsgBox("参数表中，第" & i + 1 & "行的数据不完整!")
                Exit Function
            End If
        Next
        z = True
        Return z
    End Function


    Private Sub RepositoryItemComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox2.SelectedIndexChanged
        ' Writes the chosen item into the distance column of the first selected grid row and
        ' commits it at once.
        Dim row As DataRow = GridView1.GetDataRow(GridView1.GetSelectedRows()(0))
        row(1) = CType(sender, DevExpress.XtraEditors.ComboBoxEdit).SelectedItem
        dt1.AcceptChanges()
    End Sub


    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ' TextEdit9 holds the spacing d, which DrawPic multiplies by (i - 1). With one line it has
        ' no effect, so it is disabled.
        If Val(SpinEdit1.Text) <= 1 Then
            Me.TextEdit9.Enabled = False
        Else
            Me.TextEdit9.Enabled = True
        End If
    End Sub

    Private Sub SpinEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit2.EditValueChanged
        ' dt1 is Nothing until InitData runs, so a change before then is ignored.
        If Not dt1 Is Nothing Then
            SetGridRowsSteel(1, Val(Me.SpinEdit2.Text))
        End If

    End Sub

    Private Sub GridView1_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView1.ShowingEditor
        ' Column 0 holds the row number that SetGridRowsSteel fills in, so its editor is never
        ' opened.
        If Me.GridView1.FocusedColumn.AbsoluteIndex = 0 Then
            e.Cancel = True
        Else
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Example: 8 gives 8 * 1.25 + 0.01 = 10.01, shown as "10.01". Text that Val cannot read
        ' counts as 0 and gives "0.01".
        Dim atemp As Double = Val(Me.TextEdit1.Text)
        Dim btemp As Double = atemp * 1.25 + 0.01

        Me.TextEdit2.Text = Format(btemp, "###0.00")
    End Sub

    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        DrawPic(e)
    End Sub

    ''' <summary>
    ''' Builds a new drawer and reads every input on each paint, so nothing carries over between
    ''' paints. Loads are drawn left of the support at x = -distance in metres. Tie and support
    ''' lines run from the wall at x = 0 to points along the beam.
    ''' </summary>
    Private Sub DrawPic(ByVal e As PaintEventArgs)
        Dim wd As Double
        Dim M As Double
        Dim P As Double
        Dim Hn As Double
        Dim Hnp As Double() = New Double(50) {}
        Dim Hnf As Double() = New Double(50) {}
        Dim i As Int32
        m_clsDraw = New ClsDrawer
        m_clsDraw.e = e   '不能省略

        Dim Y0 As Double
        Dim Y1 As Double
        Dim Hts As Double
        Dim Xi As Double

        '画背景墙体

        wd = 3 * c2dbl(Me.TextEdit16.Text)

        '边界-建筑高度
        If wd <= 0 Then wd = 0.1
        ' With the line above, this keeps wd between 0.1 and 10000, so the values given to
        ' CreateCoordinate stay positive and bounded. For example, TextEdit16 = 2 gives wd = 6 and
        ' passes 60.
        If wd > 10000 Then wd = 10000
        M = c2dbl(Me.TextEdit4.Text)

        ' Only index 0 of ComboBoxEdit6 takes the earth-side edge start and the anchor mark from
        ' TextEdit6 and TextEdit5. Any other choice puts both at the support point.
        If Me.ComboBoxEdit6.SelectedIndex = 0 Then
            Y0 = c2dbl(Me.TextEdit6.Text)
            Y1 = c2dbl(Me.TextEdit5.Text)
        Else
            Y0 = 0
            Y1 = 0

        End If

        '显示悬挑梁时/等排架数
        Dim nRows As Int64
        nRows = Val(Me.SpinEdit2.Text)
        ' Caps the count at the table size so row indexing stays in range when SpinEdit2 is ahead
        ' of dt1.
        If nRows > dt1.Rows.Count Then
            nRows = dt1.Rows.Count
        End If

        For i = 0 To nRows - 1
            ' A row with an empty distance or load is drawn as zero. Distances go from mm to m, so
            ' 1500 gives 1.5.
            If dt1.Rows(i)(1) = "" Or dt1.Rows(i)(2) = "" Then
                Hnp(i) = 0
                Hnf(i) = 0
            Else
                Hnp(i) = c2dbl(dt1.Rows(i)(1)) / 1000
                Hnf(i) = c2dbl(dt1.Rows(i)(2))
            End If
        Next

        '间距
        Dim a As Double
        Dim d As Double

        Dim mn As Int64

        a = c2dbl(Me.TextEdit10.Text)
        mn = Val(Me.SpinEdit1.Text)
        d = c2dbl(Me.TextEdit9.Text)
        P = c2dbl(Me.TextEdit8.Text)
        Xi = c2dbl(Me.TextEdit11.Text)

        'X轴标注高度
        Hts = 6

        e.Graphics.DrawLine(Pens.Yellow, CInt(0), CInt(-8), CInt(0), CInt(8))
        m_clsDraw.LineP2P(0, -6, 0, 6, ColorTranslator.ToWin32(Color.Brown), 3)

        Dim iX0 As Int64
        Dim iY0 As Int64
        '由第三段原点坐标，求下面三段起始点坐标，在此为画地面迎土边及X轴正向标注
        iX0 = Picture1.Width * 3 / 5
        ' The origin sits at three fifths of the width and half the height; a 500 by 400 picture
        ' gives (300, 200).
        iY0 = Picture1.Height * 1 / 2
        m_clsDraw.CreateCoordinate(iX0, iY0, 10 * wd, 10 * wd)   '新建坐标系

        '绘制X轴
        m_clsDraw.LineP2P(0, -6, 0, 6, ColorTranslator.ToWin32(Color.Brown), 3)

        '绘制左侧斜阴影线
        For Hn = 5.5 To -5.5 Step -0.5
            ' Runs from 5.5 down to -5.5 in steps of 0.5, drawing 23 strokes along the wall line.
            m_clsDraw.LineEx(0, Hn, 0.6, 315, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
        Next Hn
        '绘制迎土边
        m_clsDraw.LineP2P(Y0, 0, -1 * M, 0, ColorTranslator.ToWin32(RGB(255, 32, 0)), 4)
        '绘制迎土边标注
        m_clsDraw.LineP2P(Y1, -0.1 * Y1, Y1, 0.1 * Y1, ColorTranslator.ToWin32(Color.White), 4)
        m_clsDraw.WriteText(0, 0, "支承点", Brushes.White)
        m_clsDraw.WriteText(Y1, -0.1 * Y1, "锚固点", Brushes.White)

        '绘制内力筋
        For i = 0 To nRows - 1
            ' Each load is drawn at x = -distance. Its label is rounded to a whole number, so 10.4
            ' shows as 10.
            Hn = -1 * Hnp(i)
            m_clsDraw.LineP2P(Hn, 0, Hn, 1.5, ColorTranslator.ToWin32(Color.Yellow), 0)
            m_clsDraw.LineEx(Hn, 0, 0.3, 80, ColorTranslator.ToWin32(Color.Yellow), 0)
            m_clsDraw.LineEx(Hn, 0, 0.3, 100, ColorTranslator.ToWin32(Color.Yellow), 0)
            m_clsDraw.WriteText(Hn - 0.2, 1.8, Format(Hnf(i), "0"), Brushes.Red, 0, 6)
        Next i

        '显示拉索

        If Me.CheckEdit1.Checked Then
            ' In horizontal mode, a is a height. Each of the mn lines runs from (0, a) to the beam
            ' point at (i-1)*d + P from the wall, and only the first gets the label.
            If Me.ComboBoxEdit11.SelectedIndex = 0 Then  '水平
                For i = 1 To mn
                    m_clsDraw.LineP2P(0, a, -1 * ((i - 1) * d + P), 0, ColorTranslator.ToWin32(Color.White), 2)
                    '添加备注
                    If i = 1 Then
                        m_clsDraw.WriteText(0, a, "拉结点", Brushes.White)
                    End If
                Next i


            ElseIf Me.ComboBoxEdit11.SelectedIndex = 1 Then  '倾斜
                For i = 1 To mn
                    If a >= 90 Then
                        a = 89.5
                    End If
                    If a < 0 Then
                        a = 0
                    End If
                    Hn = ((i - 1) * d + P) * Math.Tan(a * Math.PI / 180)
                    m_clsDraw.LineP2P(0, Hn, -1 * ((i - 1) * d + P), 0, ColorTranslator.ToWin32(Color.White), 2)
                    '添加备注
                    If i = 1 Then
                        m_clsDraw.WriteText(0, Hn, "拉结点", Brushes.White)
                    End If
                Next i
            End If
        End If

        '显示下支点
        If Me.CheckEdit2.Checked Then
            ' Lower supports mirror the tie lines below the axis, with Xi used as a depth or an
            ' angle according to ComboBoxEdit12.
            If Me.ComboBoxEdit12.SelectedIndex = 0 Then
                For i = 1 To mn
                    m_clsDraw.LineP2P(0, -1 * Xi, -1 * ((i - 1) * d + P), 0, ColorTranslator.ToWin32(Color.White), 2)
                    '添加备注
                    If i = 1 Then
                        m_clsDraw.WriteText(0, -1 * Xi, "下支点", Brushes.White)
                    End If
                Next i
            ElseIf Me.ComboBoxEdit12.SelectedIndex = 1 Then
                For i = 1 To mn
                    If Xi >= 90 Then
                        Xi = 89.5
                    End If
                    If Xi < 0 Then
                        Xi = 0
                    End If
                    Hn = ((i - 1) * d + P) * Math.Tan(Xi * Math.PI / 180)
                    m_clsDraw.LineP2P(0, -1 * Hn, -1 * ((i - 1) * d + P), 0, ColorTranslator.ToWin32(Color.White), 2)
                    '添加备注
                    If i = 1 Then
                        m_clsDraw.WriteText(0, -1 * Hn, "下支点", Brushes.White)
                    End If
                Next i
            End If
        End If

    End Sub

    Private Sub TextEdit16_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit16.EditValueChanged
        ' Refresh repaints Picture1 at once, which runs DrawPic through the Paint handler. In this
        ' file only TextEdit16, TextEdit4, TextEdit5 and Button1 call it, so changes to other
        ' inputs show after Button1 or the next repaint.
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit4.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextEdit5.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Picture1.Refresh()
    End Sub

End Class
