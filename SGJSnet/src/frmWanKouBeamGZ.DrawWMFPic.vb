Option Strict Off
Option Explicit On

Partial Public Class frmWanKouBeamGZ
	Inherits SGJSnet.BaseForm
	
	''' <summary>
	''' Builds a ';'-joined parameter string from the form's fields and passes it to MdiMain.DRAWOUT
	''' with code 7. It then reloads yCAL_BEAM_H.WMF from the program folder into PictureEdit1. Each
	''' edit handler below, the load handler, Calc, and the ComboBoxEdit2 and ButtonEdit7 handlers
	''' call it, so the diagram follows every change. Because of On Error Resume Next, a failing
	''' step is skipped silently and the previous picture stays.
	''' </summary>
	Private Sub DrawWMFPic()
		'用来显示工况的示意图
		
		'---------------------------
        On Error Resume Next
        Dim nIndex As Long
		Dim nWidth As Integer
		
		Dim Param As String
        Dim WMFShiYi As String
        Dim strPath As String
		
        strPath = MdlPublic.app.path()
        ' Adds a trailing backslash so that the file name can be appended directly.
        If (Strings.Right(strPath, 1) <> "\") Then
            strPath = strPath & "\"
        End If
		nIndex = 0
        ' Param is a ';'-joined list read by position, so adding or moving a field shifts every
        ' field after it.
        Param = ButtonEdit3.Text
        Param = Param & ";" & TextEdit23.Text
        Param = Param & ";" & ButtonEdit4.Text


        ' Maps the combo position to a width starting at 7: index 0 gives 7 and index 3 gives 10.
        ' No selection gives index -1, which is raised back to 7.
        nWidth = ComboBoxEdit2.SelectedIndex + 7
        If nWidth < 7 Then
            nWidth = 7
        End If
        Param = Param & ";" & nWidth

        Param = Param & ";" & ButtonEdit5.Text '阴影线

        Param = Param & ";" & TextEdit9.Text  'H1:墙身高度

        Param = Param & ";" & TextEdit14.Text
        Param = Param & ";" & TextEdit15.Text


        ' Fixed values for positions 9 and 10 of the 17 fields.
        Param = Param & ";" & 60
        Param = Param & ";" & 80

        Param = Param & ";" & SpinEdit3.Text  '梁长
        Param = Param & ";" & SpinEdit4.Text  '梁高

        '纵筋与箍筋间距设置
        If ButtonEdit7.Text = "软件自动调整" Then
            ' Position 13 is 0 for automatic spacing and 1 for any other ButtonEdit7 text. In the
            ' latter case the spacing list in position 14 is the one chosen in the adjustment
            ' dialog.
            Param = Param & ";" & 0
        Else
            Param = Param & ";" & 1
        End If

        ' mstrDis holds the spacing list returned by the dialog opened from
        ' ButtonEdit7_ButtonClick.
        Param = Param & ";" & mstrDis  '标注
        Param = Param & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex '加密区箍筋排法
        Param = Param & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex '非加密密区箍筋排法
        Param = Param & ";" & 0

        ' DRAWOUT receives only the folder; the check below looks for yCAL_BEAM_H.WMF in that same
        ' folder.
        WMFShiYi = strPath

        MdiMain.DRAWOUT(7, Param, WMFShiYi)


        ' The image is loaded only if the file exists in the program folder; otherwise the old
        ' image is kept.
        If Dir(strPath & "yCAL_BEAM_H.WMF") <> "" Then
            Dim oldImage As System.Drawing.Image = PictureEdit1.Image
            ' ReadAllBytes closes the file before the image is built, so the file stays unlocked
            ' and the next DRAWOUT call can overwrite it.
            PictureEdit1.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(strPath & "yCAL_BEAM_H.WMF")))
            ' If FromStream fails, Resume Next lands here with the old image still assigned, and
            ' the IsNot test keeps it from being disposed.
            If oldImage IsNot Nothing AndAlso PictureEdit1.Image IsNot oldImage Then
                oldImage.Dispose()
            End If
        End If
		
		
		
	End Sub
	
	''' <summary>
	''' mstrParam stores text, post count, spacing and flag, in that order. If the post count now
	''' differs from the one the manual spacing was made for, spacing falls back to automatic.
	''' </summary>
	Private Sub SpinEdit3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.Leave
		'如果改变间距的话
		
		If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            ' Setting this text raises ButtonEdit7_EditValueChanged, which redraws the diagram.
            ButtonEdit7.Text = "软件自动调整"
            ' Replace changes every occurrence of the manual-spacing text in mstrParam, not just
            ' the first one.
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
		End If
	End Sub
	
	Private Sub TextEdit23_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit23.Leave
		
		
	End Sub
	
    Private Sub ButtonEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit3.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub TextEdit23_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub ButtonEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub ButtonEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub ButtonEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit5.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub TextEdit15_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub
	
	''' <summary>
	''' The diagram is redrawn before the post count is checked. With one post there is no inner gap
	''' to adjust, so the spacing button is disabled.
	''' </summary>
	Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
        '排数
        If CInt(SpinEdit3.Text) = 1 Then
            ButtonEdit7.Enabled = False
        Else
            ButtonEdit7.Enabled = True
        End If
    End Sub
	
    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub PopupContainerEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub
	
    Private Sub PopupContainerEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub
	
	''' <summary>
	''' Writes the report with code 808 straight away, without the checks and JS.exe run that Calc
	''' performs before its own report.
	''' </summary>
	Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        '导出计算书
        gclsOutPut.WriteBook(MdlPublic.app.path() & "\bmp\", MdlPublic.app.path() & "\", 808, Me, "")

    End Sub
	
    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub
End Class
