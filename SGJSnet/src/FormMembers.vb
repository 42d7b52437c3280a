' Members that the forms and report writers use and that none of their pieces declares.

Partial Public Class frmSuportTemplate
    Private mblnWK As Boolean '是否为外扣
    Public m_nGuiFan As Integer '规范
End Class

Partial Public Class frmSupportBan
    Private mblnWK As Boolean '是否为外扣
    Public m_nGuiFan As Integer '规范
End Class

Partial Public Class frmAlumWall
    Public m_nGuiFan As Integer '规范
End Class

Partial Public Class frmLianQ
    Dim strMatName As String '材料名称
    Dim nType As Integer '1:普通钢柱 2：普通钢梁 3.冷弯H型钢梁
    Dim strType As String
    Dim nGang As Integer '2.钢材牌号
    Dim strGang As String
    Dim fTubeD As Double '管径
    Dim fTubeT As Double '壁厚
    Dim fmat_ii As Double '截面惯性半径
    Dim fmat_AA As Double '截面积
    Dim fmat_ff As Double '抗压\弯强度设计值（MPa）
    Dim fPmax As Double '轴向承载力设计值Pmax(kN)
End Class

Partial Public Class Jsj_LunKou_BJ
    ' Turns on the check of each block's heading in the result file; off, blocks are read as they come.
    Private HasErr As Boolean
End Class

Partial Public Class Jsj_LunKou_XuanT_BJ
    ' Turns on the check of each block's heading in the result file; off, blocks are read as they come.
    Private omitCalBook As Boolean
End Class

Partial Public Class frmDbPanKouXT2021
    ' The book of the disc-lock cantilever scaffold: this form runs JS.exe PKXUANT like
    ' frmPanKouXT2021, whose book is type 402.
    Private Const gnSheet As Integer = 402

    Private Sub Sleep(ByVal dwMilliseconds As Integer)
        System.Threading.Thread.Sleep(dwMilliseconds)
    End Sub
End Class

Partial Public Class frmDbPanKouManTang2021
    ' As in frmPanKouManTang2021: the wind control's own check box is hidden and kept on.
    Private Sub setControl()
        With Wind_JSJ1
            CType(.CheckEdit1, Control).Visible = False
            .CheckEdit1.Checked = True
        End With
    End Sub

    ' The same file and engine run as frmPanKouManTang2021 (CAL_TPanKouManTang.DAT, JS.exe PKMANT).
    Private Function SaveDataToFile() As Boolean
        Return frmPanKouManTang2021.SaveDataToFile()
    End Function

    Private Sub loadpic()
        Dim myS As String
        myS = app.path
        If Strings.Right(myS, 1) = "\" Then
            myS = myS + "bmp\"
        Else
            myS = myS + "\bmp\"
        End If
        PictureEdit2.Image = Image.FromFile(myS + "SlabPKM.bmp")
    End Sub
End Class

Partial Class frmPanKouXT
    Dim mblnShangHai As Boolean

    ' As in frmBJLunKouXT: the tie-rod inputs follow CheckEdit1, the brace inputs CheckEdit2, and
    ' spacing and count are off only when neither is used.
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

    ' As in frmBJLunKouXT: the beam inputs are live only for a beam support (ComboBoxEdit6 = 0),
    ' and TextEdit7 only for its first kind (ComboBoxEdit9 = 0).
    Private Sub setControl2()
        If ComboBoxEdit6.SelectedIndex = 0 Then
            Label9.Enabled = True
            ComboBoxEdit9.Enabled = True
            ComboBoxEdit10.Enabled = True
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
End Class

Partial Public Class frmLunKouBeamGZ
    Private Function FileIsExist(ByVal strFile As String) As Boolean
        Return System.IO.File.Exists(strFile)
    End Function
End Class

