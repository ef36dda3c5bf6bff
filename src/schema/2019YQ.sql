-- D:\2019YQ\<类别>/db/<类别>.sqlite: batch print (RecordsForm, 入库查询) and purchases
-- (GridEditorForm, 录入进货).
CREATE TABLE 入库 (
    编号 INTEGER PRIMARY KEY,
    品名 TEXT,
    数量 REAL,
    单价 REAL
);
CREATE TABLE 进货 (
    编号      INTEGER PRIMARY KEY,
    Name      TEXT,
    Total     REAL,
    Date      TEXT,
    PayStatus TEXT
);
