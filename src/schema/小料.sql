-- 小料\<账户>\<账户>.db (DataHelper.小料文件夹): master data and raw-material stock.
-- 配料: DataBrowserForm (客户零售统计报表 / 建立产品库). Column 1 is matched with 购入信息.落料日期,
-- column 4 takes the latest purchase balance, column 7 is the outbound quantity.
CREATE TABLE 配料 (
    序号     INTEGER PRIMARY KEY,
    落料日期 TEXT,
    线号     TEXT,
    Im       TEXT,
    余量     REAL,
    sm       TEXT,
    ios      TEXT,
    出库净数 REAL,
    落料时间 TEXT,
    净料     REAL
);
-- 购入信息: purchases; DataBrowserForm reads column 0 (id), 落料日期, in (date) and column 3 (balance).
CREATE TABLE 购入信息 (
    编号     INTEGER PRIMARY KEY,
    落料日期 TEXT,
    "in"     DATETIME,
    余量     REAL
);
-- 出库信息: outbound rows written by DataBrowserForm's save.
CREATE TABLE 出库信息 (
    编号     INTEGER PRIMARY KEY,
    线号     TEXT,
    Im       TEXT,
    sm       TEXT,
    ios      TEXT,
    落料日期 TEXT,
    "in"     TEXT,
    Weight   REAL
);
-- 原料库: StockListForm (库存管理 / 建立库存表). 序号 holds the entry date; sheet column 8 is a date.
CREATE TABLE 原料库 (
    编号     INTEGER PRIMARY KEY,
    序号     TEXT,
    原料品名 TEXT,
    规格     TEXT,
    单位     TEXT,
    数量     REAL,
    单价     REAL,
    入库日期 DATE,
    录入人   TEXT
);
