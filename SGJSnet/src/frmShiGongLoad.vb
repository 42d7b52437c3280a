''' <summary>
''' The 施工荷载 button of the slab support forms: the standard values of the construction
''' load (personnel and equipment) by the member being checked.
''' </summary>
Partial Public Class frmShiGongLoad
    Private Sub frmShiGongLoad_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        TextBox1.Text = "施工人员及设备荷载标准值：" & vbCrLf & _
            "  1.计算模板及直接支承模板的小梁时，均布荷载取2.5kN/m2，另应以集中荷载2.5kN再进行验算，比较两者所得的弯矩值取其大值；" & vbCrLf & _
            "  2.计算直接支承小梁的主梁时，均布活荷载标准值取1.5kN/m2；" & vbCrLf & _
            "  3.计算支架立柱及其他支承结构构件时，均布活荷载标准值取1.0kN/m2。" & vbCrLf & _
            "  对大型浇筑设备，如上料平台、混凝土输送泵等按实际情况计算。"
    End Sub

    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Me.Dispose()
    End Sub
End Class
