-- |DataDirectory|\db\<账户>\biz\<账户>_biz.db: the monthly stock-take (MonthlyReportForm, 一月统计).
CREATE TABLE 原料入库登记单 (
    入库单号 INTEGER PRIMARY KEY,
    入库时间 DATETIME,
    库存数量 REAL,
    库存单价 REAL
);
-- One row per material at each month end, 月末时间 being the month's last second.
CREATE TABLE 月末库存表 (
    原料物料编号 TEXT,
    现存库存数量 REAL,
    月末时间     DATETIME
);
CREATE TABLE 月末操作表 (
    月末操作时间 TEXT
);
