' Looks up a fixed number for a steel section named by its full designation string and returns it
' multiplied by 1000. The table covers I-beam sections (工字钢) from 10 to 63c, channel sections (槽钢)
' written with a leading "[" from 5 to 40c, and angle sections (角钢) given as b×d×r from 20×3×3.5mm
' to 200×24×18mm. One Select Case sets the function's return variable, and a single scaling step
' after it applies to every branch, including the fallback for unknown names.
Imports Microsoft.VisualBasic
Imports System.Math

Partial Module yTable
    ''' <summary>
    ''' SteelName must match a Case label character for character, including the 号 and 槽钢 suffixes,
    ''' the "[" prefix, the × signs and the trailing "mm". For example, "20a号工字钢" gives 31.5 × 1000
    ''' = 31500, while "20a 号工字钢" with a space matches nothing and gets the fallback.
    ''' </summary>
    Function GetModelSteelWy(ByVal SteelName As String) As Double
        ' Each branch assigns to the function name, which in VB is the function's own result
        ' variable. That is why the value can be read back and scaled after End Select instead of
        ' being returned inside each Case.
        Select Case SteelName
            ' The I-beam entries list the smaller sizes without a letter suffix. From 20 upward
            ' each size has a, b and, for some sizes, c variants, and each variant needs its own
            ' exact label.
            Case "10号工字钢"
                GetModelSteelWy = 9.72
            Case "12.6号工字钢"
                GetModelSteelWy = 12.677
            Case "14号工字钢"
                GetModelSteelWy = 16.1
            Case "16号工字钢"
                GetModelSteelWy = 21.2
            Case "18号工字钢"
                GetModelSteelWy = 26
            Case "20a号工字钢"
                GetModelSteelWy = 31.5
            Case "20b号工字钢"
                GetModelSteelWy = 33.1
            Case "22a号工字钢"
                GetModelSteelWy = 40.9
            Case "22b号工字钢"
                GetModelSteelWy = 42.7
            Case "25a号工字钢"
                GetModelSteelWy = 48.283
            Case "25b号工字钢"
                GetModelSteelWy = 52.423
            Case "28a号工字钢"
                GetModelSteelWy = 56.565
            Case "28b号工字钢"
                GetModelSteelWy = 61.209
            Case "32a号工字钢"
                GetModelSteelWy = 70.758
            Case "32b号工字钢"
                GetModelSteelWy = 75.989
            Case "32c号工字钢"
                GetModelSteelWy = 81.166
            ' In this group the value rises with the letter within each size. "36a号工字钢" gives
            ' 81.2, which becomes 81200.
            Case "36a号工字钢"
                GetModelSteelWy = 81.2
            Case "36b号工字钢"
                GetModelSteelWy = 84.3
            Case "36c号工字钢"
                GetModelSteelWy = 87.4
            Case "40a号工字钢"
                GetModelSteelWy = 93.2
            Case "40b号工字钢"
                GetModelSteelWy = 96.2
            Case "40c号工字钢"
                GetModelSteelWy = 99.6
            Case "45a号工字钢"
                GetModelSteelWy = 114
            Case "45b号工字钢"
                GetModelSteelWy = 118
            Case "45c号工字钢"
                GetModelSteelWy = 122
            ' The 45 and 50 series are stored as whole numbers. After scaling, "50b号工字钢" yields
            ' 146000.
            Case "50a号工字钢"
                GetModelSteelWy = 142
            Case "50b号工字钢"
                GetModelSteelWy = 146
            Case "50c号工字钢"
                GetModelSteelWy = 151
            Case "56a号工字钢"
                GetModelSteelWy = 165.08
            Case "56b号工字钢"
                GetModelSteelWy = 174.25
            Case "56c号工字钢"
                GetModelSteelWy = 183.34
            Case "63a号工字钢"
                GetModelSteelWy = 193.24
            Case "63b号工字钢"
                GetModelSteelWy = 203.6
            Case "63c号工字钢"
                GetModelSteelWy = 213.88
            ' The channel labels begin with a literal "[" and have no 号 character, unlike the
            ' I-beam and angle labels. A caller that builds the name as "5号槽钢" will not match
            ' "[5槽钢".
            Case "[5槽钢"
                GetModelSteelWy = 3.55
            Case "[6.3槽钢"
                GetModelSteelWy = 4.5
            Case "[8槽钢"
                GetModelSteelWy = 5.79
            Case "[10槽钢"
                GetModelSteelWy = 7.8
            Case "[12.6槽钢"
                GetModelSteelWy = 10.242
            Case "[14a槽钢"
                GetModelSteelWy = 13.01
            Case "[14b槽钢"
                GetModelSteelWy = 14.12
            Case "[16a槽钢"
                GetModelSteelWy = 16.3
            Case "[16b槽钢"
                GetModelSteelWy = 17.55
            Case "[18a槽钢"
                GetModelSteelWy = 20.03
            Case "[18b槽钢"
                GetModelSteelWy = 21.52
            Case "[20a槽钢"
                GetModelSteelWy = 24.2
            Case "[20b槽钢"
                GetModelSteelWy = 25.88
            Case "[22a槽钢"
                GetModelSteelWy = 28.17
            Case "[22b槽钢"
                GetModelSteelWy = 30.05
            ' From 25 onward the channel sizes come in a, b and c variants. The stored values use
            ' up to three decimals, so "[25a槽钢" scales to exactly 30607.
            Case "[25a槽钢"
                GetModelSteelWy = 30.607
            Case "[25b槽钢"
                GetModelSteelWy = 32.657
            Case "[25c槽钢"
                GetModelSteelWy = 35.926
            Case "[28a槽钢"
                GetModelSteelWy = 35.718
            Case "[28b槽钢"
                GetModelSteelWy = 37.929
            Case "[28c槽钢"
                GetModelSteelWy = 40.301
            Case "[32a槽钢"
                GetModelSteelWy = 46.473
            Case "[32b槽钢"
                GetModelSteelWy = 49.157
            Case "[32c槽钢"
                GetModelSteelWy = 52.642
            Case "[36a槽钢"
                GetModelSteelWy = 63.54
            Case "[36b槽钢"
                GetModelSteelWy = 66.85
            Case "[36c槽钢"
                GetModelSteelWy = 70.02
            Case "[40a槽钢"
                GetModelSteelWy = 78.83
            Case "[40b槽钢"
                GetModelSteelWy = 82.52
            Case "[40c槽钢"
                GetModelSteelWy = 86.19
            ' The angle labels carry the full b×d×r dimension text, so two angles of the same
            ' number differ only in the middle thickness figure. "2号角钢b×d×r=20×3×3.5mm" returns
            ' 0.29 × 1000 = 290.
            Case "2号角钢b×d×r=20×3×3.5mm"
                GetModelSteelWy = 0.29
            Case "2号角钢b×d×r=20×4×3.5mm"
                GetModelSteelWy = 0.36
            Case "2.5号角钢b×d×r=25×3×3.5mm"
                GetModelSteelWy = 0.46
            Case "2.5号角钢b×d×r=25×4×3.5mm"
                GetModelSteelWy = 0.59
            Case "3号角钢b×d×r=30×3×4.5mm"
                GetModelSteelWy = 0.68
            Case "3号角钢b×d×r=30×4×4.5mm"
                GetModelSteelWy = 0.87
            Case "3.6号角钢b×d×r=36×3×4.5mm"
                GetModelSteelWy = 0.99
            Case "3.6号角钢b×d×r=36×4×4.5mm"
                GetModelSteelWy = 1.28
            Case "3.6号角钢b×d×r=36×5×4.5mm"
                GetModelSteelWy = 1.56
            ' Within one angle number the value grows with the thickness d. For the 4号 angles, d =
            ' 3, 4 and 5 map to 1.23, 1.6 and 1.96, which become 1230, 1600 and 1960.
            Case "4号角钢b×d×r=40×3×5mm"
                GetModelSteelWy = 1.23
            Case "4号角钢b×d×r=40×4×5mm"
                GetModelSteelWy = 1.6
            Case "4号角钢b×d×r=40×5×5mm"
                GetModelSteelWy = 1.96
            Case "4.5号角钢b×d×r=45×3×5mm"
                GetModelSteelWy = 1.58
            Case "4.5号角钢b×d×r=45×4×5mm"
                GetModelSteelWy = 2.05
            Case "4.5号角钢b×d×r=45×5×5mm"
                GetModelSteelWy = 2.51
            Case "4.5号角钢b×d×r=45×6×5mm"
                GetModelSteelWy = 2.95
            Case "5号角钢b×d×r=50×3×5.5mm"
                GetModelSteelWy = 1.96
            Case "5号角钢b×d×r=50×4×5.5mm"
                GetModelSteelWy = 2.56
            Case "5号角钢b×d×r=50×5×5.5mm"
                GetModelSteelWy = 3.13
            Case "5号角钢b×d×r=50×6×5.5mm"
                GetModelSteelWy = 3.68
            Case "5.6号角钢b×d×r=56×3×6mm"
                GetModelSteelWy = 2.48
            Case "5.6号角钢b×d×r=56×4×6mm"
                GetModelSteelWy = 3.24
            Case "5.6号角钢b×d×r=56×5×6mm"
                GetModelSteelWy = 3.97
            ' The 5.6号 angles skip from d = 5 to d = 8, so a label with a thickness the table does
            ' not list, such as 56×6, falls through to Case Else.
            Case "5.6号角钢b×d×r=56×8×6mm"
                GetModelSteelWy = 6.03
            Case "6.3号角钢b×d×r=63×4×7mm"
                GetModelSteelWy = 4.13
            Case "6.3号角钢b×d×r=63×5×7mm"
                GetModelSteelWy = 5.08
            Case "6.3号角钢b×d×r=63×6×7mm"
                GetModelSteelWy = 6
            Case "6.3号角钢b×d×r=63×8×7mm"
                GetModelSteelWy = 7.75
            Case "6.3号角钢b×d×r=63×10×7mm"
                GetModelSteelWy = 9.39
            Case "7号角钢b×d×r=70×4×8mm"
                GetModelSteelWy = 5.14
            Case "7号角钢b×d×r=70×5×8mm"
                GetModelSteelWy = 6.32
            Case "7号角钢b×d×r=70×6×8mm"
                GetModelSteelWy = 7.48
            Case "7号角钢b×d×r=70×7×8mm"
                GetModelSteelWy = 8.59
            Case "7号角钢b×d×r=70×8×8mm"
                GetModelSteelWy = 9.68
            Case "7.5号角钢b×d×r=75×5×9mm"
                GetModelSteelWy = 7.32
            Case "7.5号角钢b×d×r=75×6×9mm"
                GetModelSteelWy = 8.64
            Case "7.5号角钢b×d×r=75×7×9mm"
                GetModelSteelWy = 9.93
            Case "7.5号角钢b×d×r=75×8×9mm"
                GetModelSteelWy = 11.2
            Case "7.5号角钢b×d×r=75×10×9mm"
                GetModelSteelWy = 13.64
            Case "8号角钢b×d×r=80×5×9mm"
                GetModelSteelWy = 8.34
            Case "8号角钢b×d×r=80×6×9mm"
                GetModelSteelWy = 9.87
            Case "8号角钢b×d×r=80×7×9mm"
                GetModelSteelWy = 11.37
            Case "8号角钢b×d×r=80×8×9mm"
                GetModelSteelWy = 12.83
            Case "8号角钢b×d×r=80×10×9mm"
                GetModelSteelWy = 15.64
            Case "9号角钢b×d×r=90×6×10mm"
                GetModelSteelWy = 12.61
            Case "9号角钢b×d×r=90×7×10mm"
                GetModelSteelWy = 14.54
            Case "9号角钢b×d×r=90×8×10mm"
                GetModelSteelWy = 16.42
            Case "9号角钢b×d×r=90×10×10mm"
                GetModelSteelWy = 20.07
            Case "9号角钢b×d×r=90×12×10mm"
                GetModelSteelWy = 23.57
            ' The 10号 angles have the most rows in the table, seven of them, with d running from 6
            ' to 16.
            Case "10号角钢b×d×r=100×6×12mm"
                GetModelSteelWy = 15.68
            Case "10号角钢b×d×r=100×7×12mm"
                GetModelSteelWy = 18.1
            Case "10号角钢b×d×r=100×8×12mm"
                GetModelSteelWy = 20.47
            Case "10号角钢b×d×r=100×10×12mm"
                GetModelSteelWy = 25.06
            Case "10号角钢b×d×r=100×12×12mm"
                GetModelSteelWy = 29.48
            Case "10号角钢b×d×r=100×14×12mm"
                GetModelSteelWy = 33.73
            Case "10号角钢b×d×r=100×16×12mm"
                GetModelSteelWy = 37.82
            Case "11号角钢b×d×r=110×7×12mm"
                GetModelSteelWy = 22.05
            Case "11号角钢b×d×r=110×8×12mm"
                GetModelSteelWy = 24.95
            Case "11号角钢b×d×r=110×10×12mm"
                GetModelSteelWy = 30.6
            Case "11号角钢b×d×r=110×12×12mm"
                GetModelSteelWy = 36.05
            Case "11号角钢b×d×r=110×14×12mm"
                GetModelSteelWy = 41.31
            Case "12.5号角钢b×d×r=125×8×14mm"
                GetModelSteelWy = 32.52
            Case "12.5号角钢b×d×r=125×10×14mm"
                GetModelSteelWy = 39.97
            Case "12.5号角钢b×d×r=125×12×14mm"
                GetModelSteelWy = 47.17
            Case "12.5号角钢b×d×r=125×14×14mm"
                GetModelSteelWy = 54.16
            Case "14号角钢b×d×r=140×10×14mm"
                GetModelSteelWy = 50.58
            Case "14号角钢b×d×r=140×12×14mm"
                GetModelSteelWy = 59.8
            Case "14号角钢b×d×r=140×14×14mm"
                GetModelSteelWy = 68.75
            Case "14号角钢b×d×r=140×16×14mm"
                GetModelSteelWy = 77.46
            Case "16号角钢b×d×r=160×10×16mm"
                GetModelSteelWy = 66.7
            Case "16号角钢b×d×r=160×12×16mm"
                GetModelSteelWy = 78.98
            Case "16号角钢b×d×r=160×14×16mm"
                GetModelSteelWy = 90.95
            Case "16号角钢b×d×r=160×16×16mm"
                GetModelSteelWy = 102.63
            Case "18号角钢b×d×r=180×12×16mm"
                GetModelSteelWy = 100.82
            Case "18号角钢b×d×r=180×14×16mm"
                GetModelSteelWy = 116.25
            Case "18号角钢b×d×r=180×16×16mm"
                GetModelSteelWy = 131.13
            Case "18号角钢b×d×r=180×18×16mm"
                GetModelSteelWy = 145.64
            ' The 20号 angles are the largest shapes listed. Their thickness jumps from 20 to 24 in
            ' the final row.
            Case "20号角钢b×d×r=200×14×18mm"
                GetModelSteelWy = 144.7
            Case "20号角钢b×d×r=200×16×18mm"
                GetModelSteelWy = 163.65
            Case "20号角钢b×d×r=200×18×18mm"
                GetModelSteelWy = 182.22
            Case "20号角钢b×d×r=200×20×18mm"
                GetModelSteelWy = 200.42
            Case "20号角钢b×d×r=200×24×18mm"
                GetModelSteelWy = 236.17
            ' Any name not listed, including an empty string, gets 236.17, the same number as the
            ' last angle row. So an unknown name returns 236170 and cannot be told apart from
            ' "20号角钢b×d×r=200×24×18mm" by its result.
            Case Else
                GetModelSteelWy = 236.17
        End Select
        ' This multiplication runs once after whichever branch was taken, so every result, the
        ' fallback included, is the table value times 1000. For example, "[5槽钢" gives 3.55 × 1000
        ' = 3550.
        GetModelSteelWy = GetModelSteelWy * 1000
    End Function
End Module
