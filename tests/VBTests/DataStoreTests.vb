Imports SGJSnet

' 009's project file: values stored per calculation item are written to a .XAJS file by
' Data.SaveData, read back by Data.Loadata and found again through FindValue/getdata.
Public Class DataStoreTests

    Private Const ItemA As String = "20023&1&P1&工程一"
    Private Const ItemB As String = "20024&2&P1&工程一"

    <Fact>
    Public Sub ProjectFileGivesBackEachItemsValues()
        ReDim Data.mstrdata(0)
        ReDim Data.mProData(0)
        ReDim Data.mProItemData(0)
        Data.CurSubPro = ItemA
        Data.SetValue("扣件式步距", "1.8", "")
        Data.SetValue("扣件式立杆的纵距", 1.5, "")
        Data.SetValue("扣件式步距", "1.7", "")
        Data.CurSubPro = ItemB
        Data.SetValue("扣件式步距", "2.0", "")
        ReDim Data.mSubProData(1)
        Data.mSubProData(1).strName = "子工程一" : Data.mSubProData(1).strValue = "@@@@,工程一"

        Dim strFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".XAJS")
        Try
            Assert.True(Data.SaveData(strFile))
            ReDim Data.mstrdata(0)
            Assert.True(Data.Loadata(strFile))
        Finally
            File.Delete(strFile)
        End Try

        Data.CurSubPro = ItemA
        Assert.Equal("1.7", Data.getdata(Data.FindValue("扣件式步距", "")))
        Assert.Equal("1.5", Data.getdata(Data.FindValue("扣件式立杆的纵距", "")))
        Data.CurSubPro = ItemB
        Assert.Equal("2.0", Data.getdata(Data.FindValue("扣件式步距", "")))
        Assert.Equal(-1, Data.FindValue("扣件式立杆的纵距", ""))
        Assert.Equal(-1, Data.FindValue("没有这个参数", ""))
        Assert.Equal("", Data.getdata(-1))
        Assert.Equal("子工程一", Data.mSubProData.Single(Function(s) s.strValue = "@@@@,工程一").strName)
    End Sub

    ' A module's form gets back its stored values, numbers shown with two decimals (the VB run-time's
    ' Format of the stored text), and its defaults where nothing was stored.
    <Fact>
    Public Sub ReopenedFormShowsItsStoredNumbersWithTwoDecimals()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = ItemA
        Data.SetValue("模板自重1", "1,215.5", "")
        Using frm As New frmHangjiaPole
            Data.UpdateData(False, frm)
            Assert.Equal("1,215.50", frm.TextEdit1.Text)
            Assert.Equal("25.50", frm.TextEdit2.Text)
        End Using
    End Sub

    ' The mix-design form is saved (Data reaches its controls late-bound, so they are Public), the
    ' stone type from its stone combo and the sand type from its sand combo.
    <Fact>
    Public Sub MixDesignFormSavesItsStoneType()
        ReDim Data.mstrdata(0)
        Data.CurSubPro = ItemA
        Using frm As New frmPHBCommon
            frm.ComboBoxEdit3.Text = "中砂"
            frm.ComboBoxEdit4.Text = "碎石"
            frm.TextEdit7.Text = "0"
            Data.UpdateData(True, frm)
            Assert.Equal("碎石", Data.getdata(Data.FindValue("石子类型", "")))
            Assert.Equal("中砂", Data.getdata(Data.FindValue("砂类型", "")))
        End Using
    End Sub

End Class
