Option Strict Off
Option Explicit On

Partial Module Data
	'能力评估

End Module
