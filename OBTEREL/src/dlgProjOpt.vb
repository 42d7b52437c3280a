' This dialog edits project-wide defaults held in shared variables. On load it copies Kt,
' fDef_OutV, fDef_TransZR, fDef_GX_deltaU, fDef_WMF_Type and fDef_PE_Type into the controls and
' attaches tooltips. OK validates the four numeric boxes through CheckData, marks the project
' dirty, writes the values back and closes, while Cancel closes without writing. A keypress filter
' limits the numeric boxes to digits, backspace and one decimal point, and a button can fill the
' working-temperature box from dlgK.
Imports DevExpress.XtraEditors.Controls
Imports Microsoft.VisualBasic.Compatibility

Friend Class dlgProjOpt
	Inherits DevExpress.XtraEditors.XtraForm
	
	
	Private Sub dlgProjOpt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		InputData()
		SetToolTips()
	End Sub
	
	Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		' Validation runs before setDirty, so a rejected entry leaves both the dirty flag and the
		' shared values untouched.
		If Not CheckData() Then Exit Sub
		MDIMain.setDirty(True)
		
		' Val reads the leading numeric part of the text, so "12.5" gives 12.5; CheckData has
		' already rejected anything outside its ranges.
		Kt = Val(txtWorkTem.Text)
		fDef_OutV = Val(txtOutV.Text)
		fDef_TransZR = Val(txtZR.Text)
		fDef_GX_deltaU = Val(txtDeltaU.Text)
		fDef_WMF_Type = Me.cmbWMFType.SelectedIndex
		' A checked box stores 0 and an unchecked box stores 1, the reverse of the mapping
		' InputData uses when loading.
		fDef_PE_Type = IIf(Me.cbPE.Checked, 0, 1)
		Me.Close()
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		'Load K
		Dim predRet As String
		predRet = OBTEREL.dlgK.ShowMe
		
		' If Canceled, Then Exit Sub
		If predRet <> "" Then
			' The returned value is shown with two decimals, so "1.5" appears as "1.50".
			txtWorkTem.Text = VB6.Format(predRet, "0.00")
		End If
	End Sub
	
	Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZR.KeyPress, txtWorkTem.KeyPress, txtOutV.KeyPress, txtDeltaU.KeyPress
		' Chr(8) is backspace, which is let through so the user can still delete characters.
		If Char.IsDigit(e.KeyChar) Or e.KeyChar = Chr(8) Or e.KeyChar = "." Then
			' A second decimal point is suppressed, so "1.2" cannot become "1.2.".
			If e.KeyChar = "." And CType(sender, TextBox).Text.Contains(".") Then
				e.Handled = True
			Else
				e.Handled = False
			End If
		Else
			e.Handled = True
		End If
	End Sub
	
	Private Sub InputData()
		txtWorkTem.Text = MyFloatToStr(Kt)
		txtOutV.Text = MyFloatToStr(fDef_OutV)
		txtZR.Text = MyFloatToStr(fDef_TransZR)
		txtDeltaU.Text = MyFloatToStr(fDef_GX_deltaU)
        Me.cmbWMFType.SelectedIndex = fDef_WMF_Type
        ' Stored type 0 checks the box, and any other value clears it.
        Me.cbPE.Checked = IIf(fDef_PE_Type = 0, True, False)
	End Sub
	
	Private Function CheckData() As Boolean
		' Checks run in order and return at the first failure, so only one message is shown. Here
		' 64.9 passes, while 0 and 65 are both rejected.
		If Val(txtWorkTem.Text) <= 0 Or Val(txtWorkTem.Text) >= 65 Then
            MsgBox("导线工作温度必须为大于0小于65的数字!", MsgBoxStyle.OkOnly, AppTitle)
            Return False
		End If
		
		If Val(txtOutV.Text) <= 0 Then
            MsgBox("场外线路电压必须为大于0的数字!", MsgBoxStyle.OkOnly, AppTitle)
			Return False
		End If
		
		' A factor of exactly 1.0 is accepted, and 0.99 is rejected.
		If Val(txtZR.Text) < 1 Then
            MsgBox("变压器增容系数不应小于1.0!", MsgBoxStyle.OkOnly, AppTitle)
			Return False
		End If
		
		' The upper bound is inclusive, so 1 passes and 1.01 is rejected.
		If Val(txtDeltaU.Text) <= 0 Or Val(txtDeltaU.Text) > 1 Then
            MsgBox("干线允许电压降△U必须为大于0小于等于1的数字!", MsgBoxStyle.OkOnly, AppTitle)
			Return False
		End If
		
		CheckData = True
		
	End Function
	
	Private Sub SetToolTips()
        Dim S As String

        ' Tip numbers 1 to 4 go to the outside-voltage, working-temperature, voltage-drop and
        ' capacity-factor boxes, in that order.
        S = SetTipText(1)
        ToolTip1.SetToolTip(txtOutV, S)
        S = SetTipText(2)
        ToolTip1.SetToolTip(txtWorkTem, S)
        S = SetTipText(3)
        ToolTip1.SetToolTip(txtDeltaU, S)
        S = SetTipText(4)
        ToolTip1.SetToolTip(txtZR, S)
        S = SetTipText(5)
        S = SetTipText(6)
        S = SetTipText(13)
        S = SetTipText(16)
        S = SetTipText(17)
        S = SetTipText(18)
        S = SetTipText(19)
        S = SetTipText(20)
        S = SetTipText(21)
        S = SetTipText(22)

	End Sub
	
	''' <summary>
	''' The return type is implicit Object, so a number outside 1 to 22 matches no case and returns
	''' Nothing.
	''' </summary>
	Private Function SetTipText(ByRef IType As Short)
		
		
		Select Case IType
			Case 1
				SetTipText = "输入场外电压,供选择变压器"
			Case 2
				SetTipText = "输入电缆允许持续载流量调整系数"
			Case 3
				SetTipText = "输入允许电压降(百分比)" & vbCrLf & "按允许电压降校核导线截面大小"
			Case 4
				SetTipText = "输入变压器增容系数" & vbCrLf & "变压器容量按增容系数选取"
			Case 5
				SetTipText = "设置变压器至总配电箱的导线长度" & vbCrLf & "计算该段线路上的电压降"
			Case 6
				SetTipText = "设置总配电箱的同期系数"
			Case 7
				SetTipText = "设置哪几级电路须设置漏电保护" & vbCrLf & "如:开关箱+总配箱,指开关箱和总配箱内设置漏电保护开关" & vbCrLf & "注:开关箱一定有漏电保护开关"
			Case 8
				SetTipText = "设置功率小于3.0kW的电机使用哪种开关" & vbCrLf & "注:功率不小于3.0kW的电机只能使用自动空气开关"
			Case 9
				SetTipText = "设置干线需要系数kx的默认值" & vbCrLf & "可以在各个干线中修改"
			Case 10
				SetTipText = "设置干线功率因数Cosφ的默认值" & vbCrLf & "可以在各个干线中修改"
			Case 11
				SetTipText = "设置分配箱需要系数kx的默认值" & vbCrLf & "可以在各个分配箱中修改"
			Case 12
				SetTipText = "设置分配箱功率因数Cosφ的默认值" & vbCrLf & "可以在各个分配箱中修改"
			Case 13
				SetTipText = "设置总线(变压器至总配电箱)使用导线的类别"
			Case 14
				SetTipText = "设置干线(总配电箱至分配电箱)使用导线的类别"
			Case 15
				SetTipText = "设置电机线(分配电箱至电机)使用导线的类别"
			Case 16
				SetTipText = "指定使用普通导线时,选用的敷设方式" & vbCrLf & "计算时根据敷设方式选取对应的安全截流量"
			Case 17
				SetTipText = "指定使用普通导线时,选用的线芯材料" & vbCrLf & "计算时从所有采用该种线芯材料的普通导线中自动选择"
			Case 18
				SetTipText = "指定使用普通导线时,选用的绝缘层材料" & vbCrLf & "计算时从所有采用该种绝缘层材料的普通导线中自动选择"
			Case 19
				SetTipText = "指定使用普通导线时,选用套管的直径"
			Case 20
				SetTipText = "指定使用成套电缆线时,选用的敷设方式" & vbCrLf & "计算时根据敷设方式选取对应的安全截流量"
			Case 21
				SetTipText = "指定使用成套电缆线时,选用的线芯材料" & vbCrLf & "计算时从所有采用该种线芯材料的成套电缆线中自动选择"
			Case 22
				SetTipText = "指定使用成套电缆线时,选用的绝缘层材料" & vbCrLf & "计算时从所有采用该种绝缘层材料的成套电缆线中自动选择"
		End Select
		
		
	End Function
End Class