Partial Public Class frmXuanTiaoJSJ
    ' Removes the beam diagrams JS.exe drew on an earlier run, so the book shows only this run's.
    Private Sub deletefile()
        Dim strPath As String = app.path
        If Strings.Right(strPath, 1) <> "\" Then strPath = strPath & "\"
        For Each strName As String In New String() {"CA_LBEAM.WMF", "MM_LBEAM.WMF", "QQ_LBEAM.WMF", "VV_LBEAM.WMF", "XT_LBEAM.WMF"}
            If Dir(strPath & strName) <> "" Then Kill(strPath & strName)
        Next
    End Sub
End Class

Partial Public Class frmDJSG_CSWD
    ' A row of the enclosure-layer table counts as empty when any of its cells is blank.
    Private Function CheckData(ByVal iRow As Integer) As Boolean
        For Each v As Object In dt.Rows(iRow).ItemArray
            If v Is Nothing OrElse IsDBNull(v) OrElse Trim(CStr(v)) = "" Then Return False
        Next
        Return True
    End Function
End Class

Partial Public Class frmBeamA
    ' This form's set-up and drawing members are not among its pieces; they follow
    ' frmLunKouBeamA, whose layout (JS.exe 707, book 50) it shares.
    Private Sub SetCombo(ByVal lngSign As Integer)
        m_glngSign = lngSign
        DrawWMFPic()
    End Sub

    Private Sub setControl(ByVal lngSign As Integer)
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

    ' The form writes no drawing project of its own, so nothing here stops the calculation.
    Private Function WriteProFile(ByVal CurTu As Integer) As Boolean
        Return False
    End Function

    Private Sub DrawWMFPic()
        On Error Resume Next
        Dim paramString, mstrPath As String
        mstrPath = app.path()
        If Strings.Right(mstrPath, 1) <> "\" Then mstrPath = mstrPath & "\"
        paramString = ComboBoxEdit7.Text
        paramString = paramString & ";" & TextEdit23.Text
        paramString = paramString & ";" & ButtonEdit6.Text
        paramString = paramString & ";" & ComboBoxEdit2.SelectedIndex + 7
        paramString = paramString & ";" & ComboBoxEdit8.Text
        paramString = paramString & ";" & TextEdit9.Text
        paramString = paramString & ";" & TextEdit14.Text
        paramString = paramString & ";" & TextEdit15.Text
        paramString = paramString & ";" & "60"
        paramString = paramString & ";" & "80"
        paramString = paramString & ";" & SpinEdit3.Text
        paramString = paramString & ";" & SpinEdit4.Text
        If ButtonEdit7.Text = "软件自动调整" Then
            paramString = paramString & ";" & "0"
        Else
            paramString = paramString & ";" & "1"
        End If
        paramString = paramString & ";" & mstrDis
        paramString = paramString & ";0;0"
        MdiMain.DRAWOUT(5, paramString, (mstrPath))
        If Dir(mstrPath & "yCAL_BEAM_H.WMF") <> "" Then
            AxImageShow1.ShowImage(mstrPath & "yCAL_BEAM_H.WMF")
        Else
            AxImageShow1.ClearPic()
        End If
    End Sub
End Class

Partial Module MdiW0
    ' The table of basic wind pressures by city is not in the code or its data: no value is
    ' found, and the caller then applies the code minimum of 0.3 kN/m².
    Private Function getW() As Double
        Return 0
    End Function

    Private Function getW_HZ() As Double
        Return 0
    End Function
End Module

Module 脚手架设置
    ' The key of the project the focused tree item belongs to; "" with no project open.
    Public Function 获取当前工程名() As String
        If mdlPublic.gstrCurPro Is Nothing Then Return ""
        Return mdlPublic.gstrCurPro
    End Function
End Module

Partial Module mdlPublic
    ' A name and its value, as the project tree collects a menu item's parents.
    Public Structure TypeValue
        Dim strName As String
        Dim strValue As String
    End Structure

    Public Function GetFreeFileNum() As Integer
        Return FreeFile()
    End Function
End Module
