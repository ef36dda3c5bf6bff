-- database\<账户>\原料入库存管理\<账户>.db3 under the program folder: stock-in entry.
-- itemlist入库检验: BulkEntryForm (室内零售). Column 3 is the date, a value in column 4 needs 商品名
-- (column 6), column 16 is the operator; sheet column 12 is a date.
CREATE TABLE itemlist入库检验 (
    编号     INTEGER PRIMARY KEY,
    入库单号 TEXT,
    批次     TEXT,
    入库日期 TEXT,
    商品编号 TEXT,
    条码     TEXT,
    商品名   TEXT,
    规格     TEXT,
    单位     TEXT,
    数量     REAL,
    单价     REAL,
    有效期   DATE,
    金额     REAL,
    供应商   TEXT,
    检验结果 TEXT,
    备注     TEXT,
    经办人   TEXT
);
-- 主表入库: CellEntryForm (录入入库). Column 1 is the date, a value in column 2 needs 商品名
-- (column 4), column 10 is the operator; sheet column 8 is a date.
CREATE TABLE 主表入库 (
    入库单号 INTEGER PRIMARY KEY,
    入库日期 TEXT,
    商品编号 TEXT,
    条码     TEXT,
    商品名   TEXT,
    规格     TEXT,
    单位     TEXT,
    生产日期 DATE,
    数量     REAL,
    单价     REAL,
    经办人   TEXT
);
