' Maps an I-beam section name (a label ending in 号工字钢) to a Double equal to ten times its section
' number. It is one part of the partial yTable module.
Partial Module yTable
    ''' <summary>
    ''' Each case compares the whole string, with no trimming. A name that matches no case leaves
    ''' the implicit return variable unassigned, so the function returns 0 instead of raising an
    ''' error. Callers can only spot an unknown name by checking for 0.
    ''' </summary>
    Public Function GetModelSteelb1(SteelName As String) As Double
        Select Case SteelName
            Case "10号工字钢"
                GetModelSteelb1 = 100
            ' Fractional numbers follow the same rule: 12.6 times ten gives 126.
            Case "12.6号工字钢"
                GetModelSteelb1 = 126
            Case "14号工字钢"
                GetModelSteelb1 = 140
            Case "16号工字钢"
                GetModelSteelb1 = 160
            Case "18号工字钢"
                GetModelSteelb1 = 180
            ' The a, b and c letter suffixes never change the result. For example, 20a and 20b
            ' both return 200.
            Case "20a号工字钢"
                GetModelSteelb1 = 200
            Case "20b号工字钢"
                GetModelSteelb1 = 200
            Case "22a号工字钢"
                GetModelSteelb1 = 220
            Case "22b号工字钢"
                GetModelSteelb1 = 220
            Case "25a号工字钢"
                GetModelSteelb1 = 250
            Case "25b号工字钢"
                GetModelSteelb1 = 250
            Case "28a号工字钢"
                GetModelSteelb1 = 280
            Case "28b号工字钢"
                GetModelSteelb1 = 280
            Case "32a号工字钢"
                GetModelSteelb1 = 320
            Case "32b号工字钢"
                GetModelSteelb1 = 320
            Case "32c号工字钢"
                GetModelSteelb1 = 320
            Case "36a号工字钢"
                GetModelSteelb1 = 360
            Case "36b号工字钢"
                GetModelSteelb1 = 360
            Case "36c号工字钢"
                GetModelSteelb1 = 360
            Case "40a号工字钢"
                GetModelSteelb1 = 400
            Case "40b号工字钢"
                GetModelSteelb1 = 400
            Case "40c号工字钢"
                GetModelSteelb1 = 400
            Case "45a号工字钢"
                GetModelSteelb1 = 450
            Case "45b号工字钢"
                GetModelSteelb1 = 450
            Case "45c号工字钢"
                GetModelSteelb1 = 450
            Case "50a号工字钢"
                GetModelSteelb1 = 500
            Case "50b号工字钢"
                GetModelSteelb1 = 500
            Case "50c号工字钢"
                GetModelSteelb1 = 500
            Case "56a号工字钢"
                GetModelSteelb1 = 560
            Case "56b号工字钢"
                GetModelSteelb1 = 560
            Case "56c号工字钢"
                GetModelSteelb1 = 560
            ' The 63 series is the largest listed, returning 630. Any larger section falls through
            ' to 0.
            Case "63a号工字钢"
                GetModelSteelb1 = 630
            Case "63b号工字钢"
                GetModelSteelb1 = 630
            Case "63c号工字钢"
                GetModelSteelb1 = 630
        End Select
    End Function

End Module
