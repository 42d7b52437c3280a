''' <summary>
''' Holds the program's shared state: names of the open project and files, default design values,
''' counters and indices, dirty flags, and lists of catalog items and of ZPX, GX, FPX and EG
''' records. Because this is a Module, each field exists once and is visible to all code, so a
''' change made anywhere is seen everywhere. The record classes point upward by numeric fields:
''' dElect_Group carries FPXID, dFPX carries GXID, and dGX carries ZPXID, while dZPX, dGX and dFPX
''' hold counts of their children. Catalog item classes start with ID -1 and a placeholder name
''' meaning nothing is selected, and provide Clone for copies.
''' </summary>
Module mduData

    ''' <summary>
    ''' Like every String field in this module, this starts as Nothing, not an empty string, until
    ''' some code assigns it, so readers must allow for Nothing.
    ''' </summary>
    Public gstrSelNode As String '地勘选择的图层节点名
    ''' <summary>
    ''' Declared without a type, so the constant takes its type from the literal and is a Double
    ''' fixed at compile time.
    ''' </summary>
    Public Const gdblKb = 1.1
    Public gstrFileOpen As String '打开的文件
    Public gstrReturnVal As String
    Public gCableAreaX As Single


    Public sCur_DB_Name As String '当前打开的项目数据库
    Public sCur_File_Name As String '当前打开的文件的文件名
    Public sCur_RTF_Name As String '当前按照WORD打开的文件的文件名
    Public sCur_PRJ_Name As String '当前打开的工程编号
    Public sCur_PRJ_Address As String  '当前打开的工程地址
    Public sCur_StructType As String '当前打开的工程结构类型
    Public sCur_PlanTimeLimit As String '当前打开的工程方案设计完成时间
    Public sCur_Area As String  '当前打开的工程占地面积
    Public sCur_TotalHeight As String  '当前打开的工程总高度
    Public sCur_Layers As String  '当前打开的工程层数
    Public sCur_NormalHeight As String  '当前打开的工程标准层层高
    Public sCur_PrepareCompany As String  '当前打开的工程编制单位
    Public sCur_Preparer As String  '当前打开的工程编制人
    Public DBVersion As String     '数据库版本号

    Public sCur_DAT_Name1 As String '当前打开的WIN工程WAVELY用的第一个数据文件
    Public sCur_DAT_Name2 As String '当前打开的WIN工程WAVELY用的第2个数据文件
    Public sCur_WMF_Name1 As String '当前打开的WIN工程WAVELY用的第一文件
    Public sCur_WMF_Name2 As String '当前打开的WIN工程WAVELY用的第二文件
    Public sCur_EXCEL_Name As String   '当前打开的Excel文件名
    Public nPicLen As Integer    '当前打开的WLD文件占几个扇区
    Public sCurrentNodeText As String
    Public sCurrentNodeKey As String
    Public sCurrentParentNodeKey As String


    Public fDef_OutV As Single '默认的母线电压
    Public fDef_WorkTem As Single   '默认的导线工作温度
    Public fDef_GX_deltaU As Single   '默认的高压允许电压损失
    Public fDef_TransZR As Single   '默认的变压器铭牌功率
    Public fDef_ZPX_Kx As Single    '默认的组匹线需要系数
    Public fDef_ZPX_Len As Single    '默认的组匹线距离
    ''' <summary>
    ''' This is the only default in this block with an initializer, so every other fDef_ and iDef_
    ''' field is zero until code elsewhere assigns it.
    ''' </summary>
    Public fDef_GX_Len As Single = 30
    Public fDef_ZTrans_Sjs As Single
    Public fDef_WMF_Type As Short
    Public fDef_PE_Type As Short
    Public iDef_Cre_Class As Short
    Public iDef_Swi_Type As Short

    Public fDef_GX_Kx As Single    '高压组默认的需要系数
    Public fDef_GX_Cosin_Fai As Single    '高压组默认的COS功率因数
    Public fDef_FPX_Kx As Single    '辐射型默认的需要系数
    Public fDef_FPX_Cosin_Fai As Single    '辐射型默认的COS功率因数
    Public iDef_ZXWire_Type As Short  '默认的中性线的类型
    Public iDef_Wire_KZ As Short  '默认的敷设的空间
    Public iDef_Wire_WB As Short    '默认的敷设的位置
    Public iDef_EGFS_Type As Short  '默认的用电设备组的敷设类型
    Public iDef_Wire_Type As Short  '默认的导线的类型
    Public iDef_Cable_Type As Short  '默认的电缆的类型
    Public iDef_WireFS_Type As Short  '默认的导线的敷设类型
    Public iDef_CableFS_Type As Short  '默认的电缆的敷设类型
    Public iDef_Insu_Type As Short  '默认的导线的绝缘类型
    Public iDef_CableInsu_Type As Short  '默认的电缆的绝缘类型
    Public iDef_Tao_Dia As Short  '默认的导线的套管直径
    Public iDef_KG_Draw As Short  '默认的是否绘配电箱框线
    Public iDef_DL_Area As Short  '默认的配电箱出线处的电流密度

    ''' <summary>
    ''' These counters are separate Short fields with no tie to the Count of the lists below, so
    ''' nothing in this module keeps them equal. Being Short, each one tops out at 32767.
    ''' </summary>
    Public iCur_Num_EG As Short  '当前设备组的数量
    Public iCur_Num_FPX As Short  '当前辐射型的数量
    Public iCur_Num_GX As Short  '当前高压组的数量
    Public iCur_Ind_EG As Short  '当前设备组的索引
    Public iCur_Ind_FPX As Short  '当前辐射型的索引
    Public iCur_Ind_GX As Short  '当前高压组的索引
    Public iCur_Ind_ZPX As Short  '当前组匹线的索引
    Public iCur_Num_Dev As Short  '当前设备的数量
    Public iCur_Num_DevKind As Short  '设备型号的数量
    Public iCur_Ind_Dev As Short  '当前选中的设备索引
    Public iCur_Num_Cab As Short  '当前电缆的数量
    Public iCur_Num_Swi As Short  '当前开关的数量
    Public iCur_Num_Dao As Short  '当前刀开关的数量
    Public iCur_Num_Fus As Short  '当前熔断器的数量
    Public iCur_Num_Cre As Short  '当前过电流保护装置的数量
    Public iCur_Num_Wir As Short  '当前导线的数量
    Public iCur_Num_Tra As Short  '当前变压器的数量

    Public DeviceDBVersion As String     '设备库版本

    ''' <summary>
    ''' All of these flags start as False when the module initializes.
    ''' </summary>
    Public IsProjCreated As Boolean      '当前工程是否新工程
    Public IsProjDirty As Boolean    '工程信息(DB)是否有改动
    Public IsBookDirty As Boolean    '计算书是否有改动
    Public IsDevDirty As Boolean     '是否装载XML设备库生成DB
    Public IsCalContinue As Boolean     '是否有计算没做
    Public IsWord As Boolean    '是否Word文档
    ''''''''''''''''选择导线用的参数'''
    Public Uxi As Single
    Public Ct3 As Single
    Public Cl3 As Single
    Public Kt As Single
    Public fmin_Wire_Ac As Single
    Public fmin_Wire_Aa As Single
    ''' <summary>
    ''' Pi rounded to four decimals, which is coarser than Math.PI, so results computed with it
    ''' differ slightly from ones computed with Math.PI.
    ''' </summary>
    Public Const fPi As Double = 3.1416
    ''''''''''''''''''''''''''''''
    Public IsCheckKey As Boolean

    ''' <summary>
    ''' Each list is created once when the module initializes, so it starts empty, is never Nothing
    ''' unless code reassigns it, and is the same instance for every caller.
    ''' </summary>
    Public ZPX As New List(Of dZPX)
    Public EG As New List(Of dElect_Group)
    Public FPX As New List(Of dFPX)
    Public GX As New List(Of dGX)

    Public Device As New List(Of dDevice)
    Public DeviceKind As New List(Of String)

    Public Switch As New List(Of dSwitch)
    Public DaoSwi As New List(Of dDaoSwi)
    Public Fuse As New List(Of dFuse)
    Public CrePrt As New List(Of dCreep_Prot)
    Public Cable As New List(Of dCable)
    Public Wire As New List(Of dWire)
    Public Transformer As New List(Of dTransformer)

    '索引文件-开关
    Public aSwitch As New List(Of Short)
    Public aDaoSwi As New List(Of Short)
    Public aFuse As New List(Of Short)
    Public aCrePrt As New List(Of Short)
    Public aWire As New List(Of Short)
    Public aCable As New List(Of Short)
    Public aTransformer As New List(Of Short)

    Public iDevVer As Short '设备库版本号

    Public iWireAreaNum As Short '铜、铝结构识别行号

    Public gstrXinHao As String '配电箱信号灯
    Public gblnDrawXinHao As Boolean  '画信号灯

    Public fWireArea As New List(Of Single)

    ''' <summary>
    ''' The constructor marks a new transformer as unselected with ID -1 and the placeholder name,
    ''' and leaves Vh and Sjs at 0.
    ''' </summary>
    Public Class dTransformer
        Public ID As Short
        Public Name As String
        Public Vh As Single
        Public Sjs As Single

        Public Sub New()
            ID = -1
            Name = "未选择"
        End Sub

        ''' <summary>
        ''' MemberwiseClone makes a shallow copy, but every field here is a value type or an
        ''' immutable String, so edits to the copy never reach the original. Assigning its Object
        ''' result straight to a dTransformer compiles only with Option Strict Off.
        ''' </summary>
        Public Function Clone() As dTransformer
            Clone = MyBase.MemberwiseClone
        End Function
    End Class

    Public Class dSwitch
        Public ID As Short
        Public Name As String
        Public I As Single
        Public Iz As Single

        Public Sub New()
            ID = -1
            Name = "未选择"
        End Sub

        ''' <summary>
        ''' Works the same way as dTransformer.Clone. Since the fields are numbers and a String, the
        ''' copy is fully separate from the source.
        ''' </summary>
        Public Function Clone() As dSwitch
            Clone = MyBase.MemberwiseClone
        End Function
    End Class

    ''' <summary>
    ''' Follows the same pattern as dSwitch, holding an ID, a name and a single rating field i that
    ''' starts at 0.
    ''' </summary>
    Public Class dCreep_Prot
        Public ID As Short
        Public Name As String
        Public i As Single

        Public Sub New()
            ID = -1
            Name = "未选择"
        End Sub

        Public Function Clone() As dCreep_Prot
            Clone = MyBase.MemberwiseClone
        End Function
    End Class

    Public Class dDaoSwi
        Public ID As Short
        Public Name As String
        Public i As Single

        Public Sub New()
            ID = -1
            Name = "未选择"
        End Sub

        Public Function Clone() As dDaoSwi
            Clone = MyBase.MemberwiseClone
        End Function
    End Class

    Public Class dFuse
        Public ID As Short
        Public Name As String
        Public Ird As Single

        Public Sub New()
            ID = -1
            Name = "未选择"
        End Sub

        Public Function Clone() As dFuse
            Clone = MyBase.MemberwiseClone
        End Function
    End Class

    ''' <summary>
    ''' The constructor sets the same unselected defaults as the other catalog classes, while
    ''' WireType, InsuType and the Single ratings all start at 0.
    ''' </summary>
    Public Class dWire '绝缘线
        Public ID As Short
        Public Name As String
        Public WireType As Short 'Cu or Al
        Public InsuType As Short ' 0 PVC or 1 YJV;2XLPE
        Public Ia As Single
        ''' <summary>
        ''' The suffix is needed because Is is a reserved word in Visual Basic and cannot be a plain
        ''' field name.
        ''' </summary>
        Public Is_Renamed As Single
        Public Ip As Single
        Public Area As Single

        Public Sub New()
            ID = -1
            Name = "未选择"
        End Sub

        Public Function Clone() As dWire
            Clone = MyBase.MemberwiseClone
        End Function
    End Class

    ''' <summary>
    ''' A cable with conductor and insulation codes, a Section string and several Single ratings and
    ''' areas, copied by Clone like the other catalog items.
    ''' </summary>
    Public Class dCable '电力、电缆
        ''' <summary>
        ''' The identifier is dID rather than ID. Visual Basic names ignore case, so an ID field
        ''' would clash with the Single field Id below, and code that reads .ID on the other catalog
        ''' classes must read .dID here.
        ''' </summary>
        Public dID As Short
        Public Name As String
        Public WireType As Short 'Cu or Al
        Public InsuType As Short '  0 PVC or 1 YJV
        Public Section As String
        Public Ia As Single
        Public Id As Single
        Public AreaX As Single
        Public AreaL As Single
        Public AreaD As Single
        Public Sub New()
            dID = -1
            Name = "未选择"
        End Sub
        Public Function Clone() As dCable
            Clone = MyBase.MemberwiseClone
        End Function
    End Class

    ''' <summary>
    ''' There is no Clone and no default values, so IK starts at 0 and Name at Nothing, unlike the
    ''' catalog classes, which start at -1.
    ''' </summary>
    Public Class dDevice
        Public IK As Short
        Public Name As String
        Public sPe As String
        Public Pe As Single
        Public M As Single
        Public Kx As Single
        Public Jc As Single
        Public Jc1 As Single
        Public Cosin_Fai As Single
        Public VType As Short
        ''' <summary>
        ''' The brackets let the reserved word Type serve as a field name, and callers still write
        ''' .Type to reach it.
        ''' </summary>
        Public [Type] As Short
        Public Sub New()
        End Sub
    End Class


    ''' <summary>
    ''' Keeps two sets of part choices, the F-prefixed ones and the plain ones. The constructor
    ''' creates only Device, so Switch, Wire, Cable, Fuse, Creep_Prot and the F-prefixed parts stay
    ''' Nothing until assigned, and readers must check for Nothing first.
    ''' </summary>
    Public Class dElect_Group

        Public Device As dDevice
        Public Num As Short
        Public Ijs As Single
        Public Ijs_Group As Single
        Public Pjs As Single
        Public Qjs As Single
        Public Sjs As Single 'Single
        Public PL As Single
        Public S1 As Single
        Public sFWire As String   '终端导线选型结果
        Public fFWireI As String  '终端导线的安全载流
        Public sWire As String    '导线选型结果
        Public FSwitch As dSwitch
        Public FCreep_Prot As dCreep_Prot
        Public FWire As dWire
        Public FCable As dCable
        Public FPEArea As Single
        Public FNArea As Single
        Public Switch As dSwitch
        Public DaoSwi As dDaoSwi
        Public Wire As dWire
        Public Cable As dCable
        Public PEArea As Single
        Public NArea As Single
        Public Creep_Prot As dCreep_Prot
        Public Fuse As dFuse
        ''' <summary>
        ''' This field has the same name as dFPX.FPXID. This module sets neither of them, so any
        ''' match between a group and its dFPX is kept by the code that fills them in.
        ''' </summary>
        Public FPXID As Short
        Public GroupID As Short ' 设备组在辐射型群中的位置
        Public Len_Renamed As Short
        Public fWireI As String
        Public WireType As Short
        Public WireCore_Type As Short
        Public TaoDia As Short
        Public WireInsuType As Short
        Public CableInsuType As Short
        Public WireFS_Type As Short
        Public CableFS_Type As Short

        Public Sub New()
            Device = New dDevice
        End Sub
    End Class

    ''' <summary>
    ''' The empty constructor leaves Switch, Creep_Prot, Wire and Cable as Nothing and every number
    ''' at 0. A new dFPX therefore has no parts selected, which differs from catalog items that mark
    ''' this with ID -1.
    ''' </summary>
    Public Class dFPX

        Public FPXID As Short
        Public Name As String '辐射型第一个设备组的设备名称
        Public Num_EG As Short
        Public Pe As Single
        Public PL As Single
        Public S1 As Single
        Public Kx As Single
        Public Cosin_Fai As Single
        Public WireType As Short
        Public WireFS_Type As Short
        Public CableFS_Type As Short
        Public WireCore_Type As Short
        Public Ijs As Single
        Public Ijs_T As Single '过载电流
        Public Len_Renamed As Single
        Public Switch As dSwitch
        Public Creep_Prot As dCreep_Prot
        Public Wire As dWire
        Public Cable As dCable
        Public PEArea As Single
        Public NArea As Single
        Public GXID As Short
        Public VType As Short    '2010-06-08 V/kV
        Public sWire As String
        Public fWireI As String
        Public TaoDia As Short
        Public WireInsuType As Short
        Public CableInsuType As Short
        Public CrePos As Short
        Public GroupType As Short '辐射型分组方式
        Public Sub New()
        End Sub
    End Class

    ''' <summary>
    ''' Counts its children in Num_FPX and points to its parent by ZPXID. As with dFPX, the empty
    ''' constructor leaves every reference as Nothing and every number at 0.
    ''' </summary>
    Public Class dGX

        Public ZPXID As Short
        Public Name As String
        Public Num_FPX As Short
        Public Pe As Single
        Public Kx As Single
        Public Cosin_Fai As Single
        Public Len_Renamed As Single
        Public WireType As Short
        Public WireFS_Type As Short
        Public CableFS_Type As Short
        Public WireCore_Type As Short
        Public Ijs As Single
        Public Ijs_T As Single '过载电流
        Public PL As Single
        Public S1 As Single
        Public Switch As dSwitch
        Public Wire As dWire
        Public Cable As dCable
        Public PEArea As Single
        Public NArea As Single
        Public VType As Short    '2010-06-08 V/kV
        Public sWire As String
        Public fWireI As String
        Public TaoDia As Short
        Public WireInsuType As Short
        Public CableInsuType As Short
        Public Creep_Prot As dCreep_Prot
        Public Sub New()
        End Sub
    End Class

    ''' <summary>
    ''' This is the top record. It holds child counts for each level, including Num_GXNoFPX apart
    ''' from Num_GX and Num_FPX, and the empty constructor leaves Trans and the other part
    ''' references as Nothing.
    ''' </summary>
    Public Class dZPX

        Public Name As String
        Public Num_GX As Short
        Public Num_EG As Short
        Public Num_FPX As Short
        Public Num_GXNoFPX As Short
        Public Kx As Single
        Public Len_Renamed As Single
        Public Pe As Single
        Public PL As Single
        Public Ijs As Single
        Public Ijs_T As Single
        Public Pjs As Single
        Public Qjs As Single
        Public Sjs As Single
        Public S1 As Single
        Public WireType As Short '导线的型
        Public WireCore_Type As Short
        Public CableFS_Type As Short '电缆的敷设方式
        Public WireFS_Type As Short '导线的敷设方式
        Public WireInsuType As Short
        Public CableInsuType As Short
        Public Creep_Prot As dCreep_Prot
        Public Switch As dSwitch
        ''' <summary>
        ''' A dTransformer reference, so assigning one from the Transformer list shares that
        ''' instance. Clone it first if later edits here must not change the catalog entry.
        ''' </summary>
        Public Trans As dTransformer
        Public Wire As dWire
        Public Cable As dCable
        Public PEArea As Single
        Public NArea As Single
        Public sWire As String
        Public fWireI As String
        Public TaoDia As Short
        Public SwiType As Short
        Public CreClass As Short
        Public CrePos As Short
        Public Sub New()
        End Sub
    End Class
End Module
