' Estimates in-place concrete strength from curing temperatures by one of two methods chosen in
' cboListMethod: an equivalent-age method (index 0) and a maturity method (index 1). Grid edits
' recompute derived columns row by row in dt1 (standard-curing age and strength) and dt2 (the
' temperature log), looking up an equivalence coefficient through GetSQLiteString for each
' averaged temperature. cmdCal_Click then runs Comp_ab, Comp_LQ and Comp_QD in that order, passing
' results through the fields m_a, m_b, m_d and m_QD and showing them in labels. cmdOutPut writes
' the inputs and label values to a temporary text file, calls gclsOutPut.WriteBook, and then
' deletes the file.
Imports DevExpress.XtraEditors
Partial Public Class frmDJSG_CSDF
    ''' <summary>
    ''' Regression coefficients of strength = m_a * exp(-m_b / x). Comp_ab sets them from a
    ''' least-squares fit or from the lookup table, and x is the age in days or the maturity,
    ''' depending on the method.
    ''' </summary>
    Private m_a As Double
    Private m_b As Double
    ''' <summary>
    ''' Holds the equivalent age in days for method 0, or the summed maturity in ℃·h for method 1.
    ''' Comp_LQ sets it and Comp_QD divides by it.
    ''' </summary>
    Private m_d As Double
    ''' <summary>
    ''' Estimated strength from Comp_QD. In the maturity method it has already been multiplied by
    ''' 0.8.
    ''' </summary>
    Private m_QD As Double
    ''' <summary>
    ''' Set to 1 whenever the method, coefficient source or example data change, and to 2 after a
    ''' calculation.
    ''' </summary>
    Private m_OutFileFlag As Integer
    ''' <summary>
    ''' Set to 1 by cmdCal_Click and to 2 when mLoadDB recalculates a stored record.
    ''' </summary>
    Private m_FileSaveFlag As Integer   '文件保存标志
    Private m_ChangeBeforeFlag As String
    Private m_ChangeAfterFlag As String
    Private strdbname As String
    '2010版本新增
    Private m_JSFF As Integer
    '回归系数确定方式 
    Private m_HGXS As Integer
    ''' <summary>
    ''' Combo indices for cement type, strength grade and admixture. mLoadDB fills them from the
    ''' stored record but does not push them back into the combo boxes.
    ''' </summary>
    Private m_SNPZ As Integer
    Private m_HNTQD As Integer
    Private m_WJJXH As Integer
    ''' <summary>
    ''' Standard-curing table. Column 1 is the age in days and column 2 the strength. Columns 3–10
    ''' are derived by CalGridCD: 1/age, ln strength, their product, 1/age squared, maturity, 1/M,
    ''' 1/M² and ln strength/M. All columns hold strings and are parsed with Val.
    ''' </summary>
    Private dt1 As DataTable
    ''' <summary>
    ''' Temperature log. Column 1 is hours since pouring and 2 the temperature, 3 the interval since
    ''' the previous row and 4 the mean temperature. Column 5 is the equivalence coefficient, 6 the
    ''' coefficient times the interval, and 7 (mean+15) times the interval. Row 0 is the starting
    ''' reading and has no interval of its own.
    ''' </summary>
    Private dt2 As DataTable
    ''' <summary>
    ''' Scratch table reused for each database query and disposed after use.
    ''' </summary>
    Private dt As DataTable
    ''' <summary>
    ''' Stays False until the Load handler starts, so spinner changes made during designer
    ''' initialisation do not try to resize dt1 and dt2 before they exist.
    ''' </summary>
    Private blnLoad As Boolean

    ''' <summary>
    ''' Validates the grids, then computes the coefficients, the age or maturity, and the strength.
    ''' Returns without changing anything if CheckData finds an empty field.
    ''' </summary>
    Private Sub cmdCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal.Click
        If CheckData() = False Then
            Return
        End If
        '改为混凝土法
        Call Comp_ab()
        ' The order matters: Comp_QD uses m_a and m_b from Comp_ab and m_d from Comp_LQ, so
        ' running it earlier would reuse stale values.
        Call Comp_LQ()
        Call Comp_QD()
        m_OutFileFlag = 2
        m_FileSaveFlag = 1
    End Sub

    ''' <summary>
    ''' Writes the current inputs and shown results to tmpresult.tmp via Outfile, then passes the
    ''' form to gclsOutPut.WriteBook with the bmp subfolder and the application folder. The
    ''' temporary file is removed afterwards. Any error jumps to the message box, skipping the
    ''' deletion.
    ''' </summary>
    Private Sub cmdOutPut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutPut.Click
        On Error GoTo Err_Handle
        Call Me.Outfile()
        Me.Tag = "csdfjs"
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 100, Me, "")
        Dim tmpfilename As String
        ' Builds the same path Outfile used, adding a backslash only when app.path lacks one.
        If app.path.EndsWith("\") = True Then
            tmpfilename = app.path & "tmpresult.tmp"
        Else
            tmpfilename = app.path & "\tmpresult.tmp"
        End If
        If System.IO.File.Exists(tmpfilename) = True Then
            System.IO.File.Delete(tmpfilename)
        End If
        Exit Sub
Err_Handle:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
        Err.Clear()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Overwrites tmpresult.tmp with one value per line: the method number (combo index plus 1),
    ''' the standard temperature, then method-specific blocks of grid rows and result labels.
    ''' Results come from the label texts, so the file reflects the last calculation rather than
    ''' recomputing anything.
    ''' </summary>
    Private Sub Outfile()
        Dim tmpfilename As String
        If app.path.EndsWith("\") = True Then
            tmpfilename = app.path & "tmpresult.tmp"
        Else
            tmpfilename = app.path & "\tmpresult.tmp"
        End If
        If System.IO.File.Exists(tmpfilename) = True Then
            System.IO.File.Delete(tmpfilename)
        End If

        '添加指定运行次数需要写入文件
        Dim i As Integer
        Dim flag As Integer
        Dim strTmp As String
        ' FreeFile picks an unused file number for the legacy FileOpen/PrintLine calls, and
        ' FileClose at the end releases it.
        flag = FreeFile()
        '将计算项目和已知条件内容写入TMP文件
        FileOpen(flag, tmpfilename, OpenMode.Output)

        PrintLine(flag, Me.cboListMethod.SelectedIndex + 1)
        PrintLine(flag, Me.txtWD.Text)
        Dim rowData As DataRow
        ' The branch is chosen by the combo's display text, not its index, so the items must match
        ' these literals for anything beyond the first two lines to be written.
        If cboListMethod.Text = "等效龄期法" Then
            ' Equivalent-age block: the row count, then age,strength for each standard-curing row.
            PrintLine(flag, dt1.Rows.Count)
            For i = 0 To dt1.Rows.Count - 1
                strTmp = dt1.Rows(i).Item(1).ToString & "," & dt1.Rows(i).Item(2).ToString
                PrintLine(flag, strTmp)
            Next

            PrintLine(flag, dt2.Rows.Count)
            ' Row 0 has no interval, so its derived fields are written as four zeros to keep six
            ' comma-separated fields per line. dt2 must hold at least one row here.
            strTmp = dt2.Rows(0).Item(1).ToString & "," & dt2.Rows(0).Item(2).ToString & ",0,0,0,0"
            PrintLine(flag, strTmp)
            For i = 1 To dt2.Rows.Count - 1
                rowData = dt2.Rows(i)
                strTmp = rowData.Item(1).ToString & "," & rowData.Item(2).ToString & "," & rowData.Item(3).ToString & "," & _
                    rowData.Item(4).ToString & "," & rowData.Item(5).ToString & "," & rowData.Item(6).ToString
                PrintLine(flag, strTmp)
                rowData = Nothing
            Next
            '输出回归系数
            PrintLine(flag, lblJSCS_a.Text)
            PrintLine(flag, lblJSCS_b.Text)
            ' Equivalent hours, days and then the strength follow the two coefficients.
            PrintLine(flag, lblYHQL_h.Text)
            PrintLine(flag, lblYHQL_y.Text)
            PrintLine(flag, lblYHQL_jg.Text)
        ElseIf cboListMethod.Text = "成熟度法" Then
            ' The maturity block starts with the coefficient source index. Index 0 writes
            ' age,strength,maturity for each standard-curing row, and index 1 writes the three
            ' lookup combo indices instead.
            If Me.cbo_ab.SelectedIndex = 0 Then '标准试块确定
                PrintLine(flag, cbo_ab.SelectedIndex)

                PrintLine(flag, dt1.Rows.Count)
                For i = 0 To dt1.Rows.Count - 1
                    strTmp = dt1.Rows(i).Item(1).ToString & "," & dt1.Rows(i).Item(2).ToString & "," & dt1.Rows(i).Item(7).ToString
                    PrintLine(flag, strTmp)
                Next
            ElseIf Me.cbo_ab.SelectedIndex = 1 Then '查表
                PrintLine(flag, cbo_ab.SelectedIndex)

                ' The lookup indices are written in the order cement type, admixture, strength
                ' grade.
                PrintLine(flag, Me.cboSNPZ.SelectedIndex)
                PrintLine(flag, Me.cboWJJXH.SelectedIndex)
                PrintLine(flag, Me.cboHNTQD.SelectedIndex)
            End If
            ' The temperature row count is taken from the spinner text, which SetGridRowsCW keeps
            ' equal to dt2.Rows.Count while blnLoad is True.
            PrintLine(flag, Me.spinWDR.Text)
            ' Maturity rows carry five fields: time, temperature, interval, mean temperature and
            ' (T+15)t. Row 0 pads with three zeros.
            strTmp = dt2.Rows(0).Item(1).ToString & "," & dt2.Rows(0).Item(2).ToString & ",0,0,0"
            PrintLine(flag, strTmp)
            For i = 1 To dt2.Rows.Count - 1
                '修改输出的信息不符合要求的问题
                rowData = dt2.Rows(i)
                strTmp = rowData.Item(1).ToString & "," & rowData.Item(2).ToString & "," & _
                    rowData.Item(3).ToString & "," & rowData.Item(4).ToString & "," & rowData.Item(7).ToString
                PrintLine(flag, strTmp)
                rowData = Nothing
            Next
            '输出回归系数
            PrintLine(flag, lblCSD_a.Text)
            PrintLine(flag, lblCSD_b.Text)
            PrintLine(flag, lblCSD.Text)
            PrintLine(flag, lblCSD_jg.Text)
        End If

        FileClose(flag)
    End Sub

    ''' <summary>
    ''' Switches the visible input frame to match the method. Index 1 (maturity) lets the user
    ''' choose how a and b are obtained. Index 0 forces cbo_ab back to 0 and disables it, because
    ''' Comp_ab's equivalent-age branch only fits coefficients from the standard-curing grid.
    ''' </summary>
    Private Sub cboListMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboListMethod.SelectedIndexChanged
        On Error GoTo Err_Handle
        m_JSFF = cboListMethod.SelectedIndex
        m_OutFileFlag = 1
        Select Case cboListMethod.SelectedIndex
            Case 1 '成熟度法
                Me.fra_JSF.Visible = False
                Me.fra_CSD.Visible = True

                Me.cbo_ab.Enabled = True
                ' Only the standard-test source uses the grid, so the maturity column layout is
                ' applied only in that case.
                If cbo_ab.SelectedIndex = 0 Then
                    Me.fra_ab1.Visible = True
                    Me.fra_ab2.Visible = False
                    SetGridCol(1)
                Else
                    Me.fra_ab2.Visible = True
                    Me.fra_ab1.Visible = False
                End If
            Case 0
                Me.fra_JSF.Visible = True
                Me.fra_CSD.Visible = False

                Me.cbo_ab.SelectedIndex = 0
                Me.cbo_ab.Enabled = False
                Me.fra_ab1.Visible = True
                Me.fra_ab2.Visible = False
                SetGridCol(0)
        End Select
        Exit Sub
Err_Handle:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
        Err.Clear()
    End Sub


    ''' <summary>
    ''' Mirrors the method handler when the coefficient source changes. Index 0 shows the
    ''' standard-curing grid and resets its column layout for the current method, and index 1 shows
    ''' the lookup combos.
    ''' </summary>
    Private Sub cbo_ab_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_ab.SelectedIndexChanged
        m_OutFileFlag = 1
        m_HGXS = cbo_ab.SelectedIndex
        Select Case cbo_ab.SelectedIndex
            Case 0 '标准董砼
                If cboListMethod.SelectedIndex = 1 Then

                    Me.fra_JSF.Visible = False
                    Me.fra_CSD.Visible = True
                    Me.cbo_ab.Enabled = True
                    SetGridCol(1)
                ElseIf cboListMethod.SelectedIndex = 0 Then
                    Me.fra_JSF.Visible = True
                    Me.fra_CSD.Visible = False
                    Me.cbo_ab.Enabled = False
                    SetGridCol(0)
                End If
                Me.fra_ab1.Visible = True
                Me.fra_ab2.Visible = False
            Case 1
                Me.fra_ab1.Visible = False
                Me.fra_ab2.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Adjusts the GridView1 layout. Type 0 hides the maturity column C7 and widens the age column,
    ''' and type 1 narrows age and shows C7. InitDataCD must have named the columns C0–C10 first.
    ''' </summary>
    Private Sub SetGridCol(ByVal pType As Integer)
        Select Case pType
            Case 0
                Me.GridView1.Columns.Item("C0").Width = 30
                Me.GridView1.Columns.Item("C1").Width = 200
                Me.GridView1.Columns.Item("C2").Width = 200
                Me.GridView1.Columns.Item("C7").Visible = False
            Case 1
                Me.GridView1.Columns.Item("C0").Width = 30
                Me.GridView1.Columns.Item("C1").Width = 100
                Me.GridView1.Columns.Item("C2").Width = 200
                Me.GridView1.Columns.Item("C7").Visible = True
                Me.GridView1.Columns.Item("C7").Width = 150
        End Select
    End Sub

    ''' <summary>
    ''' Builds both grids with default row counts of 4 and 8, puts every combo at index 0, then
    ''' fills in the example data. g_zwdIDFlag is set to 1 just above the branch, so mLoadExample is
    ''' the path taken here.
    ''' </summary>
    Private Sub frmDJSG_CSDF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the spinners are assigned, so their change handlers resize dt1 and dt2.
        blnLoad = True
        On Error GoTo Err_Handle
        g_zwdID = 1
        g_zwdIDFlag = 1
        Me.fra_JSF.Visible = True
        Me.fra_CSD.Visible = False

        ' InitDataCD must run before spinCDR is set and before anything reaches SetGridCol, since
        ' both need dt1 and the named grid columns.
        InitDataCD()
        Me.spinCDR.Text = 4
        InitDataCW()
        Me.spinWDR.Text = 8

        ' Changing the index can raise cboListMethod_SelectedIndexChanged, which adjusts the
        ' frames and the grid layout.
        Me.cboListMethod.SelectedIndex = 0
        m_JSFF = 0

        Me.cbo_ab.SelectedIndex = 0
        Me.cbo_ab.Enabled = False
        m_HGXS = 0

        Me.cboHNTQD.SelectedIndex = 0
        m_HNTQD = 0
        Me.cboWJJXH.SelectedIndex = 0
        m_WJJXH = 0
        Me.cboSNPZ.SelectedIndex = 0
        m_SNPZ = 0
        If g_zwdIDFlag = 1 Then
            Call mLoadExample() '装载默认实例
        ElseIf g_zwdIDFlag = 2 Then
            Call mLoadDB()  '从数据库装载记录
        End If

        Exit Sub
Err_Handle:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
        Err.Clear()
    End Sub

    '改为混凝土法
    Private Sub Comp_ab()
        ' Fits ln(strength) = a0 + a1*x by least squares over dt1 and converts it to strength =
        ' m_a*exp(-m_b/x). Here x is 1/age (method 0) or 1/maturity (method 1 with standard test
        ' blocks). The sums come from the per-row products CalGridCD stored, so each row must have
        ' been recalculated after its last edit.
        Dim a0_A, a0_B As Double
        Dim Sum As Double
        Dim VS_Y, Vs_X As Double
        Dim a1 As Double
        Dim a0 As Double
        Dim i As Integer
        Dim strSQL As String
        a0_A = 0
        a0_B = 0
        '增加1，2法 2010 
        Select Case cboListMethod.SelectedIndex
            ' Column 3 is x = 1/age, 4 is y = ln strength, 5 is x*y and 6 is x². The loop builds
            ' Σx, Σy, Σxy and Σx².
            Case 0  '等效龄期法
                Vs_X = 0
                a0_A = 0
                a0_B = 0
                VS_Y = 0
                For i = 0 To dt1.Rows.Count - 1
                    a0_A = a0_A + Val(dt1.Rows(i).Item(3).ToString)
                    a0_B = a0_B + Val(dt1.Rows(i).Item(4).ToString)
                    VS_Y = VS_Y + Val(dt1.Rows(i).Item(5).ToString)
                    Vs_X = Vs_X + Val(dt1.Rows(i).Item(6).ToString)
                Next
                Sum = dt1.Rows.Count
                ' Keeps the mean from dividing by zero on an empty table, where all sums stay 0.
                If Sum <= 0 Then
                    Sum = 1
                End If
                a0_A = a0_A / Sum
                a0_B = a0_B / Sum
                ' Slope a1 = (Σxy − n·x̄·ȳ)/(Σx² − n·x̄²). With the example rows (ages 1, 2, 3, 7;
                ' strengths 4, 11, 15.4, 21.8): x̄ ≈ 0.4940, ȳ ≈ 2.4001, Σxy ≈ 3.9370 and Σx² ≈
                ' 1.3815, giving a1 ≈ −1.990.
                a1 = (VS_Y - Sum * a0_A * a0_B) / (Vs_X - Sum * a0_A * a0_A)
                a0 = a0_B - a1 * a0_A
                ' Continuing the example, a0 ≈ 2.4001 + 1.990×0.4940 ≈ 3.383. So m_a = e^a0 ≈ 29.5
                ' and m_b = −a1 ≈ 1.99, and the curve rises toward m_a as age grows.
                m_a = Math.Exp(a0)
                m_b = -a1
                Me.lblJSCS_a.Text = Format(m_a, "0.000000")
                Me.lblJSCS_b.Text = Format(m_b, "0.000000")
            Case 1
                ' Chosen by text: a text matching neither literal leaves m_a and m_b at their
                ' previous values, and those are still shown below.
                If cbo_ab.Text = "标准试块确定" Then
                    Vs_X = 0
                    a0_A = 0
                    a0_B = 0
                    VS_Y = 0
                    For i = 0 To dt1.Rows.Count - 1
                        ' Same fit with x = 1/M from column 8, y from column 4, x*y from column 10
                        ' and x² from column 9.
                        a0_A = a0_A + Val(dt1.Rows(i).Item(8).ToString)
                        a0_B = a0_B + Val(dt1.Rows(i).Item(4).ToString)
                        VS_Y = VS_Y + Val(dt1.Rows(i).Item(10).ToString)
                        Vs_X = Vs_X + Val(dt1.Rows(i).Item(9).ToString)
                    Next
                    Sum = dt1.Rows.Count
                    If Sum <= 0 Then
                        Sum = 1
                    End If
                    a0_A = a0_A / Sum
                    a0_B = a0_B / Sum
                    a1 = (VS_Y - Sum * a0_A * a0_B) / (Vs_X - Sum * a0_A * a0_A)
                    a0 = a0_B - a1 * a0_A
                    m_a = Math.Exp(a0)
                    m_b = -a1
                ElseIf cbo_ab.Text = "外加剂查表" Then
                    strSQL = "Select * From 混凝土成熟度计算—回归系数ab Where 水泥品种='" & cboSNPZ.Text.Replace("'", "''") & "' and 混凝土强度等级='" & _
                        cboHNTQD.Text.Replace("'", "''") & "' and 外加剂型号='" & cboWJJXH.Text.Replace("'", "''") & "'"
                    ' Looks up a and b for the chosen cement type, strength grade and admixture.
                    ' Single quotes in the combo text are doubled so the string literals stay
                    ' intact.
                    dt = GetSQLiteData(MdiMain.sysConn, strSQL, "Table")
                    ' When no row matches, a and b fall back to 1 and the calculation continues.
                    If dt.Rows.Count = 0 Then
                        m_a = 1
                        m_b = 1
                    Else
                        m_a = Val(dt.Rows(0).Item("a").ToString)
                        m_b = Val(dt.Rows(0).Item("b").ToString)
                    End If
                    dt.Dispose()

                End If
                Me.lblCSD_a.Text = Format(m_a, "0.000000")
                Me.lblCSD_b.Text = Format(m_b, "0.000000")
            ' Index 2 has no branch, so the coefficients and labels stay unchanged.
            Case 2 '商砼厂回归系数

        End Select

    End Sub


    '计算成熟度
    Private Sub Comp_LQ()
        ' Sums the temperature log into m_d from row 1 on, since row 0 only supplies the starting
        ' temperature. Method 0 sums column 6 (coefficient × interval, in hours) and converts it
        ' to days. Method 1 sums column 7, the maturity (T+15)·Δt in ℃·h.
        Dim sum_tj, sum_M As Double
        Dim i As Integer

        '增加1，2法 2010 
        sum_tj = 0
        Select Case cboListMethod.SelectedIndex
            Case 0 '等效龄期法
                For i = 1 To dt2.Rows.Count - 1
                    sum_tj = sum_tj + Val(dt2.Rows(i).Item(6).ToString)
                Next
                ' Equivalent hours divided by 24 give the equivalent age in days, the same unit as
                ' the ages fitted in Comp_ab.
                m_d = sum_tj / 24
                Me.lblYHQL_h.Text = Format(sum_tj, "0.000000")
                Me.lblYHQL_y.Text = Format(m_d, "0.000000")
            Case 1 '成熟度法
                sum_M = 0
                For i = 1 To dt2.Rows.Count - 1
                    sum_M = sum_M + Val(dt2.Rows(i).Item(7).ToString)
                Next
                ' With the example log (times 0, 2, 4, 6, 8, 10, 12, 38 h; temperatures 14, 20,
                ' 26, 30, 32, 36, 40, 40), the terms are 64, 76, 86, 92, 98, 106 and 55×26 = 1430,
                ' so m_d = 1952.
                m_d = sum_M
                Me.lblCSD.Text = Format(m_d, "0.000000")
            Case 2 '商砼厂回归系数

        End Select


    End Sub

    '计算强度
    Private Sub Comp_QD()
        '增加1，2法 2010 
        Select Case cboListMethod.SelectedIndex
            ' Evaluates the fitted curve at the site's equivalent age: m_QD = m_a·exp(−m_b/m_d).
            Case 0 '等效龄期法
                m_QD = m_a * Math.Exp(-m_b / m_d)
                Me.lblYHQL_jg.Text = Format(m_QD, "0.000000")
            Case 1
                m_QD = m_a * Math.Exp(-m_b / m_d)
                ' The maturity result is reduced to 80 % of the curve value before display.
                m_QD = m_QD * 0.8
                Me.lblCSD_jg.Text = Format(m_QD, "0.000000")
            Case 2 '商砼厂回归系数

        End Select

    End Sub

    '计算砼龄期
    Private Sub CalGridCD(ByVal Row As Integer)
        ' Recomputes the derived columns of one standard-curing row from its age (column 1), its
        ' strength (column 2) and the standard temperature in txtWD. Later columns read earlier
        ' ones back through Val, so the assignment order must be kept. A runtime error shows a
        ' message and leaves the remaining columns as they were.
        On Error GoTo Err_Handle
        dt1.Rows(Row).Item(3) = 1 / Val(dt1.Rows(Row).Item(1).ToString)
        dt1.Rows(Row).Item(4) = Math.Log(Val(dt1.Rows(Row).Item(2).ToString))
        '= v*u
        dt1.Rows(Row).Item(5) = Val(dt1.Rows(Row).Item(4).ToString) * Val(dt1.Rows(Row).Item(3).ToString)
        '= u^2
        dt1.Rows(Row).Item(6) = Val(dt1.Rows(Row).Item(3).ToString) * Val(dt1.Rows(Row).Item(3).ToString)
        ' Maturity of standard curing is 24 h per day times (T + 15). With age 1 and a standard
        ' temperature of 20, this gives 24×1×35 = 840.
        dt1.Rows(Row).Item(7) = 24 * Val(dt1.Rows(Row).Item(1).ToString) * (15 + Val(txtWD.Text))
        ' The reciprocals feed the maturity-method regression in Comp_ab.
        dt1.Rows(Row).Item(8) = 1 / Val(dt1.Rows(Row).Item(7).ToString)
        '= 1/m^2
        dt1.Rows(Row).Item(9) = 1 / (Val(dt1.Rows(Row).Item(7).ToString) * Val(dt1.Rows(Row).Item(7).ToString))
        dt1.Rows(Row).Item(10) = Val(dt1.Rows(Row).Item(4).ToString) / Val(dt1.Rows(Row).Item(7).ToString)
        Exit Sub
Err_Handle:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub

    '180520 ——2013版改正
    '采用函数，插入行，需要重新排序
    '列名称 
    '序号 温度变化的时间i 按公式（1）计算 每隔时间内的温度Tti
    '平均温度Ti=（Tti-1+Tti）/2 a
    '当Tti-1<Tti时，ΔΤti=Tti-Tti-1,否则ΔΤti= 0
    Private Sub CalGridWD(ByVal Row As Integer, ByVal Col As Integer)
        ' Refreshes the interval, mean temperature, coefficient, equivalent hours and maturity
        ' term of an edited temperature-log row and of the row after it, since each row depends on
        ' the previous reading. Col is the edited grid column: 1 for time and 2 for temperature.
        ' Any other column changes nothing for rows after the first.
        On Error GoTo Err_Handle
        Dim SQLStr, newA As String
        Dim i As Integer
        ' Row 0 cannot have an interval, so only row 1, which pairs with it, is refreshed, using
        ' row 1's stored interval.
        If Row = 0 Then
            With Me.mfg_CWJL
                dt2.Rows(0).Item(3) = "0"
                '第一行等到修改第二行数据时 再计算
                If Row = dt2.Rows.Count - 1 Then Exit Sub
                i = 1
                If IsNumeric(dt2.Rows(i).Item(2).ToString) = True And IsNumeric(dt2.Rows(i).Item(3).ToString) = True Then
                    'Ti
                    dt2.Rows(i).Item(4) = (Val(dt2.Rows(Row).Item(2).ToString) + Val(dt2.Rows(i).Item(2).ToString)) / 2
                    dt2.Rows(i).Item(7) = (Val(dt2.Rows(i).Item(4).ToString) + 15) * Val(dt2.Rows(i).Item(3).ToString)
                    ' The coefficient is looked up by the mean temperature rounded with CInt,
                    ' which rounds halves to even, so 17.5 and 18.5 both map to 18. An empty
                    ' answer leaves columns 5 and 6 as they were.
                    SQLStr = "Select 等效系数 From 温度与等效系数表 Where 温度=" & CInt(Val(dt2.Rows(i).Item(4).ToString))
                    newA = GetSQLiteString(MdiMain.sysConn, SQLStr)
                    If newA.Length > 0 Then
                        dt2.Rows(i).Item(5) = Val(newA)
                        dt2.Rows(i).Item(6) = Val(newA) * Val(dt2.Rows(i).Item(3).ToString)
                    End If
                End If
            End With
        Else
            If Col = 1 Then
                '小于前一行的时间
                If IsNumeric(dt2.Rows(Row - 1).Item(1).ToString) = True Then
                    ' The interval is only updated when the times do not decrease. A time earlier
                    ' than the previous one leaves the old interval and derived values in place.
                    If Val(dt2.Rows(Row - 1).Item(1).ToString) <= Val(dt2.Rows(Row).Item(1).ToString) Then
                        dt2.Rows(Row).Item(3) = (Val(dt2.Rows(Row).Item(1).ToString) - _
                                  Val(dt2.Rows(Row - 1).Item(1).ToString))
                        If IsNumeric(dt2.Rows(Row - 1).Item(2).ToString) = True And IsNumeric(dt2.Rows(Row).Item(2).ToString) = True Then
                            'Ti
                            dt2.Rows(Row).Item(4) = (Val(dt2.Rows(Row).Item(2).ToString) + Val(dt2.Rows(Row - 1).Item(2).ToString)) / 2
                            dt2.Rows(Row).Item(7) = (Val(dt2.Rows(Row).Item(4).ToString) + 15) * Val(dt2.Rows(Row).Item(3).ToString)
                            SQLStr = "Select 等效系数 From 温度与等效系数表 Where 温度=" & CInt(Val(dt2.Rows(Row).Item(4).ToString))
                            newA = GetSQLiteString(MdiMain.sysConn, SQLStr)
                            If newA.Length > 0 Then
                                dt2.Rows(Row).Item(5) = Val(newA)
                                dt2.Rows(Row).Item(6) = Val(newA) * Val(dt2.Rows(Row).Item(3).ToString)
                            End If
                        End If
                    End If
                End If
                ' The following row's interval also depends on this time, so it is recalculated
                ' unless this is the last row.
                If Row = dt2.Rows.Count - 1 Then Exit Sub
                i = Row + 1
                If IsNumeric(dt2.Rows(Row + 1).Item(1).ToString) = True Then
                    If Val(dt2.Rows(i).Item(1).ToString) >= Val(dt2.Rows(Row).Item(1).ToString) Then
                        '(3)时间间隔
                        dt2.Rows(i).Item(3) = Val(dt2.Rows(i).Item(1).ToString) - Val(dt2.Rows(Row).Item(1).ToString)
                        If IsNumeric(dt2.Rows(i).Item(2).ToString) = True And IsNumeric(dt2.Rows(Row).Item(2).ToString) = True Then
                            'Ti
                            dt2.Rows(i).Item(4) = (Val(dt2.Rows(Row).Item(2).ToString) + Val(dt2.Rows(i).Item(2).ToString)) / 2
                            dt2.Rows(i).Item(7) = (Val(dt2.Rows(i).Item(4).ToString) + 15) * Val(dt2.Rows(i).Item(3).ToString)
                            SQLStr = "Select 等效系数 From 温度与等效系数表 Where 温度=" & CInt(Val(dt2.Rows(i).Item(4).ToString))
                            newA = GetSQLiteString(MdiMain.sysConn, SQLStr)
                            If newA.Length > 0 Then
                                dt2.Rows(i).Item(5) = Val(newA)
                                dt2.Rows(i).Item(6) = Val(newA) * Val(dt2.Rows(i).Item(3).ToString)
                            End If
                        End If
                    End If
                End If
            ElseIf Col = 2 Then
                With Me.mfg_CWJL
                    ' A temperature edit keeps the stored interval and only refreshes the
                    ' mean-based columns of this row and the next.
                    If IsNumeric(dt2.Rows(Row - 1).Item(2).ToString) = True And IsNumeric(dt2.Rows(Row).Item(3).ToString) = True Then
                        'Ti
                        dt2.Rows(Row).Item(4) = (Val(dt2.Rows(Row).Item(2).ToString) + Val(dt2.Rows(Row - 1).Item(2).ToString)) / 2
                        dt2.Rows(Row).Item(7) = (Val(dt2.Rows(Row).Item(4).ToString) + 15) * Val(dt2.Rows(Row).Item(3).ToString)
                        SQLStr = "Select 等效系数 From 温度与等效系数表 Where 温度=" & CInt(Val(dt2.Rows(Row).Item(4).ToString))
                        newA = GetSQLiteString(MdiMain.sysConn, SQLStr)
                        If newA.Length > 0 Then
                            dt2.Rows(Row).Item(5) = Val(newA)
                            dt2.Rows(Row).Item(6) = Val(newA) * Val(dt2.Rows(Row).Item(3).ToString)
                        End If
                        '从下一行开始测温记录 根据 第二行的温度变化的时间 计算
                        '最后一行不需要
                        If Row = dt2.Rows.Count - 1 Then Exit Sub
                        ' The next row's mean also uses this temperature, so it is refreshed with
                        ' its own stored interval.
                        i = Row + 1
                        If IsNumeric(dt2.Rows(i).Item(2).ToString) = True And IsNumeric(dt2.Rows(i).Item(3).ToString) = True Then
                            'Ti
                            dt2.Rows(i).Item(4) = (Val(dt2.Rows(Row).Item(2).ToString) + Val(dt2.Rows(i).Item(2).ToString)) / 2
                            dt2.Rows(i).Item(7) = (Val(dt2.Rows(i).Item(4).ToString) + 15) * Val(dt2.Rows(i).Item(3).ToString)
                            SQLStr = "Select 等效系数 From 温度与等效系数表 Where 温度=" & CInt(Val(dt2.Rows(i).Item(4).ToString))
                            newA = GetSQLiteString(MdiMain.sysConn, SQLStr)
                            If newA.Length > 0 Then
                                dt2.Rows(i).Item(5) = Val(newA)
                                dt2.Rows(i).Item(6) = Val(newA) * Val(dt2.Rows(i).Item(3).ToString)
                            End If
                        End If
                    End If
                End With
            End If
        End If

        Exit Sub

Err_Handle:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
    End Sub

    ''' <summary>
    ''' Restores a saved calculation for g_zwdID from three tables. The first is the result record
    ''' (method, coefficient source, combo indices, row counts, standard temperature), then the
    ''' standard-curing strengths and the temperature log. Missing sub-records fall back to defaults
    ''' with a message, and the calculation is rerun only when both were found.
    ''' </summary>
    Private Sub mLoadDB()
        Dim tmpsngStrengthBiao As Double
        Dim tmpintStrengthNum, tmpintWenduNum As Integer
        Dim blnShowMessBoxStrength As Boolean
        Dim i As Integer
        blnShowMessBoxStrength = True
        Dim hgxs, Status, snpz, hntqd, addtype As Integer
        Dim strSQL As String
        '装载成熟度计算结果表
        strSQL = "Select * From 混凝土成熟度计算结果 Where ID=" & g_zwdID
        dt = GetSQLiteData(MdiMain.sysConn, strSQL, "Table")
        ' Without a result record there is nothing to restore, so the example is loaded and the
        ' rest is skipped.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("数据库的数据不存在,现在将装载默认例题!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Call mLoadExample()
            Return
        Else
            tmpintStrengthNum = Val(dt.Rows(0).Item("强度数").ToString)
            tmpintWenduNum = Val(dt.Rows(0).Item("温度数").ToString)
            addtype = Val(dt.Rows(0).Item("方法").ToString)
            m_JSFF = addtype

            tmpsngStrengthBiao = Val(dt.Rows(0).Item("标准温度").ToString)
            hgxs = Val(dt.Rows(0).Item("回归系数确定方法").ToString)
            m_HGXS = hgxs
            snpz = Val(dt.Rows(0).Item("水泥品种").ToString)
            m_SNPZ = snpz
            hntqd = Val(dt.Rows(0).Item("混凝土强度等级").ToString)
            m_HNTQD = hntqd
            Status = Val(dt.Rows(0).Item("外加剂型号").ToString)
            m_WJJXH = Status
            dt.Dispose()
            '初始化混凝土标准养护强度界面
            '20.00 
            txtWD.Text = tmpsngStrengthBiao
            '标准试块确定,混凝土试验--1,2,
            If addtype = 1 Then
                ' A stored method of 1 shows the maturity frame and the coefficient-source panel
                ' given by hgxs. Any other stored method gets the equivalent-age layout.
                Me.cbo_ab.Enabled = True
                If hgxs = 0 Then
                    '标准试块确定待定,
                    Me.fra_ab1.Visible = True
                    Me.fra_ab2.Visible = False
                ElseIf hgxs = 1 Then
                    Me.fra_ab1.Visible = False
                    Me.fra_ab2.Visible = True
                End If
                Me.fra_CSD.Visible = True
                Me.fra_JSF.Visible = False
            Else
                Me.fra_ab1.Visible = True
                Me.fra_ab2.Visible = False
                Me.cbo_ab.Enabled = False
                Me.fra_CSD.Visible = False
                Me.fra_JSF.Visible = True
            End If
        End If

        ' Assigning the spinner texts resizes dt1 and dt2 through their change handlers, so the
        ' rows copied below have somewhere to go.
        spinCDR.Text = tmpintStrengthNum
        spinWDR.Text = tmpintWenduNum

        '初始化混凝土标准养护强度数据
        strSQL = "Select * From 混凝土标准养护强度 Where ID=" & g_zwdID
        dt = GetSQLiteData(MdiMain.sysConn, strSQL, "Table")
        If dt.Rows.Count = 0 Then
            MessageBox.Show("混凝土标准养护强度的记录已经不存在,现在将装载默认值!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            spinCDR.Text = 4
            Call Me.InitDataCD()
            blnShowMessBoxStrength = False

        Else
            ' Rows are copied by position into columns 1 and 2 only. dt1 must already have at
            ' least as many rows as the query returns, or the indexing raises an error.
            For i = 0 To dt.Rows.Count - 1
                dt1.Rows(i).Item(1) = dt.Rows(i).Item("龄期")
                dt1.Rows(i).Item(2) = dt.Rows(i).Item("强度")
            Next
        End If
        dt.Dispose()

        '装载混凝土浇筑后测温记录数据
        strSQL = "Select * From 混凝土浇筑后测温记录 Where ID=" & g_zwdID
        dt = GetSQLiteData(MdiMain.sysConn, strSQL, "Table")
        If dt.Rows.Count = 0 Then
            blnShowMessBoxStrength = False
            MessageBox.Show("混凝土浇筑后测温记录已经不存在,现在将装载默认值!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            spinWDR.Text = 8

            Call InitDataValueCW()
        Else
            For i = 0 To dt.Rows.Count - 1
                dt2.Rows(i).Item(1) = dt.Rows(i).Item("时间")
                dt2.Rows(i).Item(2) = dt.Rows(i).Item("温度")
            Next
        End If
        dt.Dispose()
        ' Only a complete record is recalculated. m_FileSaveFlag is then set to 2 instead of the 1
        ' that cmdCal_Click leaves.
        If blnShowMessBoxStrength = True Then
            Call cmdCal_Click(Me, Nothing)
            m_FileSaveFlag = 2
        Else
            m_OutFileFlag = 1
        End If
    End Sub

    ''' <summary>
    ''' Fills both grids with the built-in example and shows the standard-curing grid.
    ''' </summary>
    Private Sub mLoadExample()
        Call Me.InitDataValueCD()
        Call Me.InitDataValueCW()
        Me.fra_ab1.Visible = True
        Me.fra_ab2.Visible = False
        m_OutFileFlag = 1
    End Sub

    ''' <summary>
    ''' On the first empty required field, shows a message and returns False. The required fields
    ''' are the standard temperature, each strength when coefficients come from the standard-curing
    ''' grid, and each time and temperature in the log. Ages are not checked.
    ''' </summary>
    Private Function CheckData() As Boolean
        Dim i As Integer
        With txtWD
            If Trim(.Text) = "" Then
                MsgBox("标准养护温度为空!", MsgBoxStyle.Critical, Me.Text)
                .Focus()
                Return False
            End If
        End With
        ' cbo_ab is forced to 0 under the equivalent-age method, so this check covers both uses of
        ' dt1.
        If cbo_ab.SelectedIndex = 0 Then
            For i = 0 To dt1.Rows.Count - 1
                If Trim(dt1.Rows(i).Item(2).ToString) = "" Then
                    MsgBox("混凝土标准养护强度中第" & i + 1 & "条记录的强度为空!", MsgBoxStyle.Critical, Me.Text)
                    ' Exit Function returns the default value, False.
                    Exit Function
                End If
            Next
        End If
        '浇筑后测温记录

        For i = 0 To dt2.Rows.Count - 1
            If Trim(dt2.Rows(i).Item(1).ToString) = "" Then
                MsgBox("混凝土浇筑后测温记录中第" & i + 1 & "条记录的时间为空!", MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            If Trim(dt2.Rows(i).Item(2).ToString) = "" Then
                MsgBox("混凝土浇筑后测温记录中第" & i + 1 & "条记录的温度为空!", MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Creates dt1's eleven string columns once and sizes the table with SetGridRowsCD. It then
    ''' names the grid columns C0–C10, turns off filtering and sorting, and hides the derived
    ''' columns. With sorting off, grid row handles stay equal to dt1 row indexes, which
    ''' GridView1_CellValueChanged relies on.
    ''' </summary>
    Private Sub InitDataCD()
        '混凝土标准养护强度
        If dt1 Is Nothing Then
            dt1 = New DataTable("test1")
            dt1.Columns.Add("序号", Type.GetType("System.String"))
            dt1.Columns.Add("龄期(d)", Type.GetType("System.String"))
            dt1.Columns.Add("强度(N/mm)", Type.GetType("System.String"))
            dt1.Columns.Add("u", Type.GetType("System.String"))
            dt1.Columns.Add("v", Type.GetType("System.String"))
            dt1.Columns.Add("u*v", Type.GetType("System.String"))
            dt1.Columns.Add("uu", Type.GetType("System.String"))
            dt1.Columns.Add("成熟度(℃·h)", Type.GetType("System.String"))
            dt1.Columns.Add("1/M", Type.GetType("System.String"))
            dt1.Columns.Add("1/MM", Type.GetType("System.String"))
            dt1.Columns.Add("v/M", Type.GetType("System.String"))
        End If
        SetGridRowsCD()
        ' Assumes GridView1 already has eleven columns in dt1's column order.
        For i As Integer = 0 To 10
            Me.GridView1.Columns(i).FieldName = "C" & i
            Me.GridView1.Columns(i).OptionsFilter.AllowFilter = False
            Me.GridView1.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]

            Me.GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Next
        With Me.GridView1
            .Columns("C0").OptionsColumn.AllowEdit = False
            .Columns("C1").ColumnEdit = Me.RepositoryItemTextEdit1
            .Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit1
            .Columns("C3").Visible = False
            .Columns("C4").Visible = False
            .Columns("C5").Visible = False
            .Columns("C6").Visible = False
            .Columns("C7").Visible = False
            .Columns("C8").Visible = False
            .Columns("C9").Visible = False
            .Columns("C10").Visible = False
        End With
    End Sub

    '设置 混凝土标准养护强度 表格行数
    Private Sub SetGridRowsCD(Optional ByVal Rows As Integer = 4)
        ' Grows or shrinks dt1 to Rows rows. New rows are numbered in column 0, and surplus rows
        ' are removed from the end, so earlier data stay. A count of 0 removes every row.
        Dim Row(10) As Object
        Dim i As Integer
        '确定的行小于实际存在的行
        If Rows > dt1.Rows.Count Then
            For i = dt1.Rows.Count To (Rows - 1)
                Row(0) = i + 1
                dt1.Rows.Add(Row)
            Next
        Else
            For i = dt1.Rows.Count - 1 To Rows Step -1
                dt1.Rows.RemoveAt(i)
            Next
        End If
        ' AcceptChanges clears the row states before the table is rebound to the grid.
        dt1.AcceptChanges()
        mfg_CDJL.DataSource = dt1
    End Sub

    ''' <summary>
    ''' Loads the example strengths 4, 11, 15.4 and 21.8 at ages 1, 2, 3 and 7 days. For each row,
    ''' CalGridCD replaces the preset strings in columns 3, 7 and 8 with computed values.
    ''' </summary>
    Private Sub InitDataValueCD()
        dt1.Rows(0).Item(1) = "1"
        dt1.Rows(0).Item(2) = "4"
        dt1.Rows(0).Item(3) = "1"
        dt1.Rows(0).Item(7) = "840"
        dt1.Rows(0).Item(8) = "1/840"
        Call Me.CalGridCD(0)
        '第二行：
        dt1.Rows(1).Item(1) = "2"
        dt1.Rows(1).Item(2) = "11"
        dt1.Rows(1).Item(3) = "0.5"
        dt1.Rows(1).Item(7) = "1680"
        dt1.Rows(1).Item(8) = "1/1680"
        Call Me.CalGridCD(1)
        '第三行：
        dt1.Rows(2).Item(1) = "3"
        dt1.Rows(2).Item(2) = "15.4"
        dt1.Rows(2).Item(3) = "1/3"
        dt1.Rows(2).Item(7) = "2520"
        dt1.Rows(2).Item(8) = "1/2520"
        Call Me.CalGridCD(2)
        '第四行：
        dt1.Rows(3).Item(1) = "7"
        dt1.Rows(3).Item(2) = "21.8"
        dt1.Rows(3).Item(3) = "1/7"
        dt1.Rows(3).Item(7) = "5880"
        dt1.Rows(3).Item(8) = "1/5880"
        Call Me.CalGridCD(3)
    End Sub

    '初始化混凝土浇筑后测温记录
    '设置表头标题
    Private Sub InitDataCW()
        '测温记录
        If dt2 Is Nothing Then
            ' Creates dt2's eight string columns only once; the row count and grid column setup
            ' run on every call.
            dt2 = New DataTable("test2")
            dt2.Columns.Add("序号", Type.GetType("System.String"))
            dt2.Columns.Add("从浇筑起算的时间(h)", Type.GetType("System.String"))
            dt2.Columns.Add("温度(℃)", Type.GetType("System.String"))
            dt2.Columns.Add("间隔的时间(℃)", Type.GetType("System.String"))
            dt2.Columns.Add("平均温度(℃)", Type.GetType("System.String"))
            dt2.Columns.Add("a", Type.GetType("System.String"))
            dt2.Columns.Add("t", Type.GetType("System.String"))
            dt2.Columns.Add("(T+15)t", Type.GetType("System.String"))
        End If

        SetGridRowsCW()
        For i As Integer = 0 To 7
            Me.GridView2.Columns(i).FieldName = "C" & i
            Me.GridView2.Columns(i).OptionsFilter.AllowFilter = False
            Me.GridView2.Columns(i).OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]

            Me.GridView2.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
            Me.GridView2.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Next
        With Me.GridView2
            .Columns("C0").OptionsColumn.AllowEdit = False
            .Columns("C0").Width = 30
            .Columns("C1").ColumnEdit = Me.RepositoryItemTextEdit2
            .Columns("C1").Width = 200
            .Columns("C2").ColumnEdit = Me.RepositoryItemTextEdit2
            .Columns("C2").Width = 200
            .Columns("C3").Visible = False
            .Columns("C4").Visible = False
            .Columns("C5").Visible = False
            .Columns("C6").Visible = False
            .Columns("C7").Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Same resize rule as SetGridRowsCD, applied to the temperature log with a default of 8 rows.
    ''' </summary>
    Private Sub SetGridRowsCW(Optional ByVal Rows As Integer = 8)
        Dim Row(7) As Object
        Dim i As Integer
        If Rows > dt2.Rows.Count Then
            For i = dt2.Rows.Count To (Rows - 1)
                Row(0) = i + 1
                dt2.Rows.Add(Row)
            Next
        Else
            For i = dt2.Rows.Count - 1 To Rows Step -1
                dt2.Rows.RemoveAt(i)
            Next
        End If
        dt2.AcceptChanges()
        mfg_CWJL.DataSource = dt2
    End Sub

    ''' <summary>
    ''' Loads the example log. Each row is filled just before CalGridWD runs on it, so the following
    ''' row is still empty and its refresh is skipped by the IsNumeric checks. The explicit
    ''' intervals in column 3 are what the column-2 recalculation uses.
    ''' </summary>
    Private Sub InitDataValueCW()
        dt2.Rows(0).Item(1) = "0"
        dt2.Rows(0).Item(2) = "14"
        dt2.Rows(0).Item(3) = "0"
        ' Row 0 goes through the Row = 0 branch whatever Col is.
        Call Me.CalGridWD(0, 1)
        '第二行：
        dt2.Rows(1).Item(1) = "2"
        dt2.Rows(1).Item(2) = "20"
        dt2.Rows(1).Item(3) = "2"
        Call Me.CalGridWD(1, 2)
        '第三行：
        dt2.Rows(2).Item(1) = "4"
        dt2.Rows(2).Item(2) = "26"
        dt2.Rows(2).Item(3) = "2"
        Call Me.CalGridWD(2, 2)
        '第四行：
        dt2.Rows(3).Item(1) = "6"
        dt2.Rows(3).Item(2) = "30"
        dt2.Rows(3).Item(3) = "2"
        Call Me.CalGridWD(3, 2)
        '第五行：
        dt2.Rows(4).Item(1) = "8"
        dt2.Rows(4).Item(2) = "32"
        dt2.Rows(4).Item(3) = "2"
        Call Me.CalGridWD(4, 2)
        '第六行：
        dt2.Rows(5).Item(1) = "10"
        dt2.Rows(5).Item(2) = "36"
        dt2.Rows(5).Item(3) = "2"
        Call Me.CalGridWD(5, 2)
        '第七行：
        dt2.Rows(6).Item(1) = "12"
        dt2.Rows(6).Item(2) = "40"
        dt2.Rows(6).Item(3) = "2"
        Call Me.CalGridWD(6, 2)
        '第八行：
        dt2.Rows(7).Item(1) = "38"
        dt2.Rows(7).Item(2) = "40"
        dt2.Rows(7).Item(3) = "26"
        Call Me.CalGridWD(7, 2)
    End Sub

    ''' <summary>
    ''' Resizes dt1 to the spinner value; the text is converted implicitly to Integer.
    ''' </summary>
    Private Sub spinCDR_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spinCDR.EditValueChanged
        If blnLoad = True Then
            Call SetGridRowsCD(spinCDR.Text)
        End If
    End Sub
    Private Sub spinWDR_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spinWDR.EditValueChanged
        If blnLoad = True Then
            Call SetGridRowsCW(spinWDR.Text)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the edited standard-curing row. Sorting and filtering are off, so the focused row
    ''' handle is the dt1 index.
    ''' </summary>
    Private Sub GridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        Call CalGridCD(Me.GridView1.FocusedRowHandle)
    End Sub
    ''' <summary>
    ''' Column 1 of the first row cannot be edited in the grid.
    ''' </summary>
    Private Sub GridView1_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView1.ShowingEditor
        If Me.GridView1.FocusedColumn.AbsoluteIndex = 1 And Me.GridView1.FocusedRowHandle = 0 Then
            '取消编辑
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' Passes the edited column so CalGridWD knows whether the time or the temperature changed.
    ''' </summary>
    Private Sub GridView2_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView2.CellValueChanged
        Call CalGridWD(Me.GridView2.FocusedRowHandle, Me.GridView2.FocusedColumn.AbsoluteIndex)
    End Sub
    ''' <summary>
    ''' The starting time in row 0 cannot be edited, so it stays as the reference for row 1's
    ''' interval.
    ''' </summary>
    Private Sub GridView2_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView2.ShowingEditor
        If Me.GridView2.FocusedColumn.AbsoluteIndex = 1 And Me.GridView2.FocusedRowHandle = 0 Then
            '取消编辑
            e.Cancel = True
        End If
    End Sub

    Private Sub RepositoryItemTextEdit1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RepositoryItemTextEdit1.Validating

    End Sub

    Private Sub RepositoryItemTextEdit2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles RepositoryItemTextEdit2.Validating

    End Sub

End Class
