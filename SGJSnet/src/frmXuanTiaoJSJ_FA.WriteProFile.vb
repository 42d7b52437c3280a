' Writes the scaffold settings held in Data to TowFA.ini in the application folder, and redraws
' the form's preview picture. WriteProFile deletes any earlier file and then fills two sections.
' Info gets the figure number, the new flag, the picture name, the type and a rectangle string.
' Data gets values looked up in Data by parameter key, with most lengths multiplied by 1000. Each
' TextEdit change refreshes PictureEdit2, whose Paint handler hands drawing to DrawPic. The two
' FinishSel overrides copy gstrReturnVal into a popup editor and close its popup.
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Partial Public Class frmXuanTiaoJSJ_FA
    Inherits BaseForm

    ''' <summary>
    ''' Result is set to False first and to True only on the last line, so a True return means every
    ''' write ran. Nothing here catches exceptions, so a failed conversion or file error propagates
    ''' to the caller instead of returning False.
    ''' </summary>
    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, _
            Optional ByVal blnNew As Boolean = True, _
            Optional ByVal strName As String = "", Optional ByVal nType As Integer = 0) As Boolean

        ' WINIF carries the target file in Fname and the current section in Lpname, and WriString
        ' writes one key to that section. Lpname must therefore be switched before each group of
        ' keys.
        Dim IniStr As New WINIF
        WriteProFile = False

        Dim TempStr As String
        Dim strySTr As String

        Dim k As Integer
        Dim strHi As String
        Dim strhifa As String

        Dim strValue As String

        TempStr = app.path()
        ' Deleting the old file means keys skipped on this run cannot linger from an earlier run.
        ' For example, lngLanBi and lngLanHi are skipped when the wall-tie option is outside 0 to
        ' 2.
        If Dir(TempStr + "/TowFA.ini") <> "" Then
            File.Delete(TempStr + "/TowFA.ini")
        End If
        ' Fname is set before the first WriString, so every write below goes to this path.
        IniStr.Fname = TempStr + "/TowFA.ini"

        '*****************写模板测试信息************************************************
        '-----写测试信息
        IniStr.Lpname = "Info"
        ' The Integer and Boolean parameters are turned into text by implicit conversion, so
        ' BlnNew is written as True or False.
        strValue = CurTu
        IniStr.WriString("CurTu", strValue)
        strValue = blnNew
        IniStr.WriString("BlnNew", strValue)
        If strName = "" Then
            strValue = mstrFileName
        Else
            strValue = strName
        End If
        IniStr.WriString("strPicName", strValue)
        ''0 表示中间剪力撑 1 表示整体剪刀撑
        strValue = nType
        IniStr.WriString("m_JSJ_Type", strValue)
        ' The LianQiang07 picture gets a fixed rectangle string instead of mstrPicRect. This
        ' happens when it is passed as strName, or when strName is empty and it is the current
        ' mstrFileName.
        If (strName = "" AndAlso mstrFileName = "LianQiang07") OrElse strName = "LianQiang07" Then
            strValue = "8000,-2500,10700,360"
        Else
            strValue = mstrPicRect
        End If
        IniStr.WriString("strOther", strValue)

        '------------------------------BEGIN
        IniStr.Lpname = "Data"
        '1.悬挑式脚手架的搭设方式
        strValue = Data.getdata(Data.FindValue("悬挑式单双排脚手架类型", ""))
        IniStr.WriString("blnSuanPai", strValue)

        '2. 脚手架的步距 步距
        strValue = Data.getdata(Data.FindValue("悬挑式步距", ""))
        ' strHi keeps the unscaled step, because the hii loop divides raw unit heights by it. Only
        ' the written dblhi is multiplied by 1000. A non-numeric value here would make the
        ' implicit string-to-number conversion throw.
        strHi = strValue
        IniStr.WriString("dblhi", strValue * 1000)

        '3. 脚手架的楼层之间的参数 楼层高度
        strValue = Data.getdata(Data.FindValue("悬挑式楼层参数", ""))
        IniStr.WriString("Hi", strValue)

        '4. 脚手架的立杆纵距LB
        strValue = Data.getdata(Data.FindValue("悬挑式立杆的纵距", ""))
        ' strySTr keeps the unscaled longitudinal spacing as the divisor for the bii loop below.
        strySTr = strValue
        IniStr.WriString("dblbi", strValue * 1000)

        '5. 脚手架的立杆横距
        strValue = Data.getdata(Data.FindValue("悬挑式立杆的横距", ""))
        IniStr.WriString("dblPi", strValue * 1000)

        '6. 脚手架的横向水平杆伸出长度的距离
        strValue = Data.getdata(Data.FindValue("悬挑式横向水平杆外伸长度", ""))
        IniStr.WriString("DisToWall", strValue * 1000)

        '7. 支顶点的具体布置情况
        strValue = Data.getdata(Data.FindValue("悬挑式横杆布置", ""))
        IniStr.WriString("lngBigUP", strValue)

        '8. 悬挑式脚手架水平支撑梁锚固长度
        strValue = Data.getdata(Data.FindValue("悬挑式水平支撑梁锚固长度", ""))
        IniStr.WriString("MGLeng", strValue * 1000)

        '9. 悬挑式脚手架水平支撑梁悬挑长度
        strValue = Data.getdata(Data.FindValue("悬挑式水平支撑梁悬挑长度", ""))
        IniStr.WriString("XTLeng", strValue * 1000)

        '10.悬挑式脚手架阳台作为锚固长度
        strValue = Data.getdata(Data.FindValue("悬挑式阳台作为锚固长度", ""))
        IniStr.WriString("YTLeng", strValue * 1000)

        '11.悬挑式脚手架搭设高度
        strValue = Data.getdata(Data.FindValue("悬挑式脚手架搭设高度", ""))
        IniStr.WriString("H", strValue * 1000)

        '若是图3.3.3-8,则计算弹,若是图3.3.3-9,则不计算弹,通过全局变量判断 cBZT
        If glngSign = 19 Then
            '整体剪刀撑的不计算纵向水平杆
            strValue = "0"
        Else
            strValue = "1"
        End If
        ' blnCiLiang is 0 only when glngSign is 19, the same case that forces lngJiBei to 1 a few
        ' lines below.
        IniStr.WriString("blnCiLiang", strValue)

        '12.悬挑式主梁的截面
        strValue = Data.getdata(Data.FindValue("悬挑式截面特征", ""))
        IniStr.WriString("lngJieMian", strValue)

        '13. 悬挑式次梁的截面
        strValue = Data.getdata(Data.FindValue("悬挑式次梁截面特征", ""))
        IniStr.WriString("lngCLJieMian", strValue)

        '14. 悬挑式每几倍布置次梁
        strValue = Data.getdata(Data.FindValue("主梁间距几倍于立杆间距", ""))
        If glngSign = 19 Then
            '整体剪刀撑的不计算纵向水平杆
            strValue = 1
        End If
        ' When glngSign is 19, the looked-up multiple is discarded and 1 is written.
        IniStr.WriString("lngJiBei", strValue)


        '*************各模板的区域布置步数
        strValue = Data.getdata(Data.FindValue("悬挑式各脚手架单元的步数", ""))
        ' strhifa is reset before each list, so an empty or missing list writes an empty hii value
        ' rather than leftover text.
        strhifa = ""
        For j As Integer = 1 To getNumStr(strValue, ",")
            ' k is 1 when the quotient has a fractional part, so the count is rounded up. For
            ' example, 10 m with a 1.8 m step gives Int(5.55)+1 = 6, while 4.5 m with a 1.5 m step
            ' gives 3.
            If Int(c2dbl(GetSubStr(strValue, j, ",")) / strHi) < Math.Round(c2dbl(GetSubStr(strValue, j, ",")) / strHi, 6) Then
                k = 1
            Else
                k = 0
            End If
            ' The first count is assigned directly, with no leading space. Later counts pass
            ' through Str, which puts a space before non-negative numbers, so the result looks
            ' like "6, 3".
            If strhifa = "" Then
                strhifa = Int(c2dbl(GetSubStr(strValue, j, ",")) / strHi) + k
            Else
                strhifa += "," + Str(Int(c2dbl(GetSubStr(strValue, j, ",")) / strHi) + k)
            End If
        Next j
        IniStr.WriString("hii", strhifa)

        '*********悬挑式模板的区域布置跨数*******************************
        '--将把表中的每个脚手架单元的跨数填入[Data].bii=2,2,3,4
        strValue = Data.getdata(Data.FindValue("悬挑式各脚手架单元的跨数", ""))
        strhifa = ""
        For j As Integer = 1 To getNumStr(strValue, ",")
            ' Uses the same round-up rule as the step counts, with the spacing as divisor. For
            ' example, 4 with a spacing of 1.5 gives Int(2.67) = 2, which is below 2.666667, so 3
            ' spans are written. Rounding to 6 places keeps float noise such as 3.0000000001 from
            ' adding an extra span.
            If Int(c2dbl(GetSubStr(strValue, j, ",")) / strySTr) < Math.Round(c2dbl(GetSubStr(strValue, j, ",")) / strySTr, 6) Then
                k = 1
            Else
                k = 0
            End If
            If strhifa = "" Then
                strhifa = Int(c2dbl(GetSubStr(strValue, j, ",")) / strySTr) + k
            Else
                strhifa += "," + Str(Int(c2dbl(GetSubStr(strValue, j, ",")) / strySTr) + k)
            End If
        Next j
        IniStr.WriString("bii", strhifa)

        '15. 悬挑式连墙件布置
        strValue = Data.getdata(Data.FindValue("悬挑式连墙件布置", ""))
        ' The string value is compared with the integers 0, 1 and 2 by implicit conversion. Any
        ' other value writes neither lngLanBi nor lngLanHi.
        Select Case strValue
            Case Is = 0
                IniStr.WriString("lngLanBi", "2")
                IniStr.WriString("lngLanHi", "2")
            Case Is = 1
                IniStr.WriString("lngLanBi", "3")
                IniStr.WriString("lngLanHi", "2")
            Case Is = 2
                IniStr.WriString("lngLanBi", "3")
                IniStr.WriString("lngLanHi", "3")
        End Select '---------------------------------------16. 悬挑式各脚手架单元的连墙件分布是否交错
        strValue = Data.getdata(Data.FindValue("悬挑式各脚手架连墙件的分布", ""))
        IniStr.WriString("BlnJiaoCuo", strValue)

        '17.悬挑式是否双排脚手架
        strValue = Data.getdata(Data.FindValue("悬挑式单双排脚手架类型", ""))
        IniStr.WriString("blnSuanPai", strValue)

        '18.悬挑式第一道支撑与墙的距离
        strValue = Data.getdata(Data.FindValue("悬挑式第一道支撑与墙的距离", ""))
        IniStr.WriString("dblZiDisWall", strValue * 1000)
        strValue = Data.getdata(Data.FindValue("悬挑式上部拉绳点与墙支点的距离", ""))

        ' When the upper ropes are flagged parallel (1), dblLaWall is written unscaled. Otherwise
        ' it is multiplied by 1000. The value was read just above, before this flag is checked.
        If Data.getdata(Data.FindValue("悬挑式上部是否钢绳平行", "")) = 1 Then
            IniStr.WriString("dblLaWall", strValue)
        Else
            IniStr.WriString("dblLaWall", strValue * 1000)
        End If
        strValue = Data.getdata(Data.FindValue("悬挑式上部是否钢绳平行", ""))
        IniStr.WriString("blnLaPX", strValue)

        strValue = Data.getdata(Data.FindValue("悬挑式支撑数量", ""))
        IniStr.WriString("lngNum", strValue)

        strValue = Data.getdata(Data.FindValue("悬挑式支撑间距", ""))
        IniStr.WriString("lngDis", strValue * 1000)

        strValue = Data.getdata(Data.FindValue("悬挑式下部是否支杆平行", ""))
        IniStr.WriString("blnZiPX", strValue)

        strValue = Data.getdata(Data.FindValue("悬挑式下部支点与墙支点的距离", ""))
        ' Same rule as dblLaWall: a parallel lower strut flag of 1 writes dblZiWall as read, any
        ' other flag scales it by 1000.
        If Data.getdata(Data.FindValue("悬挑式下部是否支杆平行", "")) = 1 Then
            IniStr.WriString("dblZiWall", strValue)
        Else
            IniStr.WriString("dblZiWall", strValue * 1000)
        End If

        ' 上层是否有钢绳
        strValue = Data.getdata(Data.FindValue("悬挑式上部是否布置钢绳", ""))
        IniStr.WriString("blnLa", strValue)
        ''下层是否有撑杆
        strValue = Data.getdata(Data.FindValue("悬挑式下部是否布置支杆", ""))
        IniStr.WriString("blnZi", strValue)

        IniStr = Nothing
        WriteProFile = True
    End Function

    ''' <summary>
    ''' All drawing of the preview happens here, so any change that should show up in the picture
    ''' only needs to trigger a repaint.
    ''' </summary>
    Private Sub PictureEdit2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureEdit2.Paint
        DrawPic(e)
    End Sub

    ''' <summary>
    ''' Refresh invalidates the picture and repaints it at once, so each of these handlers redraws
    ''' the preview through DrawPic as soon as its editor's value changes.
    ''' </summary>
    Private Sub TextEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit5.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit6_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit6.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit7.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit8_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit8.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit10_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit10.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit11_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit11.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit12_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit12.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit13_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit13.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit15_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit15.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    Private Sub TextEdit16_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit16.EditValueChanged
        PictureEdit2.Refresh()
    End Sub

    ' 选择节点
    Public Overrides Sub FinishSelDraw()
        ' An empty gstrReturnVal leaves both the text and the open popup untouched, so cancelling
        ' a node selection keeps the current value.
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub
    ' 选择截面
    Public Overrides Sub FinishSelJM()
        ' Same as FinishSelDraw, but the selected section goes into PopupContainerEdit2.
        If gstrReturnVal <> "" Then
            PopupContainerEdit2.Text = gstrReturnVal
            PopupContainerEdit2.ClosePopup()
        End If
    End Sub
End Class
