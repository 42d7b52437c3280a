' Writes the door-frame scaffold inputs to a plain text data file in the CFG folder, and handles
' the form's load and a few editor events. SaveDataToFile looks up each named input with
' FindValue, passes it through getdata, formats it with formatStr and writes one value per line in
' a fixed order. The load handler and the ComboBoxEdit8 handler both run SetControl, so the form's
' controls are set up once on load and again whenever that selection changes. The two button
' handlers fetch a value from a modal table dialog and show a usage hint.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmDoorSpec
    Inherits SGJSnet.BaseForm

    Private Function SaveDataToFile() As Boolean
        ' Any runtime error from here on jumps to reporterror, which shows the error text, closes
        ' the file number and returns False.
        On Error GoTo reporterror
        Dim i As Integer
        Dim blnCopy As Boolean
        Dim fnPath As String

        fnPath = getCFGPath()
        ' An empty path means no CFG install was found, so nothing is written and the caller gets
        ' False.
        If fnPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
            Return False
        End If

        '数据生成
        blnCopy = True

        i = FreeFile()
        ' OpenMode.Output creates the file or overwrites it, so each save replaces the whole
        ' previous file.
        FileOpen(i, fnPath & "CAL_Door.DAT", OpenMode.Output)
        'Width
        PrintLine(i, formatStr(getdata(FindValue("门架规格的几何尺寸b", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格的几何尺寸ho", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格的几何尺寸步距", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格的几何尺寸跨距", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格的几何尺寸h1", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格的几何尺寸h2", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格的几何尺寸b1", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格脚手架的搭设高度", "")), 15, "#", True))
        ' Val gives 0 for empty or non-numeric text as well as for "0", so those cases write 0 and
        ' any other number writes 1. For example, "3" writes 1.
        If Val(getdata(FindValue("门架规格型号", ""))) = 0 Then
            PrintLine(i, formatStr(0, 15, "#", True))
        Else
            PrintLine(i, formatStr(1, 15, "#", True))
        End If
        PrintLine(i, formatStr(getdata(FindValue("门架规格立杆的钢管类型", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格加强杆的钢管类型", "")), 15, "#", True))
        ' The fixed 1, 0 and 12.5 lines that follow hold their places in the sequence whatever the
        ' form contains.
        PrintLine(i, formatStr(1, 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置基本风压", "")), 15, "#", True))
        PrintLine(i, formatStr(0, 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置风荷载高度变化系数", "")), 15, "#", True))
        PrintLine(i, formatStr(1, 15, "#", True))
        PrintLine(i, formatStr(12.5, 15, "#", True))
        PrintLine(i, formatStr(12.5, 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置风荷载体型系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置交叉支撑", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置水平架设置步", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置水平架设置设", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置脚手板设置步", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置脚手板设置设", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置连接棒", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置锁臂", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置固定底座", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置可调底座", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置可调托座", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置梯型架", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置窄型架", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置承托架", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置梯子", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置剪刀撑外径壁厚", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置剪刀撑设置步", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置剪刀撑设置设", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置水平加固杆类型", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置水平加固杆设置步", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置水平加固杆设置设", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置每跨内直角扣件", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置每跨内旋转扣件", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置附件安全网重量", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置栏杆重量", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置活荷载施工荷载均布标准", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架荷载参数设置同时施工层数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格连墙件布置1", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格连墙件布置2", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架地基参数地基承降低系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架地基参数基础底面扩展面积", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架地基参数地基承载力标准值", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("门架规格一榀门架承载力修正系数", "")), 15, "#", True))
        ' Closing here flushes the written lines before success is returned.
        FileClose(i)


        Return blnCopy
' Reached only through On Error, because the Return above exits on the normal path.
reporterror:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
        FileClose(i)
        Return False
    End Function

    Private Sub frmDoorSpec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is set before SetControl runs, so code that reads glngSign during setup sees this
        ' form's value.
        glngSign = 25
        loadpic()
        Call SetControl()
    End Sub

    Private Sub ComboBoxEdit8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.SelectedIndexChanged
        ' The controls are rebuilt for the new selection, and then the popup on
        ' PopupContainerEdit2 is closed.
        SetControl()
        PopupContainerEdit2.ClosePopup()
    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick
        ' The shared return value is cleared first so that a value left by an earlier dialog is
        ' not copied in when this dialog is cancelled.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        ' Only a non-empty result from the table dialog replaces the current text.
        If gstrReturnVal <> "" Then ButtonEdit1.Text = gstrReturnVal
    End Sub

    Private Sub PopupContainerEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As ButtonPressedEventArgs) Handles PopupContainerEdit1.ButtonClick
        ' Only the combo drop-down button is skipped; any other button on this editor shows the
        ' extension-length hint.
        If e.Button.Kind.ToString <> "Combo" Then
            MsgBox("可调底座调节螺杆伸出长度不宜超过200mm。当超过200mm时，一榀门架承载力设计值，应根据可调底座调节螺杆伸出长度进行修正：伸出长度为300mm时，应乘以修正系数0.90，超过300mm时，应乘以修正系数0.80。模板支撑架的高度调整宜以采用可调顶托为主。", MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

End Class
