Module mduStructure
    '节点信息
    '杆件信息
    '杆件吗的定义
    '杆件截面定义
    '杆件端点也是节点，也要确定为哪一个节点

    Private Const MaxNodeNo = 200               '一个工程的最大节点数
    Private Const MaxNodeLoadNo = 300           '定义最大节点荷载
    Private Const MaxMemLoadNo = 200           '定义最大梁的荷载

    Public Const MaxNS = 200                    '截面库的个数
    Public Const MaxNE = 200                 '最大单元个数
    Public Const MaxNAI = 50                 '附加信息个数
    Public Const MaxSE = 500                 '非线性支座个数

    ''' <summary>
    ''' Each member's whole definition is kept in the single string IJM, not in separate typed
    ''' fields.
    ''' </summary>
    Structure MemberData    '构件数据
        Dim IJM As String        'MEMBER(100)构件的定义信息
        'MEMBER(I).Start             '构件的首节点
        'MEMBER(I).End               '构件的尾节点
        'MEMBER(I).Section           '使用截面库的截面类型
        'MEMBER(I).Beta              '构件轴线角度
        'MEMBER(I).RollAngle         '构件截面转角
        'MEMBER(I).MaterialType      '构件的类型
        'MEMBER(I).N(1)              '首节点连接
        'MEMBER(I).N(2)              '尾节点连接
    End Structure

    ''' <summary>
    ''' Every array in this structure is declared without bounds, so it stays Nothing until ReDim
    ''' sizes it. XY, F, fk and fkMax each need both dimensions given.
    ''' </summary>
    Structure StructureData
        Dim E As Double         '弹性模量
        Dim NL As Integer       '工况数
        Dim Nj As Integer       '节点数
        Dim NS As Integer       '截面数
        '---------NODE---------------------------
        Dim JS() As Integer                     'JS(100)节点编号整理
        Dim XY(,) As Double                     'XY(100,2)节点坐标
        '----------------------------------------

        '---------------MEMBER--------------------------------------------------
        Dim NE As Integer       '构件数
        Dim MEM() As MemberData
        '----------------------------------------------------------------------
        Dim NAI As Integer      '附加信息定义数
        Dim AI() As String      'AT(100)附加信息
        '---------------节点荷载定义--------------------------------------------
        Dim NP As Integer       '节点荷载数
        Dim NLoadInfo() As String '节点荷载定义
        '----------------------------------------------------------------------

        '---------------单元荷载定义-------------------------------------------
        Dim NF As Integer       '单元上的荷载数
        Dim MLoadInfo() As String '单元上的荷载信息
        '----------------------------------------------------------------------


        Dim NK As Integer       '非线性支座数
        Dim SE() As String      'SE(500) 非线性支座号及非线性支座刚度

        Dim F(,) As Double 'F(200,12) 单元杆端力
        Dim fk(,) As Double 'fk(200, 8) 塑性铰的位置内力
        Dim fkMax(,) As Double 'fkMax(200, 8)塑性铰位置内力最大值
    End Structure
End Module
