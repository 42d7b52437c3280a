Imports SGJSnet

' 009's code tables (yTable) that the calculation books read: the pile-group settlement
' coefficients, the concrete-mix water amount and the steel section properties.
Public Class TableTests

    <Fact>
    Public Sub TablesGiveTheirStandardValues()
        Dim C0, C1, C2 As Double
        ' sa/d = 5, l/d = 70 at Lc/Bc = 2 reads the Lc/Bc 2 column alone.
        yTable.GetCiValue(5, 70, 2, C0, C1, C2)
        Assert.Equal(0.069, C0, 6)
        ' l/d = 60 at Lc/Bc = 4 reads the Lc/Bc 4 column alone.
        yTable.GetCiValue(5, 60, 4, C0, C1, C2)
        Assert.Equal(1.71, C1, 6)

        ' Plastic concrete with pebbles of 31.5 mm and a 40 mm slump uses the 31.5 mm column.
        Assert.Equal(170.0, yTable.getWaterWeight(True, 31, 40, "朔性混凝土"))

        Assert.Equal(47170.0, yTable.GetModelSteelWx("12.5号角钢b×d×r=125×12×14mm"), 3)
        Assert.Equal(1983000.0, yTable.GetModelSteelGuanXinJu("[10槽钢"), 3)
    End Sub

End Class
