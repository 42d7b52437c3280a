''' <summary>
''' The fresh-concrete side pressure dialog of the Shanghai beam form (frmBeamZZCalcu_SH) is the
''' general one, frmConcreteYLCal: with glngSign 9 it stores the result under "梁新浇混凝土",
''' which that form writes to JS.exe.
''' </summary>
Public Class frmConcreteYLCal_SH
    Inherits frmConcreteYLCal
End Class
