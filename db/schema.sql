-- SytaVan database: the tables the screens use. No demo rows: tests insert what they need.

-- Settings that GetSettingBus/SaveSettingBus read and write (ts_opnome '' is common to all operators)
CREATE TABLE setting (
    ts_prog     varchar(30)  NOT NULL,
    ts_sezione  varchar(30)  NOT NULL,
    ts_chiave   varchar(60)  NOT NULL,
    ts_opnome   varchar(20)  NOT NULL DEFAULT '',
    ts_valore   varchar(250) NOT NULL DEFAULT '',
    PRIMARY KEY (ts_prog, ts_sezione, ts_chiave, ts_opnome)
);

-- The release of the program's database (GetBusRelease)
CREATE TABLE busrelease (
    rel_maior   integer      NOT NULL,
    rel_pers    varchar(20)  NOT NULL DEFAULT ''
);
INSERT INTO busrelease (rel_maior, rel_pers) VALUES (15, '');

-- Articles
CREATE TABLE artico (
    codditt     varchar(12)  NOT NULL,
    ar_codart   varchar(50)  NOT NULL,
    ar_descr    varchar(40)  NOT NULL DEFAULT '',
    ar_unmis    varchar(3)   NOT NULL DEFAULT '',
    ar_codtagl  integer      NOT NULL DEFAULT 0,
    ar_flgift   varchar(1)   NOT NULL DEFAULT 'N',
    ar_gescomm  varchar(1)   NOT NULL DEFAULT 'N',
    ar_geslotti varchar(1)   NOT NULL DEFAULT 'N',
    ar_gesubic  varchar(1)   NOT NULL DEFAULT 'N',
    ar_gesmatr  varchar(1)   NOT NULL DEFAULT 'N',
    PRIMARY KEY (codditt, ar_codart)
);

-- Gift card data of an article
CREATE TABLE articogift (
    codditt     varchar(12)  NOT NULL,
    ag_codart   varchar(50)  NOT NULL,
    ag_asaldo   varchar(1)   NOT NULL DEFAULT 'N',
    ag_rimbors  varchar(1)   NOT NULL DEFAULT 'N',
    ag_dtscad   timestamp,
    ag_durata   integer      NOT NULL DEFAULT 0,
    ag_valore   numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (codditt, ag_codart)
);

-- Warehouses (code table 200)
CREATE TABLE tabmaga (
    codditt     varchar(12)  NOT NULL,
    tb_codmaga  integer      NOT NULL,
    tb_desmaga  varchar(40)  NOT NULL DEFAULT '',
    PRIMARY KEY (codditt, tb_codmaga)
);

-- Work types (code table 190)
CREATE TABLE tablavo (
    codditt     varchar(12)  NOT NULL,
    tb_codlavo  integer      NOT NULL,
    tb_deslavo  varchar(40)  NOT NULL DEFAULT '',
    PRIMARY KEY (codditt, tb_codlavo)
);

-- Sizes (size tables: up to 24 sizes each)
CREATE TABLE tabtagl (
    tb_codtagl  integer      NOT NULL PRIMARY KEY,
    tb_destagl  varchar(40)  NOT NULL DEFAULT '',
    tb_dest01 varchar(10) NOT NULL DEFAULT '', tb_dest02 varchar(10) NOT NULL DEFAULT '', tb_dest03 varchar(10) NOT NULL DEFAULT '',
    tb_dest04 varchar(10) NOT NULL DEFAULT '', tb_dest05 varchar(10) NOT NULL DEFAULT '', tb_dest06 varchar(10) NOT NULL DEFAULT '',
    tb_dest07 varchar(10) NOT NULL DEFAULT '', tb_dest08 varchar(10) NOT NULL DEFAULT '', tb_dest09 varchar(10) NOT NULL DEFAULT '',
    tb_dest10 varchar(10) NOT NULL DEFAULT '', tb_dest11 varchar(10) NOT NULL DEFAULT '', tb_dest12 varchar(10) NOT NULL DEFAULT '',
    tb_dest13 varchar(10) NOT NULL DEFAULT '', tb_dest14 varchar(10) NOT NULL DEFAULT '', tb_dest15 varchar(10) NOT NULL DEFAULT '',
    tb_dest16 varchar(10) NOT NULL DEFAULT '', tb_dest17 varchar(10) NOT NULL DEFAULT '', tb_dest18 varchar(10) NOT NULL DEFAULT '',
    tb_dest19 varchar(10) NOT NULL DEFAULT '', tb_dest20 varchar(10) NOT NULL DEFAULT '', tb_dest21 varchar(10) NOT NULL DEFAULT '',
    tb_dest22 varchar(10) NOT NULL DEFAULT '', tb_dest23 varchar(10) NOT NULL DEFAULT '', tb_dest24 varchar(10) NOT NULL DEFAULT ''
);

-- Production phases of an article (FRMMGFASI; the phase decode and zoom of the other screens)
CREATE TABLE artfasi (
    codditt     varchar(12)  NOT NULL,
    af_codart   varchar(50)  NOT NULL,
    af_fase     integer      NOT NULL,
    af_descr    varchar(40)  NOT NULL DEFAULT '',
    af_codlavo  integer      NOT NULL DEFAULT 0,
    af_ultagg   timestamp,
    af_opnome   varchar(20)  NOT NULL DEFAULT '',
    af_livmindb integer      NOT NULL DEFAULT 0,
    af_rrfence  integer      NOT NULL DEFAULT 0,
    af_fcorrlt  numeric(10,5) NOT NULL DEFAULT 0,
    af_makebuy  varchar(1)   NOT NULL DEFAULT 'M',
    af_codtcdc  integer      NOT NULL DEFAULT 0,
    af_coddica  varchar(20)  NOT NULL DEFAULT '',
    af_coddicv  varchar(20)  NOT NULL DEFAULT '',
    PRIMARY KEY (codditt, af_codart, af_fase)
);

-- ==== Arma (FRMMGARMA) ====

-- ==== Fasi (FRMMGFASI) ====

-- ==== Barc (FRMMGBARC) ====

-- Barcodes of the articles: a code belongs to one article of the company
CREATE TABLE barcode (
    codditt     varchar(12)  NOT NULL,
    bc_code     varchar(255) NOT NULL,
    bc_codart   varchar(50)  NOT NULL,
    bc_unmis    varchar(3)   NOT NULL DEFAULT '',
    bc_quant    numeric(18,3) NOT NULL DEFAULT 0,
    bc_datins   timestamp,
    bc_orins    integer      NOT NULL DEFAULT 0,
    bc_datagg   timestamp,
    bc_oragg    integer      NOT NULL DEFAULT 0,
    bc_tipo     varchar(1)   NOT NULL DEFAULT 'E',
    bc_tagl     varchar(10)  NOT NULL DEFAULT '',
    bc_fase     integer      NOT NULL DEFAULT 0,
    PRIMARY KEY (codditt, bc_code)
);
CREATE INDEX barcode_codart ON barcode (codditt, bc_codart);

-- Units of measure (the Conf. column of the barcodes offers the article's units)
CREATE TABLE tabumis (
    codditt     varchar(12)  NOT NULL,
    tb_codumis  varchar(3)   NOT NULL,
    tb_desumis  varchar(40)  NOT NULL DEFAULT '',
    PRIMARY KEY (codditt, tb_codumis)
);

-- ==== Hlap, Depr, Lotc (FRMMGHLAP, FRMMGDEPR, FRMMGLOTC) ====

-- ==== Hlat (FRMMGHLAT, FRMMGHLAT_F) ====
