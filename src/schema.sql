-- PostgreSQL schema of 電子帳票管理: the settings every screen reads (ef_cnt_tbl, one row) and the
-- registered documents (eform_info_d).
CREATE TABLE ef_cnt_tbl (
    syamei    varchar(100) NOT NULL,  -- company name, shown in every title
    save_fold varchar(255) NOT NULL,  -- folder the registered files are copied to
    bcolor    integer      NOT NULL   -- back colour: blue*65536 + green*256 + red
);
INSERT INTO ef_cnt_tbl (syamei, save_fold, bcolor) VALUES ('サンプル商事', 'save', 15134705);

CREATE TABLE eform_info_d (
    rno     integer PRIMARY KEY,  -- 電子帳票No, max + 1
    ymd     varchar(10),          -- 取引日 as 'yyyy/MM/dd', compared as text
    torinm  varchar(100),         -- 取引先名
    sihanm  varchar(100),         -- 支払先名
    kin     double precision,     -- 金額
    fnm     varchar(255),         -- stored file name '<rno>_<name>'
    sysnm   varchar(100),         -- システム名
    sysdno  varchar(50),          -- 伝票No
    sysskbn varchar(10),          -- 新規, 修正 or 削除
    biko    varchar(255),         -- 備考
    entymd  varchar(30),
    entterm varchar(100),
    upymd   varchar(30),
    upterm  varchar(100)
);
