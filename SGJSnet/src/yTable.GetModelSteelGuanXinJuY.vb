' Returns a Double for a steel section name by exact string lookup, then scales every result by
' 10000 before returning. One outer Select Case holds the I-section (工字钢) and channel (槽钢) labels.
' Its Case Else passes the same name to an inner Select Case that holds the angle (角钢) labels.
' Each path assigns the function name exactly once, so the single multiplication at the end
' applies to whatever value was picked. Names matched by neither table get the inner default.
Partial Module yTable
    ''' <summary>
    ''' SteelName must match a Case label character for character, including the 号, 槽钢 or 角钢 suffix,
    ''' the leading "[" on channel names and the "×" signs in angle names. Any other spelling, an
    ''' empty string or Nothing matches no label and falls through to the inner default instead of
    ''' raising an error.
    ''' </summary>
    Public Function GetModelSteelGuanXinJuY(ByVal SteelName As String) As Double
      
        ' The result is built in the function-name variable rather than returned at once. Control
        ' must reach the scaling step at the bottom, so each branch only assigns.
        Select Case SteelName
            ' The I-section entries run from the smallest number to the largest, and the table
            ' values increase steadily down this list, from 33 to 1924.91. A mistyped value would
            ' stand out against its neighbours.
            Case "10号工字钢"
                ' The # suffix makes the literal a Double, matching the return type. 33.0 here
                ' becomes 330000 after the final scaling.
                GetModelSteelGuanXinJuY = 33.0#
            Case "12.6号工字钢"
                GetModelSteelGuanXinJuY = 46.906
            Case "14号工字钢"
                GetModelSteelGuanXinJuY = 64.4
            Case "16号工字钢"
                GetModelSteelGuanXinJuY = 93.1
            Case "18号工字钢"
                GetModelSteelGuanXinJuY = 122.0#
            ' The a/b/c letters mark variants of one nominal number. In every lettered group of
            ' this I-section table the value rises from a to b to c; for example, 20a gives 158
            ' and 20b gives 169.
            Case "20a号工字钢"
                GetModelSteelGuanXinJuY = 158.0#
            Case "20b号工字钢"
                GetModelSteelGuanXinJuY = 169.0#
            Case "22a号工字钢"
                GetModelSteelGuanXinJuY = 225.0#
            Case "22b号工字钢"
                GetModelSteelGuanXinJuY = 239.0#
            Case "25a号工字钢"
                GetModelSteelGuanXinJuY = 280.046
            Case "25b号工字钢"
                GetModelSteelGuanXinJuY = 309.297
            Case "28a号工字钢"
                GetModelSteelGuanXinJuY = 345.051
            Case "28b号工字钢"
                GetModelSteelGuanXinJuY = 379.496
            ' A three-variant group: 32a, 32b and 32c give 459.93, 501.53 and 543.81, which become
            ' 4599300, 5015300 and 5438100 after scaling.
            Case "32a号工字钢"
                GetModelSteelGuanXinJuY = 459.93
            Case "32b号工字钢"
                GetModelSteelGuanXinJuY = 501.53
            Case "32c号工字钢"
                GetModelSteelGuanXinJuY = 543.81
            Case "36a号工字钢"
                GetModelSteelGuanXinJuY = 552.0#
            Case "36b号工字钢"
                GetModelSteelGuanXinJuY = 582.0#
            Case "36c号工字钢"
                GetModelSteelGuanXinJuY = 612.0#
            Case "40a号工字钢"
                GetModelSteelGuanXinJuY = 660.0#
            Case "40b号工字钢"
                GetModelSteelGuanXinJuY = 692.0#
            Case "40c号工字钢"
                GetModelSteelGuanXinJuY = 727.0#
            Case "45a号工字钢"
                GetModelSteelGuanXinJuY = 855.0#
            Case "45b号工字钢"
                GetModelSteelGuanXinJuY = 894.0#
            Case "45c号工字钢"
                GetModelSteelGuanXinJuY = 938.0#
            Case "50a号工字钢"
                GetModelSteelGuanXinJuY = 1120.0#
            Case "50b号工字钢"
                GetModelSteelGuanXinJuY = 1170.0#
            Case "50c号工字钢"
                GetModelSteelGuanXinJuY = 1220.0#
            ' Values from 56a onward carry two decimals. Scaling keeps them exact to within Double
            ' precision: 1370.16 becomes 13701600.
            Case "56a号工字钢"
                GetModelSteelGuanXinJuY = 1370.16
            Case "56b号工字钢"
                GetModelSteelGuanXinJuY = 1486.75
            Case "56c号工字钢"
                GetModelSteelGuanXinJuY = 1558.39
            Case "63a号工字钢"
                GetModelSteelGuanXinJuY = 1700.55
            Case "63b号工字钢"
                GetModelSteelGuanXinJuY = 1812.07
            Case "63c号工字钢"
                GetModelSteelGuanXinJuY = 1924.91

            ' Channel labels begin with "[" and have no 号 character, unlike the I-section labels
            ' above. A channel name typed without the bracket matches nothing in either table and
            ' gets the default value.
            Case "[5槽钢"
                GetModelSteelGuanXinJuY = 8.3
            Case "[6.3槽钢"
                GetModelSteelGuanXinJuY = 11.872
            Case "[8槽钢"
                GetModelSteelGuanXinJuY = 16.6
            Case "[10槽钢"
                GetModelSteelGuanXinJuY = 25.6
            Case "[12.6槽钢"
                GetModelSteelGuanXinJuY = 37.99
            ' From 14 onward the channel sizes come in lettered a/b variants, and from 25 onward
            ' in a/b/c variants. Each variant must be passed with its letter, because a bare
            ' "[14槽钢" has no entry.
            Case "[14a槽钢"
                GetModelSteelGuanXinJuY = 53.2
            Case "[14b槽钢"
                GetModelSteelGuanXinJuY = 61.1
            Case "[16a槽钢"
                GetModelSteelGuanXinJuY = 73.3
            Case "[16b槽钢"
                GetModelSteelGuanXinJuY = 83.4
            Case "[18a槽钢"
                GetModelSteelGuanXinJuY = 98.6
            Case "[18b槽钢"
                GetModelSteelGuanXinJuY = 111.0#
            Case "[20a槽钢"
                GetModelSteelGuanXinJuY = 128.0#
            Case "[20b槽钢"
                GetModelSteelGuanXinJuY = 143.6
            Case "[22a槽钢"
                GetModelSteelGuanXinJuY = 157.8
            Case "[22b槽钢"
                GetModelSteelGuanXinJuY = 176.4
            ' Each channel value is looked up on its own and not derived from its neighbours.
            ' Adding a size means adding its own Case with its own number.
            Case "[25a槽钢"
                GetModelSteelGuanXinJuY = 175.529
            Case "[25b槽钢"
                GetModelSteelGuanXinJuY = 196.421
            Case "[25c槽钢"
                GetModelSteelGuanXinJuY = 218.415
            Case "[28a槽钢"
                GetModelSteelGuanXinJuY = 217.989
            Case "[28b槽钢"
                GetModelSteelGuanXinJuY = 242.144
            Case "[28c槽钢"
                GetModelSteelGuanXinJuY = 267.602
            Case "[32a槽钢"
                GetModelSteelGuanXinJuY = 304.787
            Case "[32b槽钢"
                GetModelSteelGuanXinJuY = 336.332
            Case "[32c槽钢"
                GetModelSteelGuanXinJuY = 374.175
            Case "[36a槽钢"
                GetModelSteelGuanXinJuY = 455.0#
            Case "[36b槽钢"
                GetModelSteelGuanXinJuY = 496.7
            Case "[36c槽钢"
                GetModelSteelGuanXinJuY = 536.4
            Case "[40a槽钢"
                GetModelSteelGuanXinJuY = 592.0#
            Case "[40b槽钢"
                GetModelSteelGuanXinJuY = 640.0#
            Case "[40c槽钢"
                GetModelSteelGuanXinJuY = 687.8

            ' Only names absent from both tables above reach this branch. The inner Select
            ' re-tests the same SteelName against the angle labels, so the outer list is always
            ' checked first.
            Case Else
                ' Angle labels embed the three dimensions after "b×d×r=", ending in "mm". The
                ' whole label, dimensions included, is the key, so two angles of the same 号 number
                ' but different thickness d are separate entries with different values.
                Select Case SteelName
                    ' The smallest angle entry: 0.17 scales to 1700. For a given 号 number, each
                    ' added millimetre of d gives a larger value in the rows that follow.
                    Case "2号角钢b×d×r=20×3×3.5mm"
                        GetModelSteelGuanXinJuY = 0.17
                    Case "2号角钢b×d×r=20×4×3.5mm"
                        GetModelSteelGuanXinJuY = 0.22
                    Case "2.5号角钢b×d×r=25×3×3.5mm"
                        GetModelSteelGuanXinJuY = 0.34
                    Case "2.5号角钢b×d×r=25×4×3.5mm"
                        GetModelSteelGuanXinJuY = 0.43
                    Case "3号角钢b×d×r=30×3×4.5mm"
                        GetModelSteelGuanXinJuY = 0.61
                    Case "3号角钢b×d×r=30×4×4.5mm"
                        GetModelSteelGuanXinJuY = 0.77
                    Case "3.6号角钢b×d×r=36×3×4.5mm"
                        GetModelSteelGuanXinJuY = 1.07
                    Case "3.6号角钢b×d×r=36×4×4.5mm"
                        GetModelSteelGuanXinJuY = 1.37
                    Case "3.6号角钢b×d×r=36×5×4.5mm"
                        GetModelSteelGuanXinJuY = 1.65
                    ' The 4号 group has three thicknesses at r = 5mm. The r value in the label has
                    ' to match the table, so "40×4×5mm" is found but any other r for the same b
                    ' and d is not.
                    Case "4号角钢b×d×r=40×3×5mm"
                        GetModelSteelGuanXinJuY = 1.49
                    Case "4号角钢b×d×r=40×4×5mm"
                        GetModelSteelGuanXinJuY = 1.91
                    Case "4号角钢b×d×r=40×5×5mm"
                        GetModelSteelGuanXinJuY = 2.3
                    Case "4.5号角钢b×d×r=45×3×5mm"
                        GetModelSteelGuanXinJuY = 2.14
                    Case "4.5号角钢b×d×r=45×4×5mm"
                        GetModelSteelGuanXinJuY = 2.75
                    Case "4.5号角钢b×d×r=45×5×5mm"
                        GetModelSteelGuanXinJuY = 3.33
                    Case "4.5号角钢b×d×r=45×6×5mm"
                        GetModelSteelGuanXinJuY = 3.89
                    Case "5号角钢b×d×r=50×3×5.5mm"
                        GetModelSteelGuanXinJuY = 2.98
                    Case "5号角钢b×d×r=50×4×5.5mm"
                        GetModelSteelGuanXinJuY = 3.82
                    Case "5号角钢b×d×r=50×5×5.5mm"
                        GetModelSteelGuanXinJuY = 4.64
                    Case "5号角钢b×d×r=50×6×5.5mm"
                        GetModelSteelGuanXinJuY = 5.42
                    Case "5.6号角钢b×d×r=56×3×6mm"
                        GetModelSteelGuanXinJuY = 4.24
                    Case "5.6号角钢b×d×r=56×4×6mm"
                        GetModelSteelGuanXinJuY = 5.46
                    Case "5.6号角钢b×d×r=56×5×6mm"
                        GetModelSteelGuanXinJuY = 6.61
                    Case "5.6号角钢b×d×r=56×8×6mm"
                        GetModelSteelGuanXinJuY = 9.89
                    Case "6.3号角钢b×d×r=63×4×7mm"
                        GetModelSteelGuanXinJuY = 7.89
                    Case "6.3号角钢b×d×r=63×5×7mm"
                        GetModelSteelGuanXinJuY = 9.57
                    Case "6.3号角钢b×d×r=63×6×7mm"
                        GetModelSteelGuanXinJuY = 11.2
                    Case "6.3号角钢b×d×r=63×8×7mm"
                        GetModelSteelGuanXinJuY = 14.33
                    Case "6.3号角钢b×d×r=63×10×7mm"
                        GetModelSteelGuanXinJuY = 17.33
                    Case "7号角钢b×d×r=70×4×8mm"
                        GetModelSteelGuanXinJuY = 10.99
                    Case "7号角钢b×d×r=70×5×8mm"
                        GetModelSteelGuanXinJuY = 13.34
                    Case "7号角钢b×d×r=70×6×8mm"
                        GetModelSteelGuanXinJuY = 15.61
                    Case "7号角钢b×d×r=70×7×8mm"
                        GetModelSteelGuanXinJuY = 17.82
                    Case "7号角钢b×d×r=70×8×8mm"
                        GetModelSteelGuanXinJuY = 19.98
                    Case "7.5号角钢b×d×r=75×5×9mm"
                        GetModelSteelGuanXinJuY = 16.63
                    Case "7.5号角钢b×d×r=75×6×9mm"
                        GetModelSteelGuanXinJuY = 19.51
                    Case "7.5号角钢b×d×r=75×7×9mm"
                        GetModelSteelGuanXinJuY = 22.18
                    Case "7.5号角钢b×d×r=75×8×9mm"
                        GetModelSteelGuanXinJuY = 24.86
                    Case "7.5号角钢b×d×r=75×10×9mm"
                        GetModelSteelGuanXinJuY = 30.05
                    Case "8号角钢b×d×r=80×5×9mm"
                        GetModelSteelGuanXinJuY = 20.25
                    Case "8号角钢b×d×r=80×6×9mm"
                        GetModelSteelGuanXinJuY = 23.72
                    Case "8号角钢b×d×r=80×7×9mm"
                        GetModelSteelGuanXinJuY = 27.09
                    Case "8号角钢b×d×r=80×8×9mm"
                        GetModelSteelGuanXinJuY = 30.39
                    Case "8号角钢b×d×r=80×10×9mm"
                        GetModelSteelGuanXinJuY = 36.77
                    Case "9号角钢b×d×r=90×6×10mm"
                        GetModelSteelGuanXinJuY = 34.28
                    Case "9号角钢b×d×r=90×7×10mm"
                        GetModelSteelGuanXinJuY = 39.18
                    Case "9号角钢b×d×r=90×8×10mm"
                        GetModelSteelGuanXinJuY = 43.97
                    Case "9号角钢b×d×r=90×10×10mm"
                        GetModelSteelGuanXinJuY = 53.26
                    Case "9号角钢b×d×r=90×12×10mm"
                        GetModelSteelGuanXinJuY = 62.22
                    ' The 10号 group has the most thicknesses, from 6 to 16 mm. "100×14×12mm" gives
                    ' 99.0, which scales to 990000.
                    Case "10号角钢b×d×r=100×6×12mm"
                        GetModelSteelGuanXinJuY = 47.92
                    Case "10号角钢b×d×r=100×7×12mm"
                        GetModelSteelGuanXinJuY = 54.74
                    Case "10号角钢b×d×r=100×8×12mm"
                        GetModelSteelGuanXinJuY = 61.41
                    Case "10号角钢b×d×r=100×10×12mm"
                        GetModelSteelGuanXinJuY = 74.35
                    Case "10号角钢b×d×r=100×12×12mm"
                        GetModelSteelGuanXinJuY = 86.84
                    Case "10号角钢b×d×r=100×14×12mm"
                        GetModelSteelGuanXinJuY = 99.0#
                    Case "10号角钢b×d×r=100×16×12mm"
                        GetModelSteelGuanXinJuY = 110.89
                    Case "11号角钢b×d×r=110×7×12mm"
                        GetModelSteelGuanXinJuY = 73.38
                    Case "11号角钢b×d×r=110×8×12mm"
                        GetModelSteelGuanXinJuY = 82.42
                    Case "11号角钢b×d×r=110×10×12mm"
                        GetModelSteelGuanXinJuY = 99.98
                    Case "11号角钢b×d×r=110×12×12mm"
                        GetModelSteelGuanXinJuY = 116.93
                    Case "11号角钢b×d×r=110×14×12mm"
                        GetModelSteelGuanXinJuY = 133.4
                    Case "12.5号角钢b×d×r=125×8×14mm"
                        GetModelSteelGuanXinJuY = 123.16
                    Case "12.5号角钢b×d×r=125×10×14mm"
                        GetModelSteelGuanXinJuY = 149.46
                    Case "12.5号角钢b×d×r=125×12×14mm"
                        GetModelSteelGuanXinJuY = 174.88
                    Case "12.5号角钢b×d×r=125×14×14mm"
                        GetModelSteelGuanXinJuY = 199.57
                    Case "14号角钢b×d×r=140×10×14mm"
                        GetModelSteelGuanXinJuY = 212.04
                    Case "14号角钢b×d×r=140×12×14mm"
                        GetModelSteelGuanXinJuY = 248.57
                    Case "14号角钢b×d×r=140×14×14mm"
                        GetModelSteelGuanXinJuY = 284.06
                    Case "14号角钢b×d×r=140×16×14mm"
                        GetModelSteelGuanXinJuY = 318.67
                    Case "16号角钢b×d×r=160×10×16mm"
                        GetModelSteelGuanXinJuY = 321.76
                    Case "16号角钢b×d×r=160×12×16mm"
                        GetModelSteelGuanXinJuY = 377.49
                    Case "16号角钢b×d×r=160×14×16mm"
                        GetModelSteelGuanXinJuY = 431.7
                    Case "16号角钢b×d×r=160×16×16mm"
                        GetModelSteelGuanXinJuY = 484.59
                    Case "18号角钢b×d×r=180×12×16mm"
                        GetModelSteelGuanXinJuY = 542.61
                    Case "18号角钢b×d×r=180×14×16mm"
                        GetModelSteelGuanXinJuY = 621.53
                    Case "18号角钢b×d×r=180×16×16mm"
                        GetModelSteelGuanXinJuY = 698.6
                    Case "18号角钢b×d×r=180×18×16mm"
                        GetModelSteelGuanXinJuY = 762.01
                    Case "20号角钢b×d×r=200×14×18mm"
                        GetModelSteelGuanXinJuY = 863.83
                    Case "20号角钢b×d×r=200×16×18mm"
                        GetModelSteelGuanXinJuY = 971.41
                    Case "20号角钢b×d×r=200×18×18mm"
                        GetModelSteelGuanXinJuY = 1076.74
                    Case "20号角钢b×d×r=200×20×18mm"
                        GetModelSteelGuanXinJuY = 1180.04
                    ' This is the last and largest angle entry, and the Case Else below reuses its
                    ' value.
                    Case "20号角钢b×d×r=200×24×18mm"
                        GetModelSteelGuanXinJuY = 1381.53
                    ' Any name unknown to both tables lands here. This includes misspelled
                    ' I-section or channel names, an empty string and Nothing, because VB compares
                    ' a Nothing string as empty and no label is empty.
                    Case Else
                        ' The fallback is the same number as the 200×24×18mm angle. An unmatched
                        ' name therefore yields 1381.53 × 10000 = 13815300 rather than zero or an
                        ' error, and callers cannot tell it apart from that real entry by the
                        ' result alone.
                        GetModelSteelGuanXinJuY = 1381.53

                End Select
        End Select


        ' This scaling runs on every path, default included, so every figure written in the tables
        ' above is 1/10000 of what callers receive. For example, "[8槽钢" gives 16.6 × 10000 =
        ' 166000, and "14号工字钢" gives 64.4 × 10000 = 644000. New Case values must be entered on the
        ' same pre-scaled basis.
        GetModelSteelGuanXinJuY *= 10000

    End Function
End Module
