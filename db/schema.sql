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
    af_makebuy  varchar(1)   NOT NULL DEFAULT ' ',
    af_codtcdc  integer      NOT NULL DEFAULT 0,
    af_coddica  varchar(20)  NOT NULL DEFAULT '',
    af_coddicv  varchar(20)  NOT NULL DEFAULT '',
    PRIMARY KEY (codditt, af_codart, af_fase)
);

-- ==== Arma (FRMMGARMA) ====
-- An article's data per warehouse (and phase)
CREATE TABLE artmaga (
    codditt     varchar(12)  NOT NULL,
    am_codart   varchar(50)  NOT NULL,
    am_codmaga  integer      NOT NULL,
    am_fase     integer      NOT NULL DEFAULT 0,
    am_ubicaz   varchar(18)  NOT NULL DEFAULT '',
    am_scomin   numeric(18,3) NOT NULL DEFAULT 0,
    am_scomax   numeric(18,3) NOT NULL DEFAULT 0,
    am_minord   numeric(18,3) NOT NULL DEFAULT 0,
    am_polriord varchar(1)   NOT NULL DEFAULT 'F',
    am_ultagg   timestamp,
    am_opnome   varchar(20)  NOT NULL DEFAULT '',
    am_sublotto numeric(18,3) NOT NULL DEFAULT 0,
    am_maxlotto numeric(18,3) NOT NULL DEFAULT 0,
    am_perragg  varchar(1)   NOT NULL DEFAULT 'G',
    am_ggragg   integer      NOT NULL DEFAULT 0,
    am_ubicpr   varchar(18)  NOT NULL DEFAULT '',
    am_ubicri   varchar(18)  NOT NULL DEFAULT '',
    am_ubicst   varchar(18)  NOT NULL DEFAULT '',
    am_ubicus   varchar(18)  NOT NULL DEFAULT '',
    am_indrot   numeric(18,2) NOT NULL DEFAULT 0,
    am_scominpk numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (codditt, am_codart, am_codmaga, am_fase)
);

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

-- Stock progressives of an article per warehouse and phase (ap_ordap/ap_impegap: the part of the
-- ordered/committed quantity that comes from open orders; the rest is the executive part)
CREATE TABLE artpro (
    codditt     varchar(12)  NOT NULL,
    ap_codart   varchar(50)  NOT NULL,
    ap_magaz    integer      NOT NULL,
    ap_fase     integer      NOT NULL DEFAULT 0,
    ap_esist    numeric(18,3) NOT NULL DEFAULT 0,
    ap_ordin    numeric(18,3) NOT NULL DEFAULT 0,
    ap_impeg    numeric(18,3) NOT NULL DEFAULT 0,
    ap_prenot   numeric(18,3) NOT NULL DEFAULT 0,
    ap_ordap    numeric(18,3) NOT NULL DEFAULT 0,
    ap_impegap  numeric(18,3) NOT NULL DEFAULT 0,
    ap_giaini   numeric(18,3) NOT NULL DEFAULT 0,
    ap_carfor   numeric(18,3) NOT NULL DEFAULT 0,
    ap_carpro   numeric(18,3) NOT NULL DEFAULT 0,
    ap_carvar   numeric(18,3) NOT NULL DEFAULT 0,
    ap_rescli   numeric(18,3) NOT NULL DEFAULT 0,
    ap_scacli   numeric(18,3) NOT NULL DEFAULT 0,
    ap_scapro   numeric(18,3) NOT NULL DEFAULT 0,
    ap_scavar   numeric(18,3) NOT NULL DEFAULT 0,
    ap_resfor   numeric(18,3) NOT NULL DEFAULT 0,
    PRIMARY KEY (codditt, ap_codart, ap_magaz, ap_fase)
);

-- Job orders (the decode of lp_commeca/apt_commeca)
CREATE TABLE commess (
    codditt     varchar(12)  NOT NULL,
    co_comme    integer      NOT NULL,
    co_descr    varchar(40)  NOT NULL DEFAULT '',
    PRIMARY KEY (codditt, co_comme)
);

-- Lots of an article (the decode of lp_lotto/apt_lotto)
CREATE TABLE lotti (
    codditt     varchar(12)  NOT NULL,
    lo_codart   varchar(50)  NOT NULL,
    lo_lotto    integer      NOT NULL,
    lo_descr    varchar(40)  NOT NULL DEFAULT '',
    PRIMARY KEY (codditt, lo_codart, lo_lotto)
);

