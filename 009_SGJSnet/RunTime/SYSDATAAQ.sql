-- SYSDATAAQ.dll, the safety-checklist template database (SQLite) that frmViewSafe reads: the
-- checklist tree (cell实体表) and the cell-to-field map (cell对应表). No checklist templates ship here.
CREATE TABLE cell实体表 (id INTEGER PRIMARY KEY, sn TEXT, name TEXT, text TEXT, haschild INTEGER, parent TEXT,
  hastab INTEGER, celltype INTEGER, file BLOB);
CREATE TABLE cell对应表 (id INTEGER PRIMARY KEY, cellSN TEXT, mfield TEXT, remark TEXT, col INTEGER, row INTEGER,
  col2 INTEGER, row2 INTEGER, fdType INTEGER, tpid INTEGER);
