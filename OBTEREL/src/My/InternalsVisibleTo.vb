' The VB tests of 005 call the program's modules and forms.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("VBTests005")>