-- Progressives by job order, lot and location (quantities and values)
CREATE TABLE lotcpro (
    codditt     varchar(12)  NOT NULL,
    lp_codart   varchar(50)  NOT NULL,
    lp_magaz    integer      NOT NULL,
    lp_fase     integer      NOT NULL DEFAULT 0,
    lp_commeca  integer      NOT NULL DEFAULT 0,
    lp_lotto    integer      NOT NULL DEFAULT 0,
    lp_ubicaz   varchar(18)  NOT NULL DEFAULT '',
    lp_esist    numeric(18,3) NOT NULL DEFAULT 0,
    lp_qtalif   numeric(18,3) NOT NULL DEFAULT 0,
    lp_vqtalif  numeric(18,2) NOT NULL DEFAULT 0,
    lp_giaini   numeric(18,3) NOT NULL DEFAULT 0,
    lp_vgiaini  numeric(18,2) NOT NULL DEFAULT 0,
    lp_prenot   numeric(18,3) NOT NULL DEFAULT 0,
    lp_vprenot  numeric(18,2) NOT NULL DEFAULT 0,
    lp_ordin    numeric(18,3) NOT NULL DEFAULT 0,
    lp_vordin   numeric(18,2) NOT NULL DEFAULT 0,
    lp_impeg    numeric(18,3) NOT NULL DEFAULT 0,
    lp_vimpeg   numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (codditt, lp_codart, lp_magaz, lp_fase, lp_commeca, lp_lotto, lp_ubicaz)
);

-- The same by size: 24 sizes of each quantity
CREATE TABLE lotcprotc (
    codditt     varchar(12)  NOT NULL,
    apt_codart  varchar(50)  NOT NULL,
    apt_magaz   integer      NOT NULL,
    apt_fase    integer      NOT NULL DEFAULT 0,
    apt_commeca integer      NOT NULL DEFAULT 0,
    apt_lotto   integer      NOT NULL DEFAULT 0,
    apt_ubicaz  varchar(18)  NOT NULL DEFAULT '',
    apt_esist01 numeric(18,3) NOT NULL DEFAULT 0, apt_esist02 numeric(18,3) NOT NULL DEFAULT 0, apt_esist03 numeric(18,3) NOT NULL DEFAULT 0, apt_esist04 numeric(18,3) NOT NULL DEFAULT 0,
    apt_esist05 numeric(18,3) NOT NULL DEFAULT 0, apt_esist06 numeric(18,3) NOT NULL DEFAULT 0, apt_esist07 numeric(18,3) NOT NULL DEFAULT 0, apt_esist08 numeric(18,3) NOT NULL DEFAULT 0,
    apt_esist09 numeric(18,3) NOT NULL DEFAULT 0, apt_esist10 numeric(18,3) NOT NULL DEFAULT 0, apt_esist11 numeric(18,3) NOT NULL DEFAULT 0, apt_esist12 numeric(18,3) NOT NULL DEFAULT 0,
    apt_esist13 numeric(18,3) NOT NULL DEFAULT 0, apt_esist14 numeric(18,3) NOT NULL DEFAULT 0, apt_esist15 numeric(18,3) NOT NULL DEFAULT 0, apt_esist16 numeric(18,3) NOT NULL DEFAULT 0,
    apt_esist17 numeric(18,3) NOT NULL DEFAULT 0, apt_esist18 numeric(18,3) NOT NULL DEFAULT 0, apt_esist19 numeric(18,3) NOT NULL DEFAULT 0, apt_esist20 numeric(18,3) NOT NULL DEFAULT 0,
    apt_esist21 numeric(18,3) NOT NULL DEFAULT 0, apt_esist22 numeric(18,3) NOT NULL DEFAULT 0, apt_esist23 numeric(18,3) NOT NULL DEFAULT 0, apt_esist24 numeric(18,3) NOT NULL DEFAULT 0,
    apt_prenot01 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot02 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot03 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot04 numeric(18,3) NOT NULL DEFAULT 0,
    apt_prenot05 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot06 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot07 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot08 numeric(18,3) NOT NULL DEFAULT 0,
    apt_prenot09 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot10 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot11 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot12 numeric(18,3) NOT NULL DEFAULT 0,
    apt_prenot13 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot14 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot15 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot16 numeric(18,3) NOT NULL DEFAULT 0,
    apt_prenot17 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot18 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot19 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot20 numeric(18,3) NOT NULL DEFAULT 0,
    apt_prenot21 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot22 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot23 numeric(18,3) NOT NULL DEFAULT 0, apt_prenot24 numeric(18,3) NOT NULL DEFAULT 0,
    apt_ordin01 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin02 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin03 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin04 numeric(18,3) NOT NULL DEFAULT 0,
    apt_ordin05 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin06 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin07 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin08 numeric(18,3) NOT NULL DEFAULT 0,
    apt_ordin09 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin10 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin11 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin12 numeric(18,3) NOT NULL DEFAULT 0,
    apt_ordin13 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin14 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin15 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin16 numeric(18,3) NOT NULL DEFAULT 0,
    apt_ordin17 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin18 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin19 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin20 numeric(18,3) NOT NULL DEFAULT 0,
    apt_ordin21 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin22 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin23 numeric(18,3) NOT NULL DEFAULT 0, apt_ordin24 numeric(18,3) NOT NULL DEFAULT 0,
    apt_impeg01 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg02 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg03 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg04 numeric(18,3) NOT NULL DEFAULT 0,
    apt_impeg05 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg06 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg07 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg08 numeric(18,3) NOT NULL DEFAULT 0,
    apt_impeg09 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg10 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg11 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg12 numeric(18,3) NOT NULL DEFAULT 0,
    apt_impeg13 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg14 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg15 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg16 numeric(18,3) NOT NULL DEFAULT 0,
    apt_impeg17 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg18 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg19 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg20 numeric(18,3) NOT NULL DEFAULT 0,
    apt_impeg21 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg22 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg23 numeric(18,3) NOT NULL DEFAULT 0, apt_impeg24 numeric(18,3) NOT NULL DEFAULT 0,
    PRIMARY KEY (codditt, apt_codart, apt_magaz, apt_fase, apt_commeca, apt_lotto, apt_ubicaz)
);

