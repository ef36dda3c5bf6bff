-- DataHelper.原料库文件夹 & <库名> & "\数据\" & <库名> & ".db": stock-in and stock-out detail.
-- 入库明细: ExportForm (入库明细); 单价 left blank is filled with 入库金额 / 入库数量 on save.
CREATE TABLE 入库明细 (
    编号     INTEGER PRIMARY KEY,
    入库日期 TEXT,
    货品名称 TEXT,
    供应商   TEXT,
    入库数量 REAL,
    入库金额 REAL,
    单价     REAL
);
-- 出库明细: DataEntryForm2 (录入出货); sheet column 8 is a date.
CREATE TABLE 出库明细 (
    编号     INTEGER PRIMARY KEY,
    条码     TEXT,
    货品名称 TEXT,
    规格     TEXT,
    单位     TEXT,
    出库数量 REAL,
    经办人   TEXT,
    出库日期 TEXT
);
