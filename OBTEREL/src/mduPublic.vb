''' <summary>
''' 公共变量、常量与枚举：程序标题、配置、工程与设备库的记录集、导线电缆的类型编号。
''' </summary>
Module mduPublic

    Public cfgDestInterrupt As Integer       'pkpm.ini [CFG_DEVICE] DestInterrupt：100云平台，126/255加密锁，300授权
    Public idleMinute As Integer = 30        '云平台版空闲退出的分钟数
    Public strYun As String = ""
    Public BlnPointActive As Boolean = True
    Public blnTestAccount As Boolean
    Public gstrCapi As String = "临时用电"
    Public FileExt As String = ".OBTEREL"
    Public DialogFilter As String = ""
    Public Const Vision As String = "5.0"   '工程文件版本号

    '工程数据库
    Public Dbcon As ADODB.Connection
    ''' <summary>
    ''' These recordsets are module-level and shared, so every caller works with the same open
    ''' objects and the same current-record position.
    ''' </summary>
    Public VersionRe As ADODB.Recordset
    Public ZPXRe As ADODB.Recordset
    Public GXRe As ADODB.Recordset
    Public FPXRe As ADODB.Recordset
    Public EGRe As ADODB.Recordset
    Public ProInfo As ADODB.Recordset
    '设备库
    Public DEVDbcon As ADODB.Connection
    ''' <summary>
    ''' The device library has its own connection, DEVDbcon, separate from the project connection
    ''' Dbcon.
    ''' </summary>
    Public DevRe As ADODB.Recordset
    Public DevKindRe As ADODB.Recordset
    Public DevVersionRe As ADODB.Recordset
    Public DevCable As ADODB.Recordset
    Public DevWire As ADODB.Recordset
    Public DevSwitch As ADODB.Recordset
    Public DevTrans As ADODB.Recordset
    Public DevCrePrt As ADODB.Recordset
    Public DevDaoSwi As ADODB.Recordset
    Public DevFuse As ADODB.Recordset

    '线路类型 WireType
    Public Const WIRETYPE_LOW As Short = 1       '导线
    Public Const WIRETYPE_CABLE As Short = 2     '电缆线
    '线芯材料 WireCore_Type
    Public Const WIRE_CORE_COPPER As Short = 1   '铜芯
    Public Const WIRE_CORE_ALUMINIUM As Short = 2 '铝芯
    '导线敷设方式 WireFS_Type
    Public Const WIRE_FS_AIR As Short = 1        '架空(空气明敷)
    Public Const WIRE_FS_PIPE_STEEL As Short = 2 '穿焊接钢管
    Public Const WIRE_FS_PIPE_PLASTIC As Short = 3 '穿硬塑料管
    '电缆敷设方式 CableFS_Type
    Public Const CABLE_FS_AIR As Short = 1       '空气明敷
    Public Const CABLE_FS_EARTH As Short = 2     '埋地敷设
    '导线绝缘 WireInsuType
    Public Const WIRE_INSU_RUBBER As Short = 1   '橡皮
    Public Const WIRE_INSU_PLASTIC As Short = 2  '塑料
    '电缆绝缘 CableInsuType
    Public Const CABLE_INSU_PVC As Short = 1             '聚氯乙烯
    Public Const CABLE_INSU_ARMORED_PVC As Short = 2     '聚氯乙烯(铠装)
    Public Const CABLE_INSU_XLPE As Short = 3            '交联聚乙烯
    Public Const CABLE_INSU_ARMORED_XLPE As Short = 4    '交联聚乙烯(铠装)
    '漏电保护级别 CreClass
    Public Const CRE_1 As Short = 1
    Public Const CRE_2 As Short = 2
    Public Const CRE_3 As Short = 3

    '选择表的行类别
    Public Enum enumRowCellType
        PDSCZLDX = 1   '配电箱
        CLZLDX = 2     '刀开关加熔断器的设备
        SBDX = 3       '自动开关的设备
        GLDX = 4       '干线、分路
    End Enum

    '选择表的元件所在层次
    Public Enum enumElecType
        ZJPX = 1       '总配箱
        BYQ = 2        '干线
        FPX = 3        '分配箱
        FPXSWI = 4     '分配箱分路
        SWI = 5        '用电设备
    End Enum

    Public Enum enumWirCabType
        Wire = 1
        Cable = 2
    End Enum

    '分配箱的分组方式
    Public Enum enumFPXGroupType
        FPXGT_BOX = 0  '分组箱
        FPXGT_DIS = 1  '分组器
    End Enum

    '设备类型
    Public Enum enumDeviceType
        DT_Power = 1     '动力
        DT_Capsule = 2   '照明
    End Enum

    '加密锁与授权(宿主：始终拒绝的替身)
    Declare Function ck_netsg Lib "_ipt.dll" (ByVal kk As Integer, ByVal k1 As Integer, ByVal k2 As Integer, ByVal k3 As Integer, ByVal k4 As Integer, ByVal intN As Integer) As Integer
    Declare Function cknetkey_Cert Lib "_ipt.dll" (ByVal kk As Integer, ByVal kind As Integer) As Integer
    Declare Function Login_SubMod Lib "iptnew.dll" (ByRef iKey As Integer, ByRef isub As Integer) As Integer
    Declare Sub closekey Lib "iptnew.dll" ()

End Module