-- Order rows (the orders zoom of FRMMGHLAP)
CREATE TABLE movord (
    codditt     varchar(12)  NOT NULL,
    mo_tipork   varchar(1)   NOT NULL,
    mo_anno     integer      NOT NULL,
    mo_serie    varchar(3)   NOT NULL DEFAULT '',
    mo_numord   integer      NOT NULL,
    mo_riga     integer      NOT NULL,
    mo_codart   varchar(50)  NOT NULL DEFAULT '',
    mo_descr    varchar(40)  NOT NULL DEFAULT '',
    mo_fase     integer      NOT NULL DEFAULT 0,
    mo_magaz    integer      NOT NULL DEFAULT 0,
    mo_magaz2   integer      NOT NULL DEFAULT 0,
    mo_datcons  timestamp,
    mo_quant    numeric(18,3) NOT NULL DEFAULT 0,
    mo_quaeva   numeric(18,3) NOT NULL DEFAULT 0,
    mo_flevas   varchar(1)   NOT NULL DEFAULT 'C',
    PRIMARY KEY (codditt, mo_tipork, mo_anno, mo_serie, mo_numord, mo_riga)
);

-- ==== Hlat (FRMMGHLAT, FRMMGHLAT_F) ====
-- Total stock progressives of an article and phase (all warehouses). Ordered and committed are
-- kept in total (apx_ordin, apx_impeg) and for open orders (apx_ordinap, apx_impegap); the loads
-- (suppliers, production, miscellaneous) give the average cost with the initial stock.
CREATE TABLE artprox (
    codditt      varchar(12)   NOT NULL,
    apx_codart   varchar(50)   NOT NULL,
    apx_fase     integer       NOT NULL DEFAULT 0,
    apx_esist    numeric(18,3) NOT NULL DEFAULT 0,
    apx_prenot   numeric(18,3) NOT NULL DEFAULT 0,
    apx_vprenot  numeric(18,2) NOT NULL DEFAULT 0,
    apx_ordin    numeric(18,3) NOT NULL DEFAULT 0,
    apx_vordin   numeric(18,2) NOT NULL DEFAULT 0,
    apx_ordinap  numeric(18,3) NOT NULL DEFAULT 0,
    apx_vordinap numeric(18,2) NOT NULL DEFAULT 0,
    apx_impeg    numeric(18,3) NOT NULL DEFAULT 0,
    apx_vimpeg   numeric(18,2) NOT NULL DEFAULT 0,
    apx_impegap  numeric(18,3) NOT NULL DEFAULT 0,
    apx_vimpegap numeric(18,2) NOT NULL DEFAULT 0,
    apx_giaini   numeric(18,3) NOT NULL DEFAULT 0,
    apx_vgiaini  numeric(18,2) NOT NULL DEFAULT 0,
    apx_qtalif   numeric(18,3) NOT NULL DEFAULT 0,
    apx_vqtalif  numeric(18,2) NOT NULL DEFAULT 0,
    apx_carfor   numeric(18,3) NOT NULL DEFAULT 0,
    apx_vcarfor  numeric(18,2) NOT NULL DEFAULT 0,
    apx_carpro   numeric(18,3) NOT NULL DEFAULT 0,
    apx_vcarpro  numeric(18,2) NOT NULL DEFAULT 0,
    apx_carvar   numeric(18,3) NOT NULL DEFAULT 0,
    apx_vcarvar  numeric(18,2) NOT NULL DEFAULT 0,
    apx_ultpre   numeric(18,6) NOT NULL DEFAULT 0,
    apx_ultcos   numeric(18,6) NOT NULL DEFAULT 0,
    apx_peucos   numeric(18,6) NOT NULL DEFAULT 0,
    apx_dtulsca  timestamp,
    apx_dtulcar  timestamp,
    PRIMARY KEY (codditt, apx_codart, apx_fase)
);
