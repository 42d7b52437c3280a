' Runs the form for the two variants of the double-row cantilevered scaffold (without or with
' linking beam). ShowMe picks the variant from its argument, stores its code in glngSign and
' m_glngSign, and shows the form inside frmM. setControl and setControl2 enable or disable input
' groups based on check boxes and combo selections. DrawPic reads those same inputs on every
' Picture1 paint and sketches the hatched wall line, the inner pole, the tie and brace lines, and
' the outer pole pair with its horizontal bars. DrawPic branches on m_glngSign, so the heights it
' reads depend on ShowMe having set that value first.
Imports DevExpress.XtraBars
Imports UniteText

Partial Public Class frmBJLunKouXT
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in this partial class can attach to their
    ''' events.
    ''' </summary>
    Public WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents TextEdit45 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit50 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit16 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit51 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit52 As DevExpress.XtraEditors.TextEdit
    Public WithEvents ComboBoxEdit19 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit20 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit21 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents TextEdit53 As DevExpress.XtraEditors.TextEdit
    Public WithEvents X_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents X_Mat As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_t As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Fai As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Y_Mat As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Only argument values 1 and 2 change the layout; any other value leaves both frames hidden
    ''' and glngSign unchanged, yet the form is still shown.
    ''' </summary>
    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean
        Frame5.Visible = False
        Frame7.Visible = False
        ' Frame5 is moved onto Frame7's position so that whichever variant is active shows its
        ' frame in the same place.
        Frame5.Left = Frame7.Left
        Frame5.Top = Frame7.Top
        y_GuiFan = 0
        If lngSign = 1 Then
            Frame5.Visible = True
            glngSign = 19
            Me.Text = "双排悬挑脚手架[无联梁](轮扣BJ)"
            mblnShangHai = False
            XtraTabPage1.PageVisible = False
            XtraTabPage7.PageVisible = False
            Label52.Visible = True
            TextEdit41.Visible = True
        ElseIf lngSign = 2 Then
            Frame7.Visible = True
            glngSign = 20
            Me.Text = "双排悬挑脚手架[有联梁](轮扣BJ)"
            mblnShangHai = False
            XtraTabPage1.PageVisible = False
            XtraTabPage7.PageVisible = False
            Label52.Visible = True
            TextEdit41.Visible = True
        End If
        SetCombo()
        ' DrawPic tests m_glngSign rather than glngSign, so the copy must be made before
        ' loadpic_Shanghai and Show can trigger a paint.
        m_glngSign = glngSign
        loadpic_Shanghai()
        Me.MdiParent = frmM
        Me.Show()

    End Function
    ''' <summary>
    ''' Label21, TextEdit9, Label22 and SpinEdit1 hold the spacing and count that both the tie and
    ''' brace drawings use. They are enabled first and are switched off only when both CheckEdit1
    ''' and CheckEdit2 are cleared.
    ''' </summary>
    Private Sub setControl()
        Label21.Enabled = True
        TextEdit9.Enabled = True
        Label22.Enabled = True
        SpinEdit1.Enabled = True
        If CheckEdit1.Checked = False Then
            Label19.Enabled = False
            TextEdit10.Enabled = False
            PopupContainerEdit1.Enabled = False
            ComboBoxEdit11.Enabled = False
        Else
            Label19.Enabled = True
            TextEdit10.Enabled = True
            PopupContainerEdit1.Enabled = True
            ComboBoxEdit11.Enabled = True
        End If
        If CheckEdit2.Checked = False Then
            Label20.Enabled = False
            TextEdit11.Enabled = False
            PopupContainerEdit2.Enabled = False
            ComboBoxEdit12.Enabled = False
        Else
            Label20.Enabled = True
            TextEdit11.Enabled = True
            PopupContainerEdit2.Enabled = True
            ComboBoxEdit12.Enabled = True
        End If

        If CheckEdit1.Checked = False And CheckEdit2.Checked = False Then
            Label21.Enabled = False
            TextEdit9.Enabled = False
            Label22.Enabled = False
            SpinEdit1.Enabled = False
        End If
    End Sub
    Private Sub setControl2()
        If ComboBoxEdit6.SelectedIndex = 0 Then
            Label9.Enabled = True
            ComboBoxEdit9.Enabled = True
            ComboBoxEdit10.Enabled = True
            ' The ComboBoxEdit9 choice controls TextEdit7 and its labels only while ComboBoxEdit6
            ' is on index 0; otherwise the else branch disables them regardless.
            If ComboBoxEdit9.SelectedIndex = 0 Then
                Label15.Enabled = True
                Label16.Enabled = True
                TextEdit7.Enabled = True
            Else
                Label15.Enabled = False
                Label16.Enabled = False
                TextEdit7.Enabled = False
            End If
            TextEdit2.Enabled = True
            TextEdit5.Enabled = True
            TextEdit6.Enabled = True
            TextEdit42.Enabled = True
            TextEdit43.Enabled = True
        Else
            Label9.Enabled = False
            ComboBoxEdit9.Enabled = False
            Label15.Enabled = False
            Label16.Enabled = False
            TextEdit7.Enabled = False
            ComboBoxEdit10.Enabled = False
            TextEdit2.Enabled = False
            TextEdit5.Enabled = False
            TextEdit6.Enabled = False
            TextEdit42.Enabled = False
            TextEdit43.Enabled = False
        End If
    End Sub

    Private Sub DrawPic(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim iLinTouNum As Long
        Dim dLen As Double
        Dim dHeight_A As Double
        Dim dHeight As Double
        Dim dLen_B As Double
        Dim dLen_J As Double
        Dim dCoreLen As Double
        Dim dRongGao As Double
        Dim dgaoduB As Double
        Dim dLen_Q2 As Double
        Dim dLen_Q1 As Double
        Dim dLen_A As Double

        Dim dXLen As Double
        Dim dYLen As Double
        Dim I As Integer
        Dim K As Integer
        Dim Q As Long
        ' A new drawer is created on each paint and bound to this paint's event args, so nothing
        ' drawn earlier carries over.
        m_clsDraw = New ClsDrawer
        m_clsDraw.e = e
        iLinTouNum = ComboBoxEdit17.SelectedIndex
        dLen_Q1 = c2dbl(ComboBoxEdit21.Text)
        dLen_Q2 = c2dbl(ComboBoxEdit19.Text)
        dLen_B = c2dbl(TextEdit51.Text)
        dXLen = 0

        If m_glngSign = 19 Then
            dRongGao = c2dbl(TextEdit4.Text) + c2dbl(TextEdit6.Text)
            ' The offset dgaoduB is used only when ComboBoxEdit6 is on index 0. Otherwise the
            ' inner pole line starts at zero.
            If ComboBoxEdit6.SelectedIndex = 0 Then
                dgaoduB = c2dbl(TextEdit5.Text)
            Else
                dgaoduB = 0
            End If
        Else
            dRongGao = c2dbl(TextEdit1.Text) + c2dbl(TextEdit40.Text)
            If ComboBoxEdit6.SelectedIndex = 0 Then
                dgaoduB = c2dbl(TextEdit2.Text)
            Else
                dgaoduB = 0
            End If

        End If

        dCoreLen = c2dbl(TextEdit10.Text)
        Q = Val(SpinEdit1.Text)
        dLen_J = c2dbl(TextEdit9.Text)
        dLen = c2dbl(TextEdit8.Text)
        dHeight = c2dbl(TextEdit11.Text)

        ' This line is drawn straight onto the graphics in raw pixels, before the coordinate
        ' system is set up. The LineP2P call that follows also runs before CreateCoordinate.
        e.Graphics.DrawLine(Pens.Yellow, 0, -10, 0, 10)
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(RGB(255, 255, 0)), 3)
        m_clsDraw.CreateCoordinate(Picture1.Width * 3 / 4, Picture1.Height * 1 / 2, 10, 10)
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(RGB(255, 255, 0)), 3)
        dHeight_A = 7.5
        ' The loop steps from 7.5 down to -7.5 in halves and draws 31 short slanted strokes along
        ' x = 0 as hatching.
        Do While dHeight_A >= -7.5
            m_clsDraw.LineEx(0, dHeight_A, 1.2, _
                                 315, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
            dHeight_A = dHeight_A - 0.5
        Loop
        '内排立杆线
        m_clsDraw.LineP2P(dgaoduB, 0, -1 * dRongGao, 0, ColorTranslator.ToWin32(RGB(255, 32, 0)), 3)

        m_clsDraw.LineP2P(0, 1, -1 * dRongGao, 1, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
        m_clsDraw.LineP2P(-1 * dRongGao, 1, -1 * dRongGao, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
        If dRongGao > 1 Then
            ' Ticks divide the length dRongGao. If its fraction exceeds 0.5, CInt rounds up and
            ' the length is split into equal parts, e.g. 3.7 gives ticks at 0.925, 1.85 and 2.775.
            ' Otherwise the first part takes the fraction, e.g. 3.3 gives 1.3, 2.3 and 3.3. The
            ' end tick from the line above closes either pattern.
            If dRongGao - Int(dRongGao) > 0.5 Then
                For I = 1 To Int(dRongGao)
                    dHeight_A = I * dRongGao / CInt(dRongGao)
                    m_clsDraw.LineP2P(-1 * dHeight_A, 1, -1 * dHeight_A, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                Next
            Else
                For I = 1 To Int(dRongGao)
                    dHeight_A = I + dRongGao - Int(dRongGao)
                    m_clsDraw.LineP2P(-1 * dHeight_A, 1, -1 * dHeight_A, 0, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
                Next
            End If

        End If

        If CheckEdit1.Checked Then
            If ComboBoxEdit11.SelectedIndex = 0 Then
                For I = 1 To Q
                    '内连墙杆
                    m_clsDraw.LineP2P(0, dCoreLen, -1 * ((I - 1) * dLen_J + dLen), 0, ColorTranslator.ToWin32(Color.White), 0)
                Next
            ElseIf ComboBoxEdit11.SelectedIndex = 1 Then
                For I = 1 To Q
                    ' With index 1, TextEdit10 is read as an angle in degrees. It is clamped below
                    ' 90 so that the tangent stays finite. For example, 45 degrees with dLen 2,
                    ' dLen_J 3 and I 2 gives a distance of 5 and a height of 5.
                    If dCoreLen >= 90 Then dCoreLen = 89.5
                    If dCoreLen < 0 Then dCoreLen = 0
                    dHeight_A = Math.Tan(dCoreLen * Math.PI / 180) * _
                                 ((I - 1) * dLen_J + dLen)

                    m_clsDraw.LineP2P(0, dHeight_A, -1 * ((I - 1) * dLen_J + dLen), 0, ColorTranslator.ToWin32(Color.White), 0)
                Next
            End If
        End If

        ' Braces mirror the tie logic below the axis (negative y), using TextEdit11 as either a
        ' height or an angle.
        If CheckEdit2.Checked Then
            If ComboBoxEdit12.SelectedIndex = 0 Then
                For I = 1 To Q
                    '分布斜杆
                    m_clsDraw.LineP2P(0, -1 * dHeight, -1 * ((I - 1) * dLen_J + dLen), 0, ColorTranslator.ToWin32(Color.White), 0)
                Next
            ElseIf ComboBoxEdit12.SelectedIndex = 1 Then
                For I = 1 To Q
                    If dHeight >= 90 Then dHeight = 89.5
                    If dHeight < 0 Then dHeight = 0
                    dHeight_A = Math.Tan(dHeight * Math.PI / 180) * _
                                  ((I - 1) * dLen_J + dLen)
                    m_clsDraw.LineP2P(0, -1 * dHeight_A, -1 * ((I - 1) * dLen_J + dLen), 0, ColorTranslator.ToWin32(Color.White), 0)
                Next
            End If
        End If
        dHeight_A = -1 * dLen_B
        ' dXLen is still zero here, so Not turns it into -1 and the inner pole line is always
        ' drawn.
        If Not dXLen Then m_clsDraw.LineP2P(dHeight_A, 0, dHeight_A, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
        ' dHeight is reused from here on as the outer pole position, -(dLen_B + dLen_Q1). The
        ' brace drawing is already finished.
        dHeight = (-1 * (dLen_B + dLen_Q1))
        m_clsDraw.LineP2P(dHeight, 0, dHeight, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
        dXLen = -1 * (dLen_B + dLen_Q1)
        dYLen = -1 * dLen_B
        m_clsDraw.LineP2P(dYLen, 0.5, dXLen, 0.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
        dLen_A = 0.5 + dLen_Q2
        ' Bars start at 0.5 + dLen_Q2 and step by dLen_Q2 until they pass 7.5. K caps the count at
        ' 31, which stops the loop when the step is zero or negative.
        K = 0
        Select Case iLinTouNum
            ' Indices 0 and 1 run every even K bar out to x = 0 and keep the odd ones between the
            ' two poles. For example, a step of 1.8 gives a full bar at 2.3, a short one at 4.1
            ' and a full one at 5.9.
            Case 0, 1
                Do While Not (dLen_A > 7.5 Or K > 30)
                    If Int(K / 2) = K / 2 Then
                        m_clsDraw.LineP2P(0, dLen_A, dXLen, dLen_A, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
                    Else
                        m_clsDraw.LineP2P(dYLen, dLen_A, dXLen, dLen_A, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
                    End If
                    dLen_A = dLen_A + dLen_Q2
                    K = K + 1
                Loop
            ' Index 2 runs every third bar (K = 0, 3, 6, …) out to x = 0. Any other index,
            ' including no selection, draws no bars.
            Case 2
                Do While Not (dLen_A > 7.5 Or K > 30)
                    If Int(K / 3) = K / 3 Then
                        m_clsDraw.LineP2P(0, dLen_A, dXLen, dLen_A, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
                    Else
                        m_clsDraw.LineP2P(dYLen, dLen_A, dXLen, dLen_A, ColorTranslator.ToWin32(RGB(0, 225, 0)), 0)
                    End If
                    dLen_A = dLen_A + dLen_Q2
                    K = K + 1
                Loop

        End Select

    End Sub

    ''' <summary>
    ''' Every repaint of Picture1 rebuilds the whole sketch from the current input values.
    ''' </summary>
    Private Sub Picture1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
        Call DrawPic(e)
    End Sub

    Private Sub frmXuanTiaoJSJ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The picture's edit value is cleared before ComboClick runs, so that only the painted
        ' sketch shows.
        Picture1.EditValue = ""
        ComboClick()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        ComboClick2()
    End Sub


End Class
