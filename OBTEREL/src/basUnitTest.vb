Option Strict Off
Option Explicit On


''' <summary>
''' Declares no members; anything added here is visible across OBTEREL without qualification.
''' </summary>
Module basUnitTest

End Module
