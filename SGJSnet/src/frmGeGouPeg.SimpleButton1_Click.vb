' Reads seven groups of per-type parameters through FindValue and getdata into the shared Steel
' array, then sums a computed total across all groups and returns it. Each group fills one first
' index of Steel (0 to 6) and stores its type count in NumSteel, and the weighing loop later reads
' only those first NumSteel(i) entries. The confirm handler writes the rounded total to
' gstrReturnVal and Steel(10, 0, 0), clears dt1 to dt7 and closes the form; the second button only
' closes it.
Imports DevExpress.XtraEditors

Partial Public Class frmGeGouPeg
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' UpdateDataSteel runs first, before any FindValue lookup is made.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim strTemp As String = ""
        Dim i, n, j As Integer
        Dim lngId As Long
        Dim ArrTemp(20) As String
        Dim strXD As String
        Dim Amount As Single = 0
        Dim Y As Single = 0
        Dim S As Single = 0
        Dim Yx As Single = 0
        Dim X As Single = 0
        Dim Amount2 As Single = 0
        Dim Yx2 As Single = 0
        UpdateDataSteel(True, Me)
        ArrTemp(0) = "序号" '=======================================================纵向钢筋
        ArrTemp(1) = "直径"
        ArrTemp(2) = "根数"

        ' Each block follows the same pattern: ArrTemp supplies the field labels, and Steel(group,
        ' field, j) gets the j-th comma-separated value of that field, with j starting at 1. Field
        ' 0 (序号) is loaded but never used by the formulas.
        NumSteel(0) = Val(getdata(FindValue("纵向钢筋类型数", "")))
        i = 0
        Do While i <= 2
            ' FindValue returning -1 skips the field, so its Steel entries keep whatever they held
            ' before.
            lngId = FindValue("纵向钢筋参数." & ArrTemp(i), "")
            If lngId <> -1 Then
                strXD = getdata(lngId)
                For j = 1 To getNumStr(strXD, ",")
                    ' Val turns a non-numeric piece into 0.
                    Steel(0, i, j) = Val(GetSubStr(strXD, j, ","))
                Next
            End If
            i = i + 1
        Loop
        '=================================================================
        ArrTemp(0) = "序号" '拉筋
        ArrTemp(1) = "直径"
        ArrTemp(2) = "梁宽"
        ArrTemp(3) = "根数"
        NumSteel(1) = Val(getdata(FindValue("拉筋类型数", "")))
        i = 0
        Do While i <= 3
            lngId = FindValue("拉筋参数." & ArrTemp(i), "")
            If lngId <> -1 Then
                strXD = getdata(lngId)
                For j = 1 To getNumStr(strXD, ",")
                    Steel(1, i, j) = Val(GetSubStr(strXD, j, ","))
                Next
            End If
            i = i + 1
        Loop

        '===================================================================
        ArrTemp(0) = "序号" '吊筋
        ArrTemp(1) = "直径"
        ArrTemp(2) = "根数"
        ArrTemp(3) = "钢筋长度"
        NumSteel(2) = Val(getdata(FindValue("吊筋类型数", "")))
        i = 0
        Do While i <= 3
            lngId = FindValue("吊筋参数." & ArrTemp(i), "")
            If lngId <> -1 Then
                strXD = getdata(lngId)
                For j = 1 To getNumStr(strXD, ",")
                    Steel(2, i, j) = Val(GetSubStr(strXD, j, ","))
                Next
            End If
            i = i + 1
        Loop

        '=======================================================================
        ArrTemp(0) = "序号" '箍筋
        ArrTemp(1) = "直径"
        ArrTemp(2) = "宽度"
        ArrTemp(3) = "高度"
        ArrTemp(4) = "间距"
        ' For this group, fields 1 to 4 are diameter, width, height and spacing, and the weighing
        ' loop relies on that order.
        NumSteel(3) = Val(getdata(FindValue("箍筋类型数", "")))
        i = 0

        Do While i <= 4
            lngId = FindValue("箍筋参数." & ArrTemp(i), "")
            If lngId <> -1 Then
                strXD = getdata(lngId)
                For j = 1 To getNumStr(strXD, ",")
                    Steel(3, i, j) = Val(GetSubStr(strXD, j, ","))
                Next
            End If
            i = i + 1
        Loop
        '==========================================================================

        ArrTemp(0) = "序号"
        ArrTemp(1) = "直径"
        ArrTemp(2) = "根数"
        ArrTemp(3) = "主梁宽"
        NumSteel(4) = Val(getdata(FindValue("次梁钢筋类型数", "")))
        i = 0
        Do While i <= 3
            lngId = FindValue("次梁钢筋参数." & ArrTemp(i), "")
            If lngId <> -1 Then
                strXD = getdata(lngId)
                For j = 1 To getNumStr(strXD, ",")
                    Steel(4, i, j) = Val(GetSubStr(strXD, j, ","))
                Next
            End If
            i = i + 1
        Loop
        '==========================================================================
        ArrTemp(0) = "序号"
        ArrTemp(1) = "直径"
        ArrTemp(2) = "间距"
        ArrTemp(3) = "主梁宽"
        NumSteel(5) = Val(getdata(FindValue("板钢筋类型数", "")))
        i = 0
        Do While i <= 3
            lngId = FindValue("板钢筋参数." & ArrTemp(i), "")
            If lngId <> -1 Then
                strXD = getdata(lngId)
                For j = 1 To getNumStr(strXD, ",")
                    Steel(5, i, j) = Val(GetSubStr(strXD, j, ","))
                Next
            End If
            i = i + 1
        Loop
        '==========================================================================
        ArrTemp(0) = "序号" '预埋件
        ArrTemp(1) = "重量"
        ArrTemp(2) = "数量"
        ' Only two fields feed the formula here: Steel(6, 1, j) and Steel(6, 2, j), which are
        ' multiplied directly with no area term.
        NumSteel(6) = Val(getdata(FindValue("预埋件类型数", "")))
        i = 0

        Do While i <= 2
            lngId = FindValue("预埋件参数." & ArrTemp(i), "")
            If lngId <> -1 Then
                strXD = getdata(lngId)
                For j = 1 To getNumStr(strXD, ",")
                    Steel(6, i, j) = Val(GetSubStr(strXD, j, ","))

                Next
            End If
            i = i + 1
        Loop
        '---====================================================

        Amount = 0.0#

        S = 7850.0#
        ' Y approximates pi, so Y * d² / 4 is the bar's cross-sectional area.
        Y = 3.1415925
        For i = 0 To 6
            Amount2 = 0
            For j = 1 To NumSteel(i)


                ' Group 0 uses a fixed length of 1000 times the count. For example, d=20 and
                ' count=4 give 9.8*7850*3.1415925*100*1000*4/1e9 ≈ 96.67 before the final divide
                ' by 1000.
                If i = 0 Then Amount2 = Amount2 + 9.8 * S * Y * Math.Pow(Steel(i, 1, j), 2) / 4 * 1000 * Steel(i, 2, j) / 1000 / 1000 / 1000
                ' The tie length is beam width plus Max(10*d, 75), multiplied by the count in
                ' field 3.
                If i = 1 Then Amount2 = Amount2 + 9.8 * S * Y * Math.Pow(Steel(1, 1, j), 2) / 4 * (Steel(1, 2, j) + Max(10 * Steel(1, 1, j), 75)) * Steel(1, 3, j) / 1000 / 1000 / 1000
                If i = 2 Then Amount2 = Amount2 + 9.8 * S * Y * Math.Pow(Steel(2, 1, j), 2) / 4 * Steel(2, 3, j) * Steel(2, 2, j) / 1000 / 1000 / 1000 '根数*重量/米
                ' The stirrup length is the perimeter 2*(width+height) plus 2*Max(10*d, 75). The
                ' count is 1000/spacing + 1, so a spacing of 200 gives 6.
                If i = 3 Then Amount2 = Amount2 + 9.8 * S * Y * Math.Pow(Steel(3, 1, j), 2) / 4 * ((Steel(3, 2, j) + Steel(3, 3, j)) * 2 + Max(10 * Steel(3, 1, j), 75) * 2) * (1000 / Steel(3, 4, j) + 1) / 1000 / 1000 / 1000 'H*B
                If i = 4 Then Amount2 = Amount2 + 9.8 * S * Y * Math.Pow(Steel(4, 1, j), 2) / 4 * Steel(4, 3, j) * Steel(4, 2, j) / 1000 / 1000 / 1000
                ' Slab bars use field 3 as length and 1000/spacing + 1 as the count.
                If i = 5 Then Amount2 = Amount2 + 9.8 * S * Y * Math.Pow(Steel(5, 1, j), 2) / 4 * Steel(5, 3, j) * (1000 / Steel(5, 2, j) + 1) / 1000 / 1000 / 1000
                If i = 6 Then Amount2 = Amount2 + 9.8 * Steel(6, 1, j) * Steel(6, 2, j)
            Next
            ' The per-group subtotal Amount2 is reset at the start of each group and added to the
            ' running total here.
            Amount = Amount + Amount2
        Next

        ' Dividing by 1000 and rounding to 5 decimals turns 96.67 into 0.09667.
        Amount = Math.Round(Amount / 1000, 5)
        gstrReturnVal = Amount
        ' The same total is also kept in Steel(10, 0, 0), outside the group slots 0 to 6.
        Steel(10, 0, 0) = Amount

        ' The seven tables are cleared only after the total has been stored.
        dt1.Clear()
        dt2.Clear()
        dt3.Clear()
        dt4.Clear()
        dt5.Clear()
        dt6.Clear()
        dt7.Clear()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing here leaves gstrReturnVal and Steel(10, 0, 0) unchanged by this form.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub

End Class
