-- D:\原料库进销存\产品管理\<种类>\商品入库\<种类>入库.db: raw-material and product consumption.
-- 原料消费: RecordGridForm2 (散件出货明细); sheet column 10 is a date and time.
CREATE TABLE 原料消费 (
    编号         INTEGER PRIMARY KEY,
    物料消费单号 TEXT,
    入库商品编号 TEXT,
    商品名称     TEXT,
    规格         TEXT,
    单位         TEXT,
    消费数量     REAL,
    单价         REAL,
    仓库编号     TEXT,
    消费日期     TEXT
);
-- 产品消费: SecondaryRecordGridForm2 (备份数据); sheet column 8 is a date and time.
CREATE TABLE 产品消费 (
    编号         INTEGER PRIMARY KEY,
    物料消费单号 TEXT,
    产品编号     TEXT,
    产品名称     TEXT,
    单位         TEXT,
    消费数量     REAL,
    仓库编号     TEXT,
    消费日期     TEXT
);
