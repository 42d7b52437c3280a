-- SGJSAQ.dll, the empty checklist database (SQLite) that frmViewSafe copies beside a project as
-- <project>.aqxcgx: one row per filled-in checklist.
CREATE TABLE AQData (id INTEGER PRIMARY KEY AUTOINCREMENT, sn TEXT, fname TEXT, file BLOB, forder INTEGER, fdate TEXT);
