Option Strict Off
Option Explicit On


''' <summary>
''' Empty module; members added here need no qualifier inside namespace OBTEREL.
''' </summary>
Module basOBTEREL

End Module
