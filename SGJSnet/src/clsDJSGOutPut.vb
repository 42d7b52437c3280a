' Builds a winter-construction thermal calculation report for one template name by writing text
' into a rich-text output. Show and WriteBook both store the config path, work path and optional
' suffix in fields, then call WriteDJSG; WriteBook also keeps the passed form object and takes the
' template name from its tag. WriteDJSG first writes the heading through DJSG_Title and a blank
' line. It then picks a template-specific writer for csdfjs, xrlql or yWSYR, and zhcrf, or
' otherwise writes equations, parameters and outputs in that order. PowerBmp is released once the
' report body is written.
Partial Public Class clsDJSGOutPut
    Inherits ClsBK
    ''' <summary>
    ''' Assigned only in WriteBook, because the parameter of the same name in Show hides this field.
    ''' </summary>
    Private strCurMbName As String
    Private PowerBmp As New InsertBmp
    Private strDataPath As String
    Private strBmpPath As String

    ' 用于control(31)=4
    Private DJSGtem As Integer
    Private strFileName As String
    Private intFileNum As Integer
    Private strPara As String
    Private strAddOptional As String

    ''' <summary>
    ''' Late-bound form object, assigned only by WriteBook; Show leaves whatever value an earlier
    ''' WriteBook call stored.
    ''' </summary>
    Private y_clsForm As Object
    ''' <summary>
    ''' The template name goes straight to WriteDJSG, and its parameter hides the field, so the
    ''' strCurMbName field is not updated here.
    ''' </summary>
    Public Sub Show(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal strCurMbName As String, Optional ByVal strAdd As String = "")
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        strAddOptional = strAdd
        Call WriteDJSG(strCurMbName)
    End Sub
    ''' <summary>
    ''' 输出计算书
    ''' </summary>
    ''' <param name="strCFG_Path">路径</param>
    ''' <param name="strWork_Path">路径</param>
    ''' <param name="clsForm">类 clsDJSGFrm 冬期施工设计</param>
    ''' <remarks></remarks>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object, Optional ByVal strAdd As String = "")
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        strAddOptional = strAdd
        y_clsForm = clsForm
        ' Tag is read late-bound, so a form without a Tag throws here before any report text is
        ' written.
        strCurMbName = clsForm.tag.ToString

        Call WriteDJSG(strCurMbName)
    End Sub

    ''' <summary>
    ''' Writes the standards reference line; every recognised title in DJSG_Title calls it right
    ''' after the main title.
    ''' </summary>
    Private Sub Set_GuiFan()
        Call InsertLineStringEx("计算参照行业标准《建筑工程冬期施工规程》JGJ/T 104-2011 和《建筑施工计算手册》。", False)
    End Sub
    ''' <summary>
    ''' 输出计算书总函数
    ''' </summary>
    ''' <param name="strCurMbNm">当前模板的名称</param>
    ''' <remarks></remarks>
    Private Sub WriteDJSG(ByVal strCurMbNm As String)
        ' 输出标题
        Call DJSG_Title(strCurMbNm)
        ' Blank line separating the heading block from the calculation body.
        Call InsertLineStringEx("", False)

        ' 针对一些特殊模板的计算书(与其他模板的计算书有偏差的情况下)采用
        ' 默认的是输出Equation,Parameter,Output的内容
        If strCurMbNm = "csdfjs" Then
            Call DJSG_csdfjs(strCurMbNm)    ' 成熟度计算
        ElseIf strCurMbNm = "xrlql" Or strCurMbNm = "yWSYR" Then
            Call DJSG_xrlql(strCurMbNm)   ' 斯氏蓄热法、吴氏蓄热法
        ElseIf strCurMbNm = "zhcrf" Then
            Call DJSG_zhcrf(strCurMbNm)   ' 综合蓄热法
        Else
            ' Order matters: formulas first, then the variable values, then the returned results.
            Call DJSG_Equation(strCurMbNm)      '输出 公式
            Call DJSG_Parameter(strCurMbNm) ' 输出 自由公式中的 变量以及赋值
            Call DJSG_Output(strCurMbNm)    ' 输出 返回值
        End If
        ' Dropped after each report so the bitmap helper is not held past this call.
        PowerBmp = Nothing
    End Sub

    ''' <summary>
    ''' Writes a leading blank line, the main title and the standards line for known names. Numbered
    ''' names such as drqf1 to drqf4 repeat the same main title and add a numbered section
    ''' subheading. An unmatched name produces only the blank line.
    ''' </summary>
    Private Sub DJSG_Title(ByVal strCurMbNm As String)
        ' The With target is used only by the yhcw1 case, which writes its introductory paragraph
        ' directly; the other cases go through the inherited helpers.
        With frmTestMyControl.MyRechTxt1

            Call InsertLineStringEx("", False)
            Select Case strCurMbNm
                Case ("hwxjr")
                    Call WriteTitle("远红外线法热工计算", False)
                    Call Set_GuiFan()
                Case ("djjrf")
                    Call WriteTitle("电极加热法热工计算", False)
                    Call Set_GuiFan()
                Case ("drqf1")
                    Call WriteTitle("电热器法热工计算", False)
                    Call Set_GuiFan()
                    Call WriteT2("(一)基层面传热", False)
                Case ("drqf2")
                    Call WriteTitle("电热器法热工计算", False)
                    Call Set_GuiFan()
                    Call WriteT2("(二)模板传热量", False)
                Case ("drqf3")
                    Call WriteTitle("电热器法热工计算", False)
                    Call Set_GuiFan()
                    Call WriteT2("(三)升温消耗热量", False)
                Case ("drqf4")
                    Call WriteTitle("电热器法热工计算", False)
                    Call Set_GuiFan()
                    Call WriteT2("(四)电热器数量", False)
                Case ("mgmbf")
                    Call WriteTitle("毛管模板法热工计算", False)
                    Call Set_GuiFan()
                Case ("npf")
                    Call WriteTitle("暖棚法热工计算", False)
                    Call Set_GuiFan()
                Case ("nbtqf")
                    Call WriteTitle("内部通气法热工计算", False)
                    Call Set_GuiFan()
                Case ("xrlql")
                    Call WriteTitle("斯氏蓄热法热工计算", False)
                    Call Set_GuiFan()
                Case ("zhcrf")
                    Call WriteTitle("综合蓄热法计算", False)
                    Call Set_GuiFan()
                Case ("yhrl")
                    Call WriteTitle("混凝土加热所需热量", False)
                    Call Set_GuiFan()
                Case ("yhsj1")
                    Call WriteTitle("混凝土加热养护各阶段时间", False)
                    Call Set_GuiFan()
                    Call WriteT2("(一)升温养护时间", False)
                Case ("yhsj2")
                    Call WriteTitle("混凝土加热养护各阶段时间", False)
                    Call Set_GuiFan()
                    Call WriteT2("(二)等温养护时间", False)
                Case ("yhsj3")
                    Call WriteTitle("混凝土加热养护各阶段时间", False)
                    Call Set_GuiFan()
                    Call WriteT2("(三)降温养护时间", False)
                Case ("yhsj4")
                    Call WriteTitle("混凝土加热养护各阶段时间", False)
                    Call Set_GuiFan()
                    Call WriteT2("(四)总加热养护时间", False)
                Case ("yhcw1")
                    Call WriteTitle("混凝土养护初始温度", False)
                    Call Set_GuiFan()
                    Call WriteT2("(一)混凝土拌合物温度", False)
                    ' InsertString writes the first part without a line break, and
                    ' InsertLineString then finishes it, so the two pieces form one paragraph.
                    Call .InsertLineString("", False)
                    Call .InsertString("      混凝土伴合物的温度主要由出机温度控制。而出机温度则应根" & _
                    "据气温和施工的热损失，", False)
                    Call .InsertLineString("满足入模温度要求。一般混凝土伴合物的温度应通过热工计算予以确定。", False)
                Case ("yhcw2")
                    Call WriteTitle("混凝土养护初始温度", False)
                    Call Set_GuiFan()
                    Call WriteT2("(二)混凝土出机温度", False)
                Case ("yhcw3")
                    Call WriteTitle("混凝土养护初始温度", False)
                    Call Set_GuiFan()
                    Call WriteT2("(三)混凝土入模温度", False)
                Case ("yhcw4")
                    Call WriteTitle("混凝土养护初始温度", False)
                    Call Set_GuiFan()
                    Call WriteT2("(四)混凝土被模板、钢筋吸热后温度", False)
                Case ("yhcw5")
                    Call WriteTitle("混凝土养护初始温度", False)
                    Call Set_GuiFan()
                    Call WriteT2("(五)混凝土养护初始温度", False)
                Case ("yhcw6")
                    Call WriteTitle("混凝土养护初始温度", False)
                    Call Set_GuiFan()
                    Call WriteT2("(六)温度损失系数", False)
                Case ("csdfjs")
                    Call WriteTitle("混凝土成熟度计算", False)
                    Call Set_GuiFan()
                Case ("yWSYR")
                    Call WriteTitle("吴氏蓄热法热工计算", False)
                    Call Set_GuiFan()
            End Select
        End With
    End Sub
End Class
