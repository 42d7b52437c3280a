''' <summary>
''' 绘图处理
''' </summary>
Public Class ClsDrawer
    ''' <summary>
    ''' Logical-space point that UpdateCoordinate turns into a screen Point.
    ''' </summary>
    Public Structure CooPoint
        Dim X As Double
        Dim Y As Double
    End Structure
    ''' <summary>
    ''' Screen pixel position of the logical origin (0,0), set by CreateCoordinate.
    ''' </summary>
    Private m_OriginPoint As Point  '原点
    ''' <summary>
    ''' Pixels per logical unit along X; UpdateCoordinate multiplies logical X by it.
    ''' </summary>
    Private m_lngScaleX As Double  'X缩放,屏幕转逻辑单位
    Private m_lngScaleY As Double  'Y缩放
    ''' <summary>
    ''' Logical length that maps to 15 pixels (15 / scale). Symbol sizes are given as multiples of
    ''' it, so ticks, offsets and gaps keep the same on-screen size at any zoom. Example: with scale
    ''' 0.5 it is 30 logical units, and 30 × 0.5 = 15 px.
    ''' </summary>
    Private mConstTimesX As Double
    Private mConstTimesY As Double
    ''' <summary>
    ''' Must be set to the current paint event before any drawing call, because every method draws
    ''' through e.Graphics.
    ''' </summary>
    Public e As System.Windows.Forms.PaintEventArgs
    ''' <summary>
    ''' One pen shared by all lines; LineP2P overwrites its color and width on every call, so no
    ''' call inherits the previous style.
    ''' </summary>
    Private CurPen As New System.Drawing.Pen(Drawing.Color.AliceBlue)
    ''' <summary>
    ''' Y轴缩小到屏幕坐标系
    ''' </summary>
    Public Sub CreateCoordinate(lngX0 As Long, lngY0 As Double, lngScaleX As Double, lngScaleY As Double)
        ' CreateCoordinate must run before drawing, and the scales must be nonzero so the 15-pixel
        ' unit stays finite. CInt rounds the origin to whole pixels.
        m_OriginPoint.X = CInt(lngX0)
        m_OriginPoint.Y = CInt(lngY0)
        m_lngScaleX = lngScaleX
        m_lngScaleY = lngScaleY
        mConstTimesX = 15 / m_lngScaleX
        mConstTimesY = 15 / m_lngScaleY
    End Sub
    ''' <summary>
    ''' Y轴缩小到屏幕坐标系
    ''' </summary>
    Private Function UpdateCoordinate(PointT As CooPoint) As Point
        Dim NewPoint As Point
        ' Scaling is rounded per point, so both ends of a line are rounded independently.
        NewPoint.X = CInt(m_lngScaleX * PointT.X)
        NewPoint.Y = CInt(m_lngScaleY * PointT.Y)
        '屏幕坐标转绘图坐标，只能在看到屏幕后才能用！！！
        NewPoint.X = NewPoint.X + m_OriginPoint.X
        ' Screen Y grows downward, so logical Y is subtracted from the origin and positive Y
        ' points up. Example: origin (100,400), scale 2, point (10,5) gives screen (120,390).
        NewPoint.Y = m_OriginPoint.Y - NewPoint.Y
        UpdateCoordinate = NewPoint
    End Function
    ''' <summary>
    ''' 直线
    ''' </summary>
    Public Sub LineP2P(X1 As Double, Y1 As Double, X2 As Double,
                       Y2 As Double, Optional lngColor As Long = 0, Optional lngWidth As Long = 0)
        Dim P1 As CooPoint
        P1.X = X1 : P1.Y = Y1
        Dim P2 As CooPoint
        P2.X = X2 : P2.Y = Y2
        Dim CurP1 As Point = UpdateCoordinate(P1)
        Dim CurP2 As Point = UpdateCoordinate(P2)
        ' The color is a Win32 COLORREF, so the default 0 gives black here.
        CurPen.Color = ColorTranslator.FromWin32(CInt(lngColor))
        CurPen.Width = lngWidth
        e.Graphics.DrawLine(CurPen, CurP1.X, CurP1.Y, CurP2.X, CurP2.Y)

    End Sub
    ''' <summary>
    ''' line基本命令
    ''' </summary>
    Public Sub LineEx(X1 As Double, Y1 As Double, lngLength As Double,
                              lngAngle As Long, Optional lngColor As Long = 0, Optional lngWidth As Long = 0)
        Dim X2 As Double, Y2 As Double
        ' The angle is in degrees, measured counterclockwise in logical space because Y points up.
        ' Example: (0,0), length 10, angle 90 ends near (0,10).
        X2 = X1 + lngLength * Math.Cos(lngAngle * Math.PI / 180)
        Y2 = Y1 + lngLength * Math.Sin(lngAngle * Math.PI / 180)
        LineP2P(X1, Y1, X2, Y2, lngColor, lngWidth)
    End Sub


    ''' <summary>
    ''' 打断线符号
    ''' </summary>
    Public Sub DrawBreakline(X1 As Double, Y1 As Double,
                         X2 As Double, Y2 As Double, Optional lngColor As Long = 0)
        Dim mConstLine1 As Double
        ' 0 means "use the default green", so black cannot be requested through this parameter.
        If lngColor = 0 Then lngColor = ColorTranslator.ToWin32(RGB(0, 255, 0))
        mConstLine1 = 1 * mConstTimesX
        ' This is the X midpoint; a gap one unit wide is left around it for the zigzag.
        Dim midlength As Double = X1 + (X2 - X1) / 2
        ' Each side segment runs 0.8 units past its endpoint, out to the gap edge.
        LineP2P(X1 - 0.8 * mConstTimesX, Y1, midlength - mConstLine1 / 2, Y2, lngColor)
        LineP2P(midlength + mConstLine1 / 2, Y1, X2 + 0.8 * mConstTimesX, Y2, lngColor)
        ' These two half-unit ticks and the diagonal between their tips form the break's zigzag
        ' across the gap.
        LineP2P(midlength - mConstLine1 / 2, Y2, midlength - mConstLine1 / 2, Y2 + 0.5 * mConstTimesY, lngColor)
        LineP2P(midlength + mConstLine1 / 2, Y1, midlength + mConstLine1 / 2, Y1 - 0.5 * mConstTimesY, lngColor)
        LineP2P(midlength - mConstLine1 / 2, Y2 + 0.5 * mConstTimesY, midlength + mConstLine1 / 2, Y1 - 0.5 * mConstTimesY, lngColor)
    End Sub
    ''' <summary>
    ''' 写文字
    ''' </summary>
    Public Sub WriteText(X1 As Double, Y1 As Double,
                         strText As String, lngColor As Brush,
                         Optional lngAngle As Long = 0, Optional Size As Long = 12)
        ' A size of 0 falls back to the default 12-point Arial.
        If Size = 0 Then Size = 12
        Dim P1 As CooPoint
        Using sFont As Font = New Font("Arial", Size)
            P1.X = X1 : P1.Y = Y1
            Dim CurP1 As Point = UpdateCoordinate(P1)
            ' The converted point is the top-left corner of the text, and the text is turned
            ' counterclockwise about it by lngAngle degrees.
            Dim gState As Drawing2D.GraphicsState = e.Graphics.Save()
            e.Graphics.TranslateTransform(CurP1.X, CurP1.Y)
            ' RotateTransform turns clockwise on screen, so the angle is negated to match the
            ' counterclockwise logical convention used by LineEx.
            e.Graphics.RotateTransform(-CSng(lngAngle))
            e.Graphics.DrawString(strText, sFont, lngColor, 0, 0)
            e.Graphics.Restore(gState)
        End Using

    End Sub
    '绘制引线标注1
    Public Sub DrawLabelLine2(X1 As Double, Y1 As Double,
                    X2 As Double, Y2 As Double, strText As String, BruColor As Brush, Optional lngColor As Long = 0, Optional lngAngle As Long = 0)
        Dim strWidth As Double
        If lngColor = 0 Then lngColor = ColorTranslator.ToWin32(RGB(0, 255, 0))
        ' Nothing is drawn when c2dbl of the text is 0.
        If c2dbl(strText) = 0 Then
            Exit Sub
        End If

        ' This estimates the text width from LenB of the text, at 0.6 units per count, in logical
        ' X.
        strWidth = LenB(strText) * 0.6 * mConstTimesX
        ' The horizontal dimension line sits 1.2 units below the measured points and extends 0.2
        ' past each end; the extension lines below run from 0.2 to 1.4 units down.
        LineP2P(X1 - 0.2 * mConstTimesX, Y1 - 1.2 * mConstTimesY, X2 + 0.2 * mConstTimesX, Y2 - 1.2 * mConstTimesY, lngColor)
        LineP2P(X1, Y1 - 0.2 * mConstTimesY, X1, Y1 - 1.4 * mConstTimesY, lngColor)
        LineP2P(X2, Y2 - 0.2 * mConstTimesY, X2, Y2 - 1.4 * mConstTimesY, lngColor)
        'line替换
        LineEx(X1, Y1 - 1.2 * mConstTimesY, 0.2 * mConstTimesX, 135, lngColor, 2)
        LineEx(X1, Y1 - 1.2 * mConstTimesY, 0.2 * mConstTimesX, 315, lngColor, 2)
        LineEx(X2, Y2 - 1.2 * mConstTimesY, 0.2 * mConstTimesX, 135, lngColor, 2)
        LineEx(X2, Y2 - 1.2 * mConstTimesY, 0.2 * mConstTimesX, 315, lngColor, 2)

        ' This centers the text between the points. Example: X1=0, X2=100, width 20 gives X1=40.
        X1 = (Abs(X2 - X1) - strWidth) / 2 + Min(X2, X1)

        ' The text's top-left sits 0.2 below the points, so it hangs down toward the dimension
        ' line.
        Call WriteText(X1, Y1 - 0.2 * mConstTimesY, strText, BruColor)

    End Sub
    '绘制引线标注2
    Public Sub DrawLabelLine3(X1 As Double, Y1 As Double,
                    X2 As Double, Y2 As Double, strText As String, BruColor As Brush, Optional lngColor As Long = 0, Optional lngAngle As Long = 0)
        Dim strWidth As Double
        If lngColor = 0 Then lngColor = ColorTranslator.ToWin32(RGB(0, 255, 0))
        ' The width is measured along Y, because this label's text is rotated to run vertically.
        strWidth = LenB(strText) * 0.6 * mConstTimesY

        ' This mirrors DrawLabelLine1 on the right: the vertical dimension line sits 1.2 units
        ' right of the points.
        LineP2P(X1 + 1.2 * mConstTimesX, Y1 + 0.2 * mConstTimesY, X2 + 1.2 * mConstTimesX, Y2 - 0.2 * mConstTimesY, lngColor)
        LineP2P(X1 + 0.2 * mConstTimesX, Y1, X1 + 1.5 * mConstTimesX, Y1, lngColor)
        LineP2P(X2 + 0.2 * mConstTimesX, Y2, X2 + 1.5 * mConstTimesX, Y2, lngColor)
        'line替换
        LineEx(X1 + 1.2 * mConstTimesX, Y1, 0.2 * mConstTimesX, 135, lngColor, 2)
        LineEx(X1 + 1.2 * mConstTimesX, Y1, 0.2 * mConstTimesX, 315, lngColor, 2)
        LineEx(X2 + 1.2 * mConstTimesX, Y2, 0.2 * mConstTimesX, 135, lngColor, 2)
        LineEx(X2 + 1.2 * mConstTimesX, Y2, 0.2 * mConstTimesX, 315, lngColor, 2)
        ' With 90-degree rotation the anchor is the text's lower end and the text runs upward.
        ' Example: Y from 0 to 100 with width 20 anchors at 40 and spans 40 to 60.
        Y1 = (Abs(Y2 - Y1) - strWidth) / 2 + Min(Y2, Y1)
        Call WriteText(X1, Y1, strText, BruColor, 90)

    End Sub


    ''' <summary>
    ''' 画矩形
    ''' </summary>
    ''' <param name="X1">x1坐标</param>
    ''' <param name="Y1">Y1坐标</param>
    ''' <param name="X2">x2坐标</param>
    ''' <param name="Y2">Y2坐标</param>
    ''' <param name="lngColor">线颜色</param>
    ''' <param name="lngWidth">线宽</param>
    Public Sub DrawRect(X1 As Double, Y1 As Double, X2 As Double, Y2 As Double,
                        Optional lngColor As Long = 0, Optional lngWidth As Long = 0)
        '以x1,y1为参考点
        If lngColor = 0 Then lngColor = ColorTranslator.ToWin32(RGB(0, 255, 0))
        ' The corners may be given in any order, because the four edges connect every pairing of
        ' the given X and Y.
        LineP2P(X1, Y1, X2, Y1, lngColor, lngWidth)
        LineP2P(X1, Y1, X1, Y2, lngColor, lngWidth)
        LineP2P(X2, Y1, X2, Y2, lngColor, lngWidth)
        LineP2P(X1, Y2, X2, Y2, lngColor, lngWidth)
    End Sub

    ''' <summary>
    ''' 标高符号
    ''' </summary>
    ''' <param name="X1">横轴起</param>
    ''' <param name="Y1">纵轴起</param>
    ''' <param name="strText">标高值 </param>
    ''' <param name="lngWidth">标高线长</param>
    ''' <param name="lngAngle">标高沿线角度</param>
    Public Sub DrawLevelSign(X1 As Double, Y1 As Double, strText As String, lngWidth As Double, BruColor As Brush,
                         Optional lngColor As Long = 0, Optional lngAngle As Long = 0)
        '绘制倒立小三角
        LineP2P(X1 - 0.5 * mConstTimesX, Y1 + 0.5 * mConstTimesY, X1 + lngWidth, Y1 + 0.5 * mConstTimesY, lngColor, 0)
        LineP2P(X1, Y1, X1 - 0.5 * mConstTimesX, Y1 + 0.5 * mConstTimesY, lngColor, 0)
        LineP2P(X1, Y1, X1 + 0.5 * mConstTimesX, Y1 + 0.5 * mConstTimesY, lngColor, 0)
        ' The text's top-left sits 1.5 units above the apex, so the value appears above the top
        ' edge.
        WriteText(X1 + 0.4 * mConstTimesX, Y1 + 1.5 * mConstTimesY, strText, BruColor, 0)

    End Sub

    ''' <summary>
    ''' 绘制引线标注1
    ''' </summary>
    Public Sub DrawLabelLine1(X1 As Double, Y1 As Double,
                              X2 As Double, Y2 As Double, strText As String,
                              BruColor As Brush,
                              Optional lngColor As Long = 0,
                              Optional lngAngle As Long = 0)
        Dim strLanguageNum As Double
        If lngColor = 0 Then lngColor = ColorTranslator.ToWin32(RGB(0, 255, 0))
        ' The width is taken along Y for vertical text, as in DrawLabelLine3.
        strLanguageNum = LenB(strText) * 0.6 * mConstTimesY
        ' The dimension line sits 1.2 units left of the points and is shortened by 0.2 at each end
        ' in Y.
        LineP2P(X1 - 1.2 * mConstTimesX,
                        Y1 + 0.2 * mConstTimesY,
                        X2 - 1.2 * mConstTimesX,
                        Y2 - 0.2 * mConstTimesY, lngColor)
        LineP2P(X1 - 0.2 * mConstTimesX,
                Y1,
                X1 - 1.5 * mConstTimesX,
                Y1, lngColor)
        LineP2P(X2 - 0.2 * mConstTimesX,
                       Y2,
                       X2 - 1.5 * mConstTimesX,
                       Y2, lngColor)
        'line替换
        LineEx(X1 - 1.2 * mConstTimesX, Y1, 0.2 * mConstTimesX, 135, lngColor, 2)
        LineEx(X1 - 1.2 * mConstTimesX, Y1, 0.2 * mConstTimesX, 315, lngColor, 2)
        LineEx(X2 - 1.2 * mConstTimesX, Y2, 0.2 * mConstTimesX, 135, lngColor, 2)
        LineEx(X2 - 1.2 * mConstTimesX, Y2, 0.2 * mConstTimesX, 315, lngColor, 2)

        ' This centers the rotated text along Y, as in DrawLabelLine3.
        Y1 = (Abs(Y2 - Y1) - strLanguageNum) / 2 + Min(Y2, Y1)

        ' The anchor is 2.4 units left of the points, and the rotated text extends rightward
        ' toward the dimension line at 1.2.
        Call WriteText(X1 - 1.2 * mConstTimesX - 1.2 * mConstTimesX, Y1, strText, BruColor, 90)

    End Sub


End Class
