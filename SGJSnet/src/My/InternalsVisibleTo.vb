' The VB tests (tests/VBTests) and 002's report writers (ClassLibrary1, which stand on 009's ClsBK,
' frmBk and frmTestMyControl) reach the program's modules, which are Friend.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("VBTests")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("ClassLibrary1")>
