' Looks up a fixed number for a steel section label, covering I-beams (工字钢), channels (槽钢) and
' equal-angle sections (角钢), and returns that number multiplied by ten. The work is a single
' Select Case over exact label strings, followed by one scaling step, so callers only ever receive
' scaled values and no state is kept between calls. A label missing from the table falls through
' to the same figure as the largest angle entry instead of raising an error.
Partial Module yTable

    '======================计算程序Model参数================================
    '钢材理论重量表  
    '米质量/kg/m
    Public Function GetModelSteelZhongXin(ByVal SteelName As String) As Double
        ' Each Case compares the whole label as one string, so the text must match an entry
        ' exactly. That includes the size letter, the "号" marker, the leading "[" on channel names
        ' and the "×" multiplication signs in angle names; a plain "x" or an extra space sends the
        ' call to Case Else. A Nothing argument compares equal to an empty string in Visual Basic,
        ' matches no entry and also lands in Case Else. Cases are tested top to bottom and no
        ' label appears twice, so order does not change any result.
        Select Case SteelName
            ' Stored values are unscaled; this entry, 3.4, leaves the function as 34 after the
            ' multiply at the end.
            Case "10号工字钢" : GetModelSteelZhongXin = 3.4 '3.340*10
            Case "12.6号工字钢" : GetModelSteelZhongXin = 3.7
            Case "14号工字钢" : GetModelSteelZhongXin = 4
            Case "16号工字钢" : GetModelSteelZhongXin = 4.4
            Case "18号工字钢" : GetModelSteelZhongXin = 4.7
            ' From size 20 upward I-beams come in lettered variants, and within a size each letter
            ' adds 0.1 to the stored value. For example, 32a, 32b and 32c hold 6.5, 6.6 and 6.7
            ' and are returned as 65, 66 and 67.
            Case "20a号工字钢" : GetModelSteelZhongXin = 5
            Case "20b号工字钢" : GetModelSteelZhongXin = 5.1
            Case "22a号工字钢" : GetModelSteelZhongXin = 5.5
            Case "22b号工字钢" : GetModelSteelZhongXin = 5.6
            Case "25a号工字钢" : GetModelSteelZhongXin = 5.8
            Case "25b号工字钢" : GetModelSteelZhongXin = 5.9
            Case "28a号工字钢" : GetModelSteelZhongXin = 6.1
            Case "28b号工字钢" : GetModelSteelZhongXin = 6.2
            Case "32a号工字钢" : GetModelSteelZhongXin = 6.5
            Case "32b号工字钢" : GetModelSteelZhongXin = 6.6
            Case "32c号工字钢" : GetModelSteelZhongXin = 6.7
            Case "36a号工字钢" : GetModelSteelZhongXin = 6.8
            Case "36b号工字钢" : GetModelSteelZhongXin = 6.9
            Case "36c号工字钢" : GetModelSteelZhongXin = 7
            Case "40a号工字钢" : GetModelSteelZhongXin = 7.1
            Case "40b号工字钢" : GetModelSteelZhongXin = 7.2
            Case "40c号工字钢" : GetModelSteelZhongXin = 7.3
            Case "45a号工字钢" : GetModelSteelZhongXin = 7.5
            Case "45b号工字钢" : GetModelSteelZhongXin = 7.6
            Case "45c号工字钢" : GetModelSteelZhongXin = 7.7
            Case "50a号工字钢" : GetModelSteelZhongXin = 7.9
            Case "50b号工字钢" : GetModelSteelZhongXin = 8
            Case "50c号工字钢" : GetModelSteelZhongXin = 8.1
            Case "56a号工字钢" : GetModelSteelZhongXin = 8.3
            Case "56b号工字钢" : GetModelSteelZhongXin = 8.4
            Case "56c号工字钢" : GetModelSteelZhongXin = 8.5
            Case "63a号工字钢" : GetModelSteelZhongXin = 8.8
            Case "63b号工字钢" : GetModelSteelZhongXin = 8.9
            Case "63c号工字钢" : GetModelSteelZhongXin = 9
            ' Channel labels start with "[" and have no closing bracket. The smaller channels up
            ' to 12.6 have no letter; from 14 on, a, b and sometimes c variants follow. As
            ' everywhere, the figure is scaled on return, so "[25a槽钢" gives 2.065 × 10 = 20.65.
            Case "[5槽钢" : GetModelSteelZhongXin = 1.35
            Case "[6.3槽钢" : GetModelSteelZhongXin = 1.36
            Case "[8槽钢" : GetModelSteelZhongXin = 1.43
            Case "[10槽钢" : GetModelSteelZhongXin = 1.52
            Case "[12.6槽钢" : GetModelSteelZhongXin = 1.59
            Case "[14a槽钢" : GetModelSteelZhongXin = 1.71
            Case "[14b槽钢" : GetModelSteelZhongXin = 1.67
            Case "[16a槽钢" : GetModelSteelZhongXin = 1.8
            Case "[16b槽钢" : GetModelSteelZhongXin = 1.75
            Case "[18a槽钢" : GetModelSteelZhongXin = 1.88
            Case "[18b槽钢" : GetModelSteelZhongXin = 1.84
            Case "[20a槽钢" : GetModelSteelZhongXin = 2.01
            Case "[20b槽钢" : GetModelSteelZhongXin = 1.95
            Case "[22a槽钢" : GetModelSteelZhongXin = 2.1
            Case "[22b槽钢" : GetModelSteelZhongXin = 2.03
            Case "[25a槽钢" : GetModelSteelZhongXin = 2.065
            Case "[25b槽钢" : GetModelSteelZhongXin = 1.982
            Case "[25c槽钢" : GetModelSteelZhongXin = 1.921
            Case "[28a槽钢" : GetModelSteelZhongXin = 2.097
            Case "[28b槽钢" : GetModelSteelZhongXin = 2.016
            Case "[28c槽钢" : GetModelSteelZhongXin = 1.951
            Case "[32a槽钢" : GetModelSteelZhongXin = 2.242
            Case "[32b槽钢" : GetModelSteelZhongXin = 2.158
            Case "[32c槽钢" : GetModelSteelZhongXin = 2.092
            Case "[36a槽钢" : GetModelSteelZhongXin = 2.44
            Case "[36b槽钢" : GetModelSteelZhongXin = 2.37
            Case "[36c槽钢" : GetModelSteelZhongXin = 2.34
            Case "[40a槽钢" : GetModelSteelZhongXin = 2.49
            Case "[40b槽钢" : GetModelSteelZhongXin = 2.44
            Case "[40c槽钢" : GetModelSteelZhongXin = 2.42

                '''''''''''''''''''''''''''''''''钢结构新加，先取最大值
            Case "2号角钢b×d×r=20×3×3.5mm" : GetModelSteelZhongXin = 0.6
            Case "2号角钢b×d×r=20×4×3.5mm" : GetModelSteelZhongXin = 0.64
            Case "2.5号角钢b×d×r=25×3×3.5mm" : GetModelSteelZhongXin = 0.73
            Case "2.5号角钢b×d×r=25×4×3.5mm" : GetModelSteelZhongXin = 0.76
            Case "3号角钢b×d×r=30×3×4.5mm" : GetModelSteelZhongXin = 0.85
            Case "3号角钢b×d×r=30×4×4.5mm" : GetModelSteelZhongXin = 0.89
            Case "3.6号角钢b×d×r=36×3×4.5mm" : GetModelSteelZhongXin = 1.0
            Case "3.6号角钢b×d×r=36×4×4.5mm" : GetModelSteelZhongXin = 1.04
            Case "3.6号角钢b×d×r=36×5×4.5mm" : GetModelSteelZhongXin = 1.07
            Case "4号角钢b×d×r=40×3×5mm" : GetModelSteelZhongXin = 1.09
            Case "4号角钢b×d×r=40×4×5mm" : GetModelSteelZhongXin = 1.13
            Case "4号角钢b×d×r=40×5×5mm" : GetModelSteelZhongXin = 1.17
            Case "4.5号角钢b×d×r=45×3×5mm" : GetModelSteelZhongXin = 1.22
            Case "4.5号角钢b×d×r=45×4×5mm" : GetModelSteelZhongXin = 1.26
            Case "4.5号角钢b×d×r=45×5×5mm" : GetModelSteelZhongXin = 1.3
            Case "4.5号角钢b×d×r=45×6×5mm" : GetModelSteelZhongXin = 1.33
            Case "5号角钢b×d×r=50×3×5.5mm" : GetModelSteelZhongXin = 1.34
            Case "5号角钢b×d×r=50×4×5.5mm" : GetModelSteelZhongXin = 1.38
            Case "5号角钢b×d×r=50×5×5.5mm" : GetModelSteelZhongXin = 1.42
            Case "5号角钢b×d×r=50×6×5.5mm" : GetModelSteelZhongXin = 1.46
            Case "5.6号角钢b×d×r=56×3×6mm" : GetModelSteelZhongXin = 1.48
            Case "5.6号角钢b×d×r=56×4×6mm" : GetModelSteelZhongXin = 1.53
            Case "5.6号角钢b×d×r=56×5×6mm" : GetModelSteelZhongXin = 1.57
            Case "5.6号角钢b×d×r=56×8×6mm" : GetModelSteelZhongXin = 1.68
            Case "6.3号角钢b×d×r=63×4×7mm" : GetModelSteelZhongXin = 1.7
            Case "6.3号角钢b×d×r=63×5×7mm" : GetModelSteelZhongXin = 1.74
            Case "6.3号角钢b×d×r=63×6×7mm" : GetModelSteelZhongXin = 1.78
            Case "6.3号角钢b×d×r=63×8×7mm" : GetModelSteelZhongXin = 1.85
            Case "6.3号角钢b×d×r=63×10×7mm" : GetModelSteelZhongXin = 1.93
            Case "7号角钢b×d×r=70×4×8mm" : GetModelSteelZhongXin = 1.86
            Case "7号角钢b×d×r=70×5×8mm" : GetModelSteelZhongXin = 1.91
            Case "7号角钢b×d×r=70×6×8mm" : GetModelSteelZhongXin = 1.95
            Case "7号角钢b×d×r=70×7×8mm" : GetModelSteelZhongXin = 1.99
            Case "7号角钢b×d×r=70×8×8mm" : GetModelSteelZhongXin = 2.03
            Case "7.5号角钢b×d×r=75×5×9mm" : GetModelSteelZhongXin = 2.04
            Case "7.5号角钢b×d×r=75×6×9mm" : GetModelSteelZhongXin = 2.07
            Case "7.5号角钢b×d×r=75×7×9mm" : GetModelSteelZhongXin = 2.11
            Case "7.5号角钢b×d×r=75×8×9mm" : GetModelSteelZhongXin = 2.15
            ' Values are not ordered across size groups: this 7.5号 entry stores 2.22, more than
            ' the first 8号 entry below at 2.15, so a larger size number does not imply a larger
            ' result.
            Case "7.5号角钢b×d×r=75×10×9mm" : GetModelSteelZhongXin = 2.22
            Case "8号角钢b×d×r=80×5×9mm" : GetModelSteelZhongXin = 2.15
            Case "8号角钢b×d×r=80×6×9mm" : GetModelSteelZhongXin = 2.19
            Case "8号角钢b×d×r=80×7×9mm" : GetModelSteelZhongXin = 2.23
            Case "8号角钢b×d×r=80×8×9mm" : GetModelSteelZhongXin = 2.27
            Case "8号角钢b×d×r=80×10×9mm" : GetModelSteelZhongXin = 2.35
            Case "9号角钢b×d×r=90×6×10mm" : GetModelSteelZhongXin = 2.44
            Case "9号角钢b×d×r=90×7×10mm" : GetModelSteelZhongXin = 2.48
            Case "9号角钢b×d×r=90×8×10mm" : GetModelSteelZhongXin = 2.52
            Case "9号角钢b×d×r=90×10×10mm" : GetModelSteelZhongXin = 2.59
            Case "9号角钢b×d×r=90×12×10mm" : GetModelSteelZhongXin = 2.67
            ' This first 10号 entry shares its value, 2.67, with the last 9号 entry above, so two
            ' different labels can return the same 26.7 and the result alone cannot identify the
            ' section.
            Case "10号角钢b×d×r=100×6×12mm" : GetModelSteelZhongXin = 2.67
            Case "10号角钢b×d×r=100×7×12mm" : GetModelSteelZhongXin = 2.71
            Case "10号角钢b×d×r=100×8×12mm" : GetModelSteelZhongXin = 2.76
            Case "10号角钢b×d×r=100×10×12mm" : GetModelSteelZhongXin = 2.84
            Case "10号角钢b×d×r=100×12×12mm" : GetModelSteelZhongXin = 2.91
            Case "10号角钢b×d×r=100×14×12mm" : GetModelSteelZhongXin = 2.99
            Case "10号角钢b×d×r=100×16×12mm" : GetModelSteelZhongXin = 3.06
            Case "11号角钢b×d×r=110×7×12mm" : GetModelSteelZhongXin = 2.96
            Case "11号角钢b×d×r=110×8×12mm" : GetModelSteelZhongXin = 3.01
            Case "11号角钢b×d×r=110×10×12mm" : GetModelSteelZhongXin = 3.09
            Case "11号角钢b×d×r=110×12×12mm" : GetModelSteelZhongXin = 3.16
            Case "11号角钢b×d×r=110×14×12mm" : GetModelSteelZhongXin = 3.24
            Case "12.5号角钢b×d×r=125×8×14mm" : GetModelSteelZhongXin = 3.37
            Case "12.5号角钢b×d×r=125×10×14mm" : GetModelSteelZhongXin = 3.45
            Case "12.5号角钢b×d×r=125×12×14mm" : GetModelSteelZhongXin = 3.53
            Case "12.5号角钢b×d×r=125×14×14mm" : GetModelSteelZhongXin = 3.61
            Case "14号角钢b×d×r=140×10×14mm" : GetModelSteelZhongXin = 3.82
            Case "14号角钢b×d×r=140×12×14mm" : GetModelSteelZhongXin = 3.9
            Case "14号角钢b×d×r=140×14×14mm" : GetModelSteelZhongXin = 3.98
            Case "14号角钢b×d×r=140×16×14mm" : GetModelSteelZhongXin = 4.06
            Case "16号角钢b×d×r=160×10×16mm" : GetModelSteelZhongXin = 4.31
            Case "16号角钢b×d×r=160×12×16mm" : GetModelSteelZhongXin = 4.39
            Case "16号角钢b×d×r=160×14×16mm" : GetModelSteelZhongXin = 4.47
            Case "16号角钢b×d×r=160×16×16mm" : GetModelSteelZhongXin = 4.55
            Case "18号角钢b×d×r=180×12×16mm" : GetModelSteelZhongXin = 4.89
            Case "18号角钢b×d×r=180×14×16mm" : GetModelSteelZhongXin = 4.97
            Case "18号角钢b×d×r=180×16×16mm" : GetModelSteelZhongXin = 5.05 '计算书选取这个
            Case "18号角钢b×d×r=180×18×16mm" : GetModelSteelZhongXin = 5.13
            Case "20号角钢b×d×r=200×14×18mm" : GetModelSteelZhongXin = 5.46
            Case "20号角钢b×d×r=200×16×18mm" : GetModelSteelZhongXin = 5.54
            Case "20号角钢b×d×r=200×18×18mm" : GetModelSteelZhongXin = 5.62
            Case "20号角钢b×d×r=200×20×18mm" : GetModelSteelZhongXin = 5.69
            ' Largest angle in the table; its 5.87 is also the value Case Else uses, so this
            ' section and any unrecognised label both come back as 58.7.
            Case "20号角钢b×d×r=200×24×18mm" : GetModelSteelZhongXin = 5.87
            ' An unmatched label gets 5.87 rather than an error or a sentinel, so a caller cannot
            ' tell from the result alone that the name was not found; a new section needs its own
            ' Case above this line to get a distinct value.
            Case Else : GetModelSteelZhongXin = 5.87
        End Select
        ' The multiply runs after every branch, Case Else included, because each Case only assigns
        ' the function's implicit return variable and none exits early. Removing this line, or
        ' adding a Return inside a Case, would hand back the unscaled figure, such as 3.7 instead
        ' of 37 for "12.6号工字钢". Adding an entry therefore means storing the unscaled number and
        ' letting this step scale it.
        GetModelSteelZhongXin *= 10
    End Function

End Module
