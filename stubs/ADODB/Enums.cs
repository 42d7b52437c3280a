// Stand-in for ADODB's enums that the code sets (cursor location, lock and cursor types).
namespace ADODB
{
    public enum CursorLocationEnum { adUseNone = 1, adUseServer = 2, adUseClient = 3 }

    public enum LockTypeEnum
    {
        adLockUnspecified = -1, adLockReadOnly = 1, adLockPessimistic = 2, adLockOptimistic = 3, adLockBatchOptimistic = 4
    }

    public enum CursorTypeEnum
    {
        adOpenUnspecified = -1, adOpenForwardOnly = 0, adOpenKeyset = 1, adOpenDynamic = 2, adOpenStatic = 3
    }
}
