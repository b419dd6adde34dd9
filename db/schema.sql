-- Tables of the store's Indent Authorization page, in their plainest form.
-- Naming: codes XX_CODE, text XXC_, numbers XXN_, dates XXD_.

CREATE TABLE hospital (
    HO_CODE              varchar(10) PRIMARY KEY,
    HOC_DESC             varchar(100) NOT NULL,
    HON_DECIMAL          integer NOT NULL DEFAULT 2,   -- decimals of values
    HON_INVENTORYDECIMAL integer NOT NULL DEFAULT 2    -- decimals of rates
);

CREATE TABLE store (
    ST_CODE  varchar(10) PRIMARY KEY,
    STC_DESC varchar(100) NOT NULL,
    HO_CODE  varchar(10) NOT NULL REFERENCES hospital
);

-- units (wards, departments) that raise indents
CREATE TABLE org_unit (
    OU_CODE  varchar(10) PRIMARY KEY,
    OUC_DESC varchar(100) NOT NULL
);

CREATE TABLE users (
    US_CODE  varchar(10) PRIMARY KEY,
    USC_NAME varchar(100) NOT NULL
);

CREATE TABLE medicine_type (
    MT_CODE  varchar(10) PRIMARY KEY,
    MTC_DESC varchar(100) NOT NULL
);

CREATE TABLE item (
    IT_CODE   varchar(10) PRIMARY KEY,
    ITC_DESC  varchar(100) NOT NULL,
    CMC_DESC  varchar(100),                  -- combination (generic)
    MFC_DESC  varchar(100),                  -- manufacturer
    UNIT      varchar(20),
    ITN_STRIP integer NOT NULL DEFAULT 1,    -- strip (pack) size
    MT_CODE   varchar(10) NOT NULL REFERENCES medicine_type
);

CREATE TABLE store_stock (
    ST_CODE varchar(10) REFERENCES store,
    IT_CODE varchar(10) REFERENCES item,
    STN_QTY integer NOT NULL DEFAULT 0,
    PRIMARY KEY (ST_CODE, IT_CODE)
);

CREATE TABLE unit_stock (
    OU_CODE varchar(10) REFERENCES org_unit,
    IT_CODE varchar(10) REFERENCES item,
    OUN_QTY integer NOT NULL DEFAULT 0,
    PRIMARY KEY (OU_CODE, IT_CODE)
);

CREATE TABLE supplier (
    SU_CODE  varchar(10) PRIMARY KEY,
    SUC_DESC varchar(100) NOT NULL
);

-- a supplier's offer on an item, per hospital: buy ITN_QTY, get ITN_FREE free
CREATE TABLE item_offer (
    HO_CODE      varchar(10) REFERENCES hospital,
    IT_CODE      varchar(10) REFERENCES item,
    SU_CODE      varchar(10) REFERENCES supplier,
    ITN_QTY      integer NOT NULL,
    ITN_FREE     integer NOT NULL,
    ITN_ACTPRATE numeric(12,2),              -- purchase rate, may be unknown
    PRIMARY KEY (HO_CODE, IT_CODE, SU_CODE)
);

CREATE TABLE authority (
    DA_CODE  varchar(10) PRIMARY KEY,
    DAC_DESC varchar(100) NOT NULL
);

CREATE TABLE indent (
    INC_SLNO        varchar(20) PRIMARY KEY,
    IN_NO           varchar(20) NOT NULL,
    IND_DATE        date NOT NULL,
    ST_CODE         varchar(10) NOT NULL REFERENCES store,
    OU_CODE         varchar(10) NOT NULL REFERENCES org_unit,
    INN_ORDERFORDAY integer NOT NULL DEFAULT 1,
    INC_MARK        varchar(1) NOT NULL DEFAULT 'N' CHECK (INC_MARK IN ('Y', 'N')),  -- 'Y' = authorised
    MT_CODE         varchar(10) NOT NULL REFERENCES medicine_type,
    INC_REREQUEST   varchar(1) NOT NULL DEFAULT 'N' CHECK (INC_REREQUEST IN ('Y', 'N')),
    INC_REMARK      varchar(200),
    US_CODE         varchar(10) NOT NULL REFERENCES users,   -- who raised it
    DA_CODE         varchar(10) REFERENCES authority,        -- set when authorised
    INC_AUTHUSCODE  varchar(10) REFERENCES users,            -- who authorised it
    IND_AUTHDATE    timestamp,
    INC_MACHINE     varchar(100),
    INC_OSUSER      varchar(100),
    PO_NO           varchar(20)                              -- purchase order, once made
);

CREATE TABLE indent_line (
    INC_SLNO    varchar(20) REFERENCES indent,
    ITN_SLNO    integer,
    IT_CODE     varchar(10) NOT NULL REFERENCES item,
    SU_CODE     varchar(10) REFERENCES supplier,
    INN_QTY     integer NOT NULL DEFAULT 0,
    INN_FREE    integer NOT NULL DEFAULT 0,
    INN_SALEQTY integer NOT NULL DEFAULT 0,
    INN_RATE    numeric(12,2) NOT NULL DEFAULT 0,
    DO_CODE     varchar(10),                 -- doctor, when a line is for one
    DOC_NAME    varchar(100),
    PRIMARY KEY (INC_SLNO, ITN_SLNO)
);

-- items issued from a store (for consumption days)
CREATE TABLE store_issue (
    ST_CODE  varchar(10) NOT NULL REFERENCES store,
    IT_CODE  varchar(10) NOT NULL REFERENCES item,
    SID_DATE date NOT NULL,
    SIN_QTY  integer NOT NULL
);
