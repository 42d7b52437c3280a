-- SYSDATAAQ.dll, the safety-checklist template database (SQLite) that frmViewSafe reads: the
-- checklist tree (cell实体表) and the cell-to-field map (cell对应表). haschild and hastab are flags that the
-- code reads as Booleans; file is a checklist template in the Cell stand-in's format (tab-separated fields,
-- one line a record; written here with ~ for a tab and | for a line break). cell对应表 gives a template cell
-- its input when a checklist is filled in: fdType 8 a date, fdType 10 a choice (tpid 50 √/×/／,
-- 51 符合要求/合格/不合格).
CREATE TABLE cell实体表 (id INTEGER PRIMARY KEY, sn TEXT, name TEXT, text TEXT, haschild BOOLEAN, parent TEXT,
  hastab BOOLEAN, celltype INTEGER, file BLOB);
CREATE TABLE cell对应表 (id INTEGER PRIMARY KEY, cellSN TEXT, mfield TEXT, remark TEXT, col INTEGER, row INTEGER,
  col2 INTEGER, row2 INTEGER, fdType INTEGER, tpid INTEGER);
INSERT INTO cell实体表 VALUES(1,'01','脚手架检查',NULL,1,NULL,0,1,NULL);
INSERT INTO cell实体表 VALUES(2,'0101','扣件式钢管脚手架检查表',NULL,0,'01',1,1,CAST(replace(replace('CELL50-STANDIN|SHEET~Sheet1~3~7|CELL~1~1~扣件式钢管脚手架检查表~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~2~工程名称~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~3~检查日期~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~4~施工方案~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~5~立杆基础~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~6~检查结论~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~','~',char(9)),'|',char(10)) AS BLOB));
INSERT INTO cell实体表 VALUES(3,'0102','悬挑式脚手架检查表',NULL,0,'01',1,1,CAST(replace(replace('CELL50-STANDIN|SHEET~Sheet1~3~7|CELL~1~1~悬挑式脚手架检查表~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~2~工程名称~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~3~检查日期~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~4~悬挑钢梁~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~5~架体稳定~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~|CELL~1~6~检查结论~~~5,0,0,0,0,0,-1,-1,0,0,0,0~9~','~',char(9)),'|',char(10)) AS BLOB));
INSERT INTO cell对应表 VALUES(1,'0101','检查日期','',2,3,0,0,8,0);
INSERT INTO cell对应表 VALUES(2,'0101','检查结论','',2,6,0,0,10,51);
INSERT INTO cell对应表 VALUES(3,'0102','检查日期','',2,3,0,0,8,0);
INSERT INTO cell对应表 VALUES(4,'0102','悬挑钢梁','',2,4,0,0,10,50);
