Partial Module Data


#Region "申报信息"

    ''' <summary>更新：到数据窗体(FillData)，更新：到图章日志(TempData)，</summary>
    ''' <param name="blnToData">True：更新到数据窗体(FillData)，False：更新到图章日志(TempData)</param>
    ''' <param name="clsForm">输入数据窗体(frm_S_Apply)或图章日志(frm_C_JH_Log)</param>
    Private Sub UpdateDataSanHaoExam(ByVal blnToData As Boolean, ByVal clsForm As Object)


    End Sub

#End Region

End Module
