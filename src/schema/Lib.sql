-- Lib.sqlite: the database a newly registered account starts from (LoginForm copies it), and the
-- account database the year-end settlement reads (MainForm).
-- OutPutList: one row per shipment; the settlement copies every row into 年结算记录.
CREATE TABLE OutPutList (
    OutPutListIndex INTEGER PRIMARY KEY,
    OutputMoney     DECIMAL,
    OutputPrice     DECIMAL,
    FileName        TEXT,
    InofNot         DECIMAL,
    AddTime         DATETIME,
    UserName        TEXT
);
