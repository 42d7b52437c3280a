' Produces a calculation report by choosing a writer routine from the name of the form that called
' it. The config and working paths are saved to fields before dispatch so that the chosen writer
' can read them.
Imports SGJSnet.Work
Partial Public Class clsSuspendLoadOutPut
    Inherits ClsBK

    Dim PowerBmp As New InsertBmp
    Private strDataPath As String
    Private strBmpPath As String
    Private DJSGtem As Integer
    Private strFileName As String
    Private intFileNum As Integer
    Private strPara As String
    Private mclsForm As Object
    Const PI As Double = 3.1415926  '定义THEPi 值
    Private nMark_SB As Integer '标识输出表的数字,需要强制转换为enumCalcuModal枚举类型
    Private m_JsControl As Control

    ''' <summary>
    ''' clsForm is late-bound, so at run time it must expose a Name property.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)


        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        ' UCase makes the match case-insensitive; a name matching no Case writes nothing.
        Select Case UCase(clsForm.Name)
            Case "FRMROPETOOLCALU"
                Call WriteRopeBook()

            Case "FRMSUSPENDTOOL"
                Call WriteSuspendToolBook()

            Case "FRMSLIPVEHICLE"
                Call WriteSlipVehicleBook()

            Case "FRMWINDLASSCALCU"
                Call WriteWindLassBook()

            Case "FRMAUCHORCALCU"
                Call WriteAuchorCalcuBook()

            Case "FRMDIAODIAN"
                Call WriteDiaoDian()
            Case "FRMLONGMENJS"
                Call WriteLongMenJS()

        End Select

    End Sub


End Class
