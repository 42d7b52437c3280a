-- SGJSSYS.dll, the program's system database (SQLite), in its plainest working form: the tables and
-- columns that 009 reads. The build turns this script into SGJSSYS.dll beside SGJSnet.exe.
-- MenuTable: the tool tree (IsJS=1) and the scheme tree (IsAddFangan=1 or IsJS=0) of frmMainDev.
-- mtype 1 is a group, 2 a module; mVersion is the edition filter of frmMainDev.loadTreeNodNew:
-- 1 general, 2 tower-crane foundation (also the tower edition), 3 winter construction (winter edition only).
-- The 石化脚手架 group (53, MdiMenu.SetMBMenu_SH, which setMenu gives editions 10, 98, 902 and 903) is
-- general (1): their gVersion 3 shows 1, 2 and 51; its ids whose forms are not in the project stay out.
-- Each module row has its form in MenuInterface.mnuInterface; ids and captions follow MdiMenu.
CREATE TABLE MenuTable (mid TEXT PRIMARY KEY, pmenuid TEXT, mshowtext TEXT, mtype INTEGER, mOrder INTEGER,
  IsVisible INTEGER, IsJS INTEGER, IsAddFangan INTEGER, mVersion INTEGER);
INSERT INTO MenuTable VALUES('0','','脚手架工程',1,1,1,1,1,1);
INSERT INTO MenuTable VALUES('1','','模板工程',1,2,1,1,1,1);
INSERT INTO MenuTable VALUES('2','','塔吊基础工程',1,3,1,1,1,2);
INSERT INTO MenuTable VALUES('3','','吊装工程',1,4,1,1,0,1);
INSERT INTO MenuTable VALUES('4','','混凝土工程',1,5,1,1,0,1);
INSERT INTO MenuTable VALUES('7','','临时设施',1,6,1,1,0,1);
INSERT INTO MenuTable VALUES('9','','附录',1,7,1,1,0,1);
INSERT INTO MenuTable VALUES('10','','基坑工程',1,8,1,0,1,1);
INSERT INTO MenuTable VALUES('12','','冬期施工',1,9,1,1,0,3);
INSERT INTO MenuTable VALUES('23','','市政工程',1,10,1,1,0,1);
INSERT INTO MenuTable VALUES('27','','降排水工程',1,11,1,1,0,1);
INSERT INTO MenuTable VALUES('53','','石化脚手架',1,12,1,1,0,1);
INSERT INTO MenuTable VALUES('20023','0','落地式钢管脚手架计算',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('20024','0','型钢悬挑脚手架计算',2,2,1,1,0,1);
INSERT INTO MenuTable VALUES('20025','0','型钢悬挑脚手架带联梁计算',2,3,1,1,0,1);
INSERT INTO MenuTable VALUES('20030','0','钢管悬挑脚手架计算',2,4,1,1,0,1);
INSERT INTO MenuTable VALUES('20034','0','悬挑脚手架阳角型钢计算',2,5,1,1,0,1);
INSERT INTO MenuTable VALUES('14002','0','多排悬挑脚手架主梁计算',2,6,1,1,0,1);
INSERT INTO MenuTable VALUES('20027','0','落地式卸料平台计算',2,7,1,1,0,1);
INSERT INTO MenuTable VALUES('20051','0','满堂扣件脚手架计算',2,8,1,1,0,1);
INSERT INTO MenuTable VALUES('14001','0','附着式升降脚手架(爬架)',2,9,1,1,0,1);
INSERT INTO MenuTable VALUES('20036','0','爬架计算',2,10,1,1,0,1);
INSERT INTO MenuTable VALUES('14006','0','承插型盘扣式钢管脚手架计算',2,11,1,1,0,1);
INSERT INTO MenuTable VALUES('202108004','0','双排钢管脚手架(盘扣)',2,12,1,1,0,1);
INSERT INTO MenuTable VALUES('202108005','0','型钢悬挑脚手架(盘扣)',2,13,1,1,0,1);
INSERT INTO MenuTable VALUES('202108010','0','型钢悬挑脚手架带联梁(盘扣)',2,14,1,1,0,1);
INSERT INTO MenuTable VALUES('201801001','0','盘扣式满堂钢管脚手架计算',2,15,1,1,0,1);
INSERT INTO MenuTable VALUES('202108006','0','满堂钢管脚手架(盘扣)',2,16,1,1,0,1);
INSERT INTO MenuTable VALUES('201706001','0','双排钢管脚手架(碗扣)',2,17,1,1,0,1);
INSERT INTO MenuTable VALUES('20041','0','门式落地外架计算',2,18,1,1,0,1);
INSERT INTO MenuTable VALUES('201801002','0','门式满堂钢管脚手架计算',2,19,1,1,0,1);
INSERT INTO MenuTable VALUES('202111001','0','双排落地脚手架(轮扣BJ)',2,20,1,1,0,1);
INSERT INTO MenuTable VALUES('202111002','0','双排悬挑脚手架(轮扣BJ)',2,21,1,1,0,1);
INSERT INTO MenuTable VALUES('202111003','0','双排悬挑脚手架带联梁(轮扣BJ)',2,22,1,1,0,1);
INSERT INTO MenuTable VALUES('202111004','0','满堂脚手架(轮扣BJ)',2,23,1,1,0,1);
INSERT INTO MenuTable VALUES('100181','1','中小断面柱模板计算',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('10016','1','大断面柱模板计算',2,2,1,1,0,1);
INSERT INTO MenuTable VALUES('100161','1','大断面柱模板计算(无对拉螺栓)',2,3,1,1,0,1);
INSERT INTO MenuTable VALUES('100180','1','墙模板计算',2,4,1,1,0,1);
INSERT INTO MenuTable VALUES('10017','1','梁模板计算',2,5,1,1,0,1);
INSERT INTO MenuTable VALUES('10034','1','梁侧模板计算',2,6,1,1,0,1);
INSERT INTO MenuTable VALUES('10021','1','梁模板支架计算',2,7,1,1,0,1);
INSERT INTO MenuTable VALUES('10020','1','落地式楼板模板支架计算',2,8,1,1,0,1);
INSERT INTO MenuTable VALUES('10019','1','满堂楼板模板支架计算',2,9,1,1,0,1);
INSERT INTO MenuTable VALUES('202006004','1','扣件式梁模板支撑架计算(梁板立杆共用)',2,10,1,1,0,1);
INSERT INTO MenuTable VALUES('201901004','1','轮扣式梁模板支撑架计算',2,11,1,1,0,1);
INSERT INTO MenuTable VALUES('201901003','1','轮扣式楼板支撑架计算',2,12,1,1,0,1);
INSERT INTO MenuTable VALUES('202006001','1','轮扣式梁模板支撑架计算(梁板立杆共用)',2,13,1,1,0,1);
INSERT INTO MenuTable VALUES('201706002','1','梁底模板支架(碗扣)',2,14,1,1,0,1);
INSERT INTO MenuTable VALUES('201706003','1','楼板模板支架(碗扣)',2,15,1,1,0,1);
INSERT INTO MenuTable VALUES('202006002','1','碗扣式梁模板支撑架计算(梁板立杆共用)',2,16,1,1,0,1);
INSERT INTO MenuTable VALUES('14007','1','承插型盘扣式梁模板支架计算',2,17,1,1,0,1);
INSERT INTO MenuTable VALUES('14008','1','承插型盘扣式板模板支架计算',2,18,1,1,0,1);
INSERT INTO MenuTable VALUES('201801003','1','梁底模板支架(盘扣)',2,19,1,1,0,1);
INSERT INTO MenuTable VALUES('202006003','1','盘扣式梁模板支撑架计算(梁板立杆共用)',2,20,1,1,0,1);
INSERT INTO MenuTable VALUES('202108008','1','梁底模板支架(盘扣)(2021)',2,21,1,1,0,1);
INSERT INTO MenuTable VALUES('202108009','1','梁底模架(盘扣梁板立杆共用)',2,22,1,1,0,1);
INSERT INTO MenuTable VALUES('202108007','1','楼板模板支架(盘扣)',2,23,1,1,0,1);
INSERT INTO MenuTable VALUES('202111005','1','楼板模板支撑架(轮扣BJ)',2,24,1,1,0,1);
INSERT INTO MenuTable VALUES('202111006','1','梁模板支撑架(轮扣BJ)',2,25,1,1,0,1);
INSERT INTO MenuTable VALUES('202111007','1','梁模板支撑架(轮扣BJ梁板立柱共用)',2,26,1,1,0,1);
INSERT INTO MenuTable VALUES('10001','2','矩形承台桩基础计算',2,1,1,1,0,2);
INSERT INTO MenuTable VALUES('30202','2','单桩基础计算',2,2,1,1,0,2);
INSERT INTO MenuTable VALUES('30204','2','塔吊四附着计算',2,3,1,1,0,2);
INSERT INTO MenuTable VALUES('100031','2','边坡桩基倾覆计算',2,4,1,1,0,2);
INSERT INTO MenuTable VALUES('10095','3','柱绑扎吊点位置计算',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('10006','4','伸缩缝间距',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('10008','4','普通水泥混凝土配合比',2,2,1,1,0,1);
INSERT INTO MenuTable VALUES('10027','7','工地临时供水计算',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('10061','7','供水管径计算',2,2,1,1,0,1);
INSERT INTO MenuTable VALUES('10035','9','钢丝绳参数表',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('10038','9','钢结构计算参数表',2,2,1,1,0,1);
INSERT INTO MenuTable VALUES('12001','12','混凝土养护时初始温度',2,1,1,1,0,3);
INSERT INTO MenuTable VALUES('12002','12','加热养护阶段时间',2,2,1,1,0,3);
INSERT INTO MenuTable VALUES('12003','12','加热养护所需热量',2,3,1,1,0,3);
INSERT INTO MenuTable VALUES('12005','12','吴氏蓄热法热工计算',2,4,1,1,0,3);
INSERT INTO MenuTable VALUES('12008','12','毛管模板法热工计算',2,5,1,1,0,3);
INSERT INTO MenuTable VALUES('12009','12','电热器法热工计算',2,6,1,1,0,3);
INSERT INTO MenuTable VALUES('12010','12','电极加热法热工计算',2,7,1,1,0,3);
INSERT INTO MenuTable VALUES('12011','12','红外线法热工计算',2,8,1,1,0,3);
INSERT INTO MenuTable VALUES('12012','12','用成熟度法计算',2,9,1,1,0,3);
INSERT INTO MenuTable VALUES('S10101','23','单壁板桩墙围堰计算',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('S10305','23','梁式桥钢桁架立柱计算',2,2,1,1,0,1);
INSERT INTO MenuTable VALUES('S10403','23','牵引索计算',2,3,1,1,0,1);
INSERT INTO MenuTable VALUES('S10701','23','常用爆破计算一',2,4,1,1,0,1);
INSERT INTO MenuTable VALUES('S10702','23','常用爆破计算二',2,5,1,1,0,1);
INSERT INTO MenuTable VALUES('10022','27','基坑涌水量计算',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('SH20111','53','钢管挑支架斜撑计算',2,1,1,1,0,1);
INSERT INTO MenuTable VALUES('SH20108','53','吊架操作架设计计算',2,2,1,1,0,1);
INSERT INTO MenuTable VALUES('SH20103','53','石化下小上大变径脚手架规范计算',2,3,1,1,0,1);
INSERT INTO MenuTable VALUES('SH20104','53','不等直径脚手架斜撑形式计算',2,4,1,1,0,1);
INSERT INTO MenuTable VALUES('SH20101','53','双排标准扣件脚手架计算',2,5,1,1,0,1);
INSERT INTO MenuTable VALUES('SH20109','53','石化满堂脚手架设计计算',2,6,1,1,0,1);
INSERT INTO MenuTable VALUES('A11202','0','落地式脚手架方案',2,1,1,0,0,1);
INSERT INTO MenuTable VALUES('A11203','0','悬挑式脚手架方案',2,2,1,0,0,1);
INSERT INTO MenuTable VALUES('A11205','0','悬挑式带联梁脚手架方案',2,3,1,0,0,1);
INSERT INTO MenuTable VALUES('A11204','0','悬挑式卸料平台方案',2,4,1,0,0,1);
INSERT INTO MenuTable VALUES('A11022','1','盘扣式模板支架方案',2,1,1,0,0,1);
INSERT INTO MenuTable VALUES('A11606','1','大模板方案设计',2,2,1,0,0,1);
INSERT INTO MenuTable VALUES('A11501','2','梁板式基础',2,1,1,0,0,2);
INSERT INTO MenuTable VALUES('A11502','2','天然基础',2,2,1,0,0,2);
INSERT INTO MenuTable VALUES('A11503','2','桩与十字梁基础',2,3,1,0,0,2);
INSERT INTO MenuTable VALUES('A11504','2','四桩与承台基础',2,4,1,0,0,2);
INSERT INTO MenuTable VALUES('A11505','2','三桩与承台基础',2,5,1,0,0,2);
INSERT INTO MenuTable VALUES('A11506','2','单桩与承台基础',2,6,1,0,0,2);
INSERT INTO MenuTable VALUES('A11101','10','地下连续墙',2,1,1,0,0,1);
INSERT INTO MenuTable VALUES('A11108','10','钢支撑安装施工方案',2,2,1,0,0,1);
-- News panel and version notes (FileUpDown.loadNews / SetVerMemo).
CREATE TABLE NewsTable (id INTEGER PRIMARY KEY, colTitle TEXT, colContent TEXT, colDate TEXT, colPublisher TEXT,
  colUrl TEXT, colRemark TEXT);
CREATE TABLE VerTable (id INTEGER PRIMARY KEY, VerText TEXT, BlnSys INTEGER, FuncType INTEGER);
-- Parameter pages (frmParamShow, frmAddendaRing, frmTable, frmShrinkTemXS): pFile holds the page.
CREATE TABLE ParamTable (pID INTEGER PRIMARY KEY, pSN TEXT, pTitle TEXT, pType INTEGER, pFile BLOB, pRemark TEXT);
-- Reference books of frmRef (laws 0001, danger sources 0002, emergency plans 0003, parameters 0004):
-- Key "00nn" titles the window, "00nn.mm" is a chapter and deeper keys its entries.
CREATE TABLE 资料表 (Key TEXT PRIMARY KEY, NodeName TEXT, MatType INTEGER, Matter BLOB, gPublicType INTEGER);
INSERT INTO 资料表 VALUES('0001','法规',0,NULL,0);
INSERT INTO 资料表 VALUES('0002','危险源',0,NULL,0);
INSERT INTO 资料表 VALUES('0003','应急预案',0,NULL,0);
INSERT INTO 资料表 VALUES('0004','计算参数表',0,NULL,0);
-- Construction-process animations (frmSWF_JSJ).
CREATE TABLE Template (id INTEGER PRIMARY KEY, strFileName TEXT, strText BLOB);
-- Winter construction, maturity method (frmDJSG_CSDF).
CREATE TABLE "混凝土成熟度计算—回归系数ab" (ID INTEGER PRIMARY KEY, 水泥品种 TEXT, 混凝土强度等级 TEXT, a REAL, b REAL);
CREATE TABLE 温度与等效系数表 (温度 INTEGER PRIMARY KEY, 等效系数 REAL);
CREATE TABLE 混凝土成熟度计算结果 (ID INTEGER PRIMARY KEY, 强度数 INTEGER, 温度数 INTEGER, 方法 INTEGER, 标准温度 REAL,
  回归系数确定方法 INTEGER, 水泥品种 INTEGER, 混凝土强度等级 INTEGER, 外加剂型号 INTEGER);
CREATE TABLE 混凝土标准养护强度 (ID INTEGER, 龄期 REAL, 强度 REAL);
CREATE TABLE 混凝土浇筑后测温记录 (ID INTEGER, 时间 REAL, 温度 REAL);
-- Reference entries of frmRef (2 chapters and an entry each); Matter is the entry's text as RTF.
INSERT INTO 资料表 VALUES('0001.01','安全生产法律',0,NULL,0);
INSERT INTO 资料表 VALUES('0001.01.01','中华人民共和国安全生产法',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u31532?\u19968?\u26465? \u20026?\u20102?\u21152?\u24378?\u23433?\u20840?\u29983?\u20135?\u24037?\u20316?\u-244?\u-27086?\u27490?\u21644?\u20943?\u23569?\u29983?\u20135?\u23433?\u20840?\u20107?\u25925?\u-244?\u21046?\u23450?\u26412?\u27861?\u12290?\par}' AS BLOB),0);
INSERT INTO 资料表 VALUES('0001.02','建设工程安全规章',0,NULL,0);
INSERT INTO 资料表 VALUES('0001.02.01','建设工程安全生产管理条例',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u26045?\u24037?\u21333?\u20301?\u24212?\u24403?\u22312?\u26045?\u24037?\u32452?\u32455?\u-29762?\u-29791?\u20013?\u32534?\u21046?\u23433?\u20840?\u25216?\u26415?\u25514?\u26045?\u12290?\par}' AS BLOB),0);
INSERT INTO 资料表 VALUES('0002.01','脚手架工程危险源',0,NULL,0);
INSERT INTO 资料表 VALUES('0002.01.01','立杆基础沉降',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u22320?\u22522?\u26410?\u22831?\u23454?\u25110?\u26080?\u25490?\u27700?\u25514?\u26045?\u-244?\u31435?\u26438?\u27785?\u-27059?\u23548?\u-32268?\u26550?\u20307?\u20542?\u26012?\u12290?\par}' AS BLOB),0);
INSERT INTO 资料表 VALUES('0002.02','模板工程危险源',0,NULL,0);
INSERT INTO 资料表 VALUES('0002.02.01','支架失稳',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u31435?\u26438?\u-27148?\u-29219?\u-28729?\u22823?\u25110?\u27700?\u24179?\u26438?\u32570?\u22833?\u-244?\u27975?\u31569?\u26102?\u25903?\u26550?\u22833?\u31283?\u22349?\u22604?\u12290?\par}' AS BLOB),0);
INSERT INTO 资料表 VALUES('0003.01','坍塌事故应急预案',0,NULL,0);
INSERT INTO 资料表 VALUES('0003.01.01','应急响应',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u21457?\u29616?\u22349?\u22604?\u31435?\u21363?\u20572?\u27490?\u20316?\u19994?\u-244?\u25764?\u31163?\u20154?\u21592?\u24182?\u19978?\u25253?\u-26503?\u30446?\u-29409?\u-29405?\u20154?\u12290?\par}' AS BLOB),0);
INSERT INTO 资料表 VALUES('0003.02','高处坠落应急预案',0,NULL,0);
INSERT INTO 资料表 VALUES('0003.02.01','现场救护',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u22368?\u-31683?\u20154?\u21592?\u19981?\u24471?\u-26993?\u24847?\u25644?\u21160?\u-244?\u25320?\u25171?\u24613?\u25937?\u30005?\u-29731?\u24182?\u20445?\u25252?\u29616?\u22330?\u12290?\par}' AS BLOB),0);
INSERT INTO 资料表 VALUES('0004.01','钢材计算参数',0,NULL,0);
INSERT INTO 资料表 VALUES('0004.01.01','Q235钢材强度设计值',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u25239?\u25289?\u12289?\u25239?\u21387?\u21644?\u25239?\u24367?\u24378?\u24230?\u-29762?\u-29791?\u20540? f=205 N/mm2\u12290?\par}' AS BLOB),0);
INSERT INTO 资料表 VALUES('0004.02','木材计算参数',0,NULL,0);
INSERT INTO 资料表 VALUES('0004.02.01','方木抗弯强度设计值',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 TC13 \u32423?\u26041?\u26408?\u25239?\u24367?\u24378?\u24230?\u-29762?\u-29791?\u20540? fm=13 N/mm2\u12290?\par}' AS BLOB),0);
-- Parameter pages. pType 1: pFile is a table in the Cell stand-in's format (tab-separated fields, one line
-- a record; written here with ~ for a tab and | for a line break; a value cell's note "c" lets a double
-- click hand it back), shown by frmParamShow.ShowMe2 (the appendix list of frmAddendaTable, the calculation forms)
-- and frmTable (地基承载力特征值); pType 0: pFile is an RTF page, shown by frmAddendaRing (附录 10035/10038).
INSERT INTO ParamTable (pSN,pTitle,pType,pFile,pRemark) VALUES('1006','保温材料的导热系数表',1,CAST(replace(replace('CELL50-STANDIN|SHEET~Sheet1~3~5|CELL~1~1~材料名称~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~1~导热系数λ W/(m·K)~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~2~聚苯乙烯泡沫塑料~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~2~0.047~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~3~岩棉板~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~3~0.045~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~4~草帘~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~4~0.14~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~','~',char(9)),'|',char(10)) AS BLOB),'');
INSERT INTO ParamTable (pSN,pTitle,pType,pFile,pRemark) VALUES('1010','地基承载力修正系数表',1,CAST(replace(replace('CELL50-STANDIN|SHEET~Sheet1~4~4|CELL~1~1~土的类别~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~1~ηb~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~1~ηd~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~2~粘性土 e及IL均小于0.85~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~2~0.3~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~2~1.6~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~3~中砂、粗砂、砾砂和碎石土~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~3~3.0~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~3~4.4~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~','~',char(9)),'|',char(10)) AS BLOB),'');
INSERT INTO ParamTable (pSN,pTitle,pType,pFile,pRemark) VALUES('1082','岩石承载力特征值fk(kPa)',1,CAST(replace(replace('CELL50-STANDIN|SHEET~Sheet1~5~4|CELL~1~1~岩石类别~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~1~强风化~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~1~中等风化~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~4~1~微风化~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~2~硬质岩石~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~2~500～1000~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~2~1500～2500~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~4~2~≥4000~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~3~软质岩石~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~3~200～500~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~3~700～1200~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~4~3~1500～2000~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~','~',char(9)),'|',char(10)) AS BLOB),'');
INSERT INTO ParamTable (pSN,pTitle,pType,pFile,pRemark) VALUES('1088','粘性土承载力特征值fk(kPa)',1,CAST(replace(replace('CELL50-STANDIN|SHEET~Sheet1~6~5|CELL~1~1~孔隙比e~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~1~IL=0~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~1~IL=0.25~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~4~1~IL=0.5~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~5~1~IL=0.75~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~2~0.5~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~2~475~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~2~430~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~4~2~390~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~5~2~360~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~3~0.7~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~3~325~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~3~295~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~4~3~265~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~5~3~240~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~4~0.9~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~2~4~230~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~3~4~210~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~4~4~190~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~5~4~170~c~~0,0,0,0,0,0,-1,-1,0,0,0,0~9~','~',char(9)),'|',char(10)) AS BLOB),'');
INSERT INTO ParamTable (pSN,pTitle,pType,pFile,pRemark) VALUES('2068','钢丝绳容许拉力及安全系数',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u-27486?\u19997?\u32499?\u23481?\u-29768?\u25289?\u21147? [Fg]=\u945?Fg/K\u-244?\u945?\u20026?\u25442?\u31639?\u31995?\u25968?\u-244?K\u20026?\u23433?\u20840?\u31995?\u25968?\u-230?\par \u32518?\u-26418?\u32499? K=3.5\u-229?\u25163?\u21160?\u-29321?\u-28211?\u-29762?\u22791? K=4.5\u-229?\u26426?\u21160?\u-29321?\u-28211?\u-29762?\u22791? K=5\u-162?6\u-229?\par \u26080?\u24367?\u26354?\u21514?\u32034? K=6\u-162?7\u-229?\u25414?\u32465?\u21514?\u32034? K=8\u-162?10\u-229?\u-28803?\u20154?\u21319?\u-27059?\u26426? K=14\u12290?\par}' AS BLOB),'');
INSERT INTO ParamTable (pSN,pTitle,pType,pFile,pRemark) VALUES('2070','6×19+1钢丝绳容许拉力',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 6\u215?19+1\u-27486?\u19997?\u32499?\u-244?\u25239?\u25289?\u24378?\u24230?1400N/mm2\u-244?\u25442?\u31639?\u31995?\u25968?\u945?=0.85\u-230?\par \u30452?\u24452?6.2mm\u-244?\u-27486?\u19997?\u24635?\u26029?\u-26782?\u31215?14.32mm2\u-244?\u30772?\u26029?\u25289?\u21147?\u24635?\u21644?20.0kN\u-229?\par \u30452?\u24452?7.7mm\u-244?\u-27486?\u19997?\u24635?\u26029?\u-26782?\u31215?22.37mm2\u-244?\u30772?\u26029?\u25289?\u21147?\u24635?\u21644?31.3kN\u-229?\par \u30452?\u24452?9.3mm\u-244?\u-27486?\u19997?\u24635?\u26029?\u-26782?\u31215?32.22mm2\u-244?\u30772?\u26029?\u25289?\u21147?\u24635?\u21644?45.1kN\u12290?\par}' AS BLOB),'');
INSERT INTO ParamTable (pSN,pTitle,pType,pFile,pRemark) VALUES('2076','钢材的强度设计值',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u-27486?\u26448?\u30340?\u24378?\u24230?\u-29762?\u-29791?\u20540?\u-248?N/mm2\u-247?\u-244?\u21402?\u24230?\u25110?\u30452?\u24452?\u19981?\u22823?\u20110?16mm\u-230?\par Q235\u-27486?\u-230?\u25239?\u25289?\u12289?\u25239?\u21387?\u21644?\u25239?\u24367? f=215\u-244?\u25239?\u21098? fv=125\u-244?\u31471?\u-26782?\u25215?\u21387? fce=320\u-229?\par Q355\u-27486?\u-230?\u25239?\u25289?\u12289?\u25239?\u21387?\u21644?\u25239?\u24367? f=305\u-244?\u25239?\u21098? fv=175\u-244?\u31471?\u-26782?\u25215?\u21387? fce=400\u12290?\par}' AS BLOB),'');
INSERT INTO ParamTable (pSN,pTitle,pType,pFile,pRemark) VALUES('2078','焊缝的强度设计值',0,CAST('{\rtf1\ansi\deff0{\fonttbl{\f0 SimSun;}}\f0\fs24 \u28938?\u32541?\u30340?\u24378?\u24230?\u-29762?\u-29791?\u20540?\u-248?N/mm2\u-247?\u-244?\u21402?\u24230?\u25110?\u30452?\u24452?\u19981?\u22823?\u20110?16mm\u-230?\par Q235\u-27486?\u-244?E43\u22411?\u28938?\u26465?\u-230?\u23545?\u25509?\u28938?\u32541?\u25239?\u21387? 215\u-244?\u25239?\u25289?\u-248?\u19968?\u12289?\u20108?\u32423?\u-247?215\u-244?\u25239?\u21098? 125\u-229?\u-30254?\u28938?\u32541? 160\u-229?\par Q355\u-27486?\u-244?E50\u22411?\u28938?\u26465?\u-230?\u23545?\u25509?\u28938?\u32541?\u25239?\u21387? 305\u-244?\u25239?\u25289?\u-248?\u19968?\u12289?\u20108?\u32423?\u-247?305\u-244?\u25239?\u21098? 175\u-229?\u-30254?\u28938?\u32541? 200\u12290?\par}' AS BLOB),'');
-- News panel and version notes.
INSERT INTO NewsTable VALUES(1,'计算软件2026版发布','新增盘扣式脚手架计算。','2026-01-05','技术部','','');
INSERT INTO NewsTable VALUES(2,'规范更新提示','模板支架计算按新版规范调整。','2026-03-10','技术部','','');
INSERT INTO VerTable VALUES(1,'V6.2.0 升版说明：新增盘扣式脚手架计算；计算书样式可保存。',1,0);
INSERT INTO VerTable VALUES(2,'V6.2.0 冬期施工版升版说明：成熟度法计算。',1,1);
