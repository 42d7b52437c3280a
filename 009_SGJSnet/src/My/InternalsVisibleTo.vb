' The VB tests (tests/VBTests) reach the program's modules, which are Friend.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("VBTests")>
