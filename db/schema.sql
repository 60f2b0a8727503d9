-- The MariaDB tables (and only the columns) that the built jobs read and write, in the plainest form.
-- Loaded into the shared database (WSREC.DBDir) and the site database (WSREC.JinryoDir & "01").
-- Each part keeps its own block below. A table that another block may also declare is written as
--   CREATE TABLE IF NOT EXISTS t (first_column ...);
--   ALTER TABLE t ADD COLUMN IF NOT EXISTS c ..., ADD COLUMN IF NOT EXISTS d ...;
-- so that blocks add up and the file can be loaded again over an existing database.
-- Monthly tables (jr + yyyyMM ...) are made by the code's own rule from the template table of that name.

-- common ---------------------------------------------------------------------------------------------------
-- vaccination dose numbers (YbRepository)
CREATE TABLE IF NOT EXISTS yb (yb_chart VARCHAR(20));
ALTER TABLE yb ADD COLUMN IF NOT EXISTS yb_ymd VARCHAR(8), ADD COLUMN IF NOT EXISTS yb_mcode VARCHAR(20),
  ADD COLUMN IF NOT EXISTS yb_chasu VARCHAR(10);
-- users, patients and the visit template (jr + yyyyMM in the site database) that the host reads
CREATE TABLE IF NOT EXISTS member (user_id VARCHAR(20));
ALTER TABLE member ADD COLUMN IF NOT EXISTS user_name VARCHAR(40), ADD COLUMN IF NOT EXISTS user_bu VARCHAR(4),
  ADD COLUMN IF NOT EXISTS user_jinchal VARCHAR(10), ADD COLUMN IF NOT EXISTS user_jungji VARCHAR(8) DEFAULT '';
CREATE TABLE IF NOT EXISTS wj (wj_chart VARCHAR(20));
ALTER TABLE wj ADD COLUMN IF NOT EXISTS wj_suname VARCHAR(40), ADD COLUMN IF NOT EXISTS wj_jumin VARCHAR(14),
  ADD COLUMN IF NOT EXISTS wj_birthday VARCHAR(8), ADD COLUMN IF NOT EXISTS wj_sex VARCHAR(1),
  ADD COLUMN IF NOT EXISTS wj_tel VARCHAR(20), ADD COLUMN IF NOT EXISTS wj_hptel VARCHAR(20);
CREATE TABLE IF NOT EXISTS jr (jr_auto INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE jr ADD COLUMN IF NOT EXISTS jr_saup VARCHAR(4), ADD COLUMN IF NOT EXISTS jr_chart VARCHAR(20),
  ADD COLUMN IF NOT EXISTS jr_ymd VARCHAR(8), ADD COLUMN IF NOT EXISTS jr_weibgu VARCHAR(1),
  ADD COLUMN IF NOT EXISTS jr_yuhyung VARCHAR(4), ADD COLUMN IF NOT EXISTS jr_jinchal VARCHAR(10),
  ADD COLUMN IF NOT EXISTS jr_suname VARCHAR(40), ADD COLUMN IF NOT EXISTS jr_chojae VARCHAR(2),
  ADD COLUMN IF NOT EXISTS jr_dc VARCHAR(1) DEFAULT '0';

-- shared code (modDataSeek, modEMRWardRecord, stand-ins) -------------------------------------------------------
-- modDataSeek / modEMRWardRecord (and the note, chuna and order checks of the repositories)
CREATE TABLE IF NOT EXISTS it (
  it_auto INT AUTO_INCREMENT PRIMARY KEY, it_chart VARCHAR(20), it_ibymd VARCHAR(8), it_teymd VARCHAR(8) DEFAULT '',
  it_bscode VARCHAR(10), it_jinchal VARCHAR(10), it_dc VARCHAR(1) DEFAULT '0'
);
CREATE TABLE IF NOT EXISTS gd09 (
  gd_auto INT AUTO_INCREMENT PRIMARY KEY, gd_jrauto DOUBLE, gd_saup VARCHAR(4), gd_weibgu VARCHAR(1), gd_chart VARCHAR(20),
  gd_yuhyung VARCHAR(4), gd_jinchal VARCHAR(10), gd_ymd VARCHAR(8), gd_time VARCHAR(6), gd_gubun VARCHAR(2),
  gd_sebugubun VARCHAR(4), gd_chk VARCHAR(1), gd_suname VARCHAR(40), gd_birthday VARCHAR(8), gd_sex VARCHAR(1),
  gd_nai VARCHAR(4), gd_bscode VARCHAR(10), gd_okchk VARCHAR(1), gd_username VARCHAR(20), gd_dc VARCHAR(1) DEFAULT '0',
  gd_indate VARCHAR(14)
);
CREATE TABLE IF NOT EXISTS breport (bre_auto INT AUTO_INCREMENT PRIMARY KEY, bre_ymd VARCHAR(8), bre_num VARCHAR(20) DEFAULT '');
CREATE TABLE IF NOT EXISTS kgs (
  gs_code VARCHAR(20), gs_subcode VARCHAR(20), gs_malehigh VARCHAR(10), gs_malelow VARCHAR(10),
  gs_femalehigh VARCHAR(10), gs_femalelow VARCHAR(10), gs_childhigh VARCHAR(10), gs_childlow VARCHAR(10)
);
CREATE TABLE IF NOT EXISTS hhy (hy_code VARCHAR(20), hy_myung VARCHAR(100), hy_index VARCHAR(4));
CREATE TABLE IF NOT EXISTS kt (kt_code VARCHAR(10), kt_myung VARCHAR(100), kt_kita VARCHAR(40), kt_username VARCHAR(20));
CREATE TABLE IF NOT EXISTS ns (
  ns_auto INT AUTO_INCREMENT PRIMARY KEY, ns_saup VARCHAR(4), ns_chart VARCHAR(20), ns_ibymd VARCHAR(8), ns_ymd VARCHAR(8),
  ns_dup INT DEFAULT 0, ns_time VARCHAR(6), ns_teymd VARCHAR(8), ns_weymd VARCHAR(8), ns_yuhyung VARCHAR(4),
  ns_bscode VARCHAR(10), ns_jinchal VARCHAR(10), ns_suname VARCHAR(40), ns_nurse VARCHAR(40), ns_neyong1 TEXT,
  ns_neyong2 TEXT, ns_username VARCHAR(20), ns_ntpsauto DOUBLE DEFAULT 0, ns_etc4 VARCHAR(10), ns_dc VARCHAR(1) DEFAULT '0',
  ns_shift VARCHAR(2)
);
CREATE TABLE IF NOT EXISTS emrsign (
  es_auto INT AUTO_INCREMENT PRIMARY KEY, es_userid VARCHAR(20), es_program VARCHAR(40), es_ymd VARCHAR(8),
  es_jinchal VARCHAR(10), es_signtext VARCHAR(200), es_indate VARCHAR(14)
);
CREATE TABLE IF NOT EXISTS nimsreport (
  nr_saup VARCHAR(4), nr_chart VARCHAR(20), nr_weibgu VARCHAR(1), nr_yuhyung VARCHAR(4), nr_jinchal VARCHAR(10),
  nr_ymd VARCHAR(8), nr_jyauto DOUBLE, nr_status VARCHAR(1)
);
CREATE TABLE IF NOT EXISTS chunalist (
  cl_jrauto DOUBLE, cl_jyauto DOUBLE, cl_saup VARCHAR(4), cl_weibgu VARCHAR(1), cl_chart VARCHAR(20), cl_yuhyung VARCHAR(4),
  cl_jinchal VARCHAR(10), cl_ymd VARCHAR(8), cl_status VARCHAR(1), cl_dc VARCHAR(1) DEFAULT '0', cl_dcuser VARCHAR(20),
  cl_dcdate VARCHAR(14)
);

-- P1 prescription entry ----------------------------------------------------------------------------------------

-- P2 diagnoses and claim notes ---------------------------------------------------------------------------------

-- P3 patient list and visit calendar ---------------------------------------------------------------------------

-- P4 herbal decoction and auto-insurance herbal ----------------------------------------------------------------

-- P5 code search and pickers -----------------------------------------------------------------------------------

-- P6 doctor notes and charts -----------------------------------------------------------------------------------

-- P7 nursing notes ---------------------------------------------------------------------------------------------

-- P8 vitals and nursing flowsheets -----------------------------------------------------------------------------

-- P9 treatment, medication and meals ---------------------------------------------------------------------------

-- P10 support-department results and radiology reading ---------------------------------------------------------
-- radiology readings (breport, gd09, ch), the visit's exams (jy), lab values (ch/la + yyyyMM from ch/la), doctors,
-- code tables, the order history (dd, hdd) and nursing stations (bsbase: index 1 the station, 2 its wards)
ALTER TABLE breport ADD COLUMN IF NOT EXISTS bre_gdauto INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bre_jrauto INT DEFAULT 0, ADD COLUMN IF NOT EXISTS bre_jyauto INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bre_saup VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_weibgu VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_chart VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_yuhyung VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_jinchal VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_gubun VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_sebugubun VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS bre_dup INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS bre_yscode VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_myung VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_suname VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_jumin VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS bre_tel VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_post VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS bre_juso VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_result TEXT, ADD COLUMN IF NOT EXISTS bre_balhangymd VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_pandokjinchal VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_meonheo VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_docname VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_username VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_etc1 VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS bre_etc2 VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_etc3 VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS bre_etc4 VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_etc5 VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS bre_dc VARCHAR(1) DEFAULT '0',
  ADD COLUMN IF NOT EXISTS bre_indate VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_opdate VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_opuser VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_opsign VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bre_opcert VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS bre_rtf TEXT;
ALTER TABLE gd09 ADD COLUMN IF NOT EXISTS gd_jupymd VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_juptime VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_jupchk VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_cymd VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_ctime VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_jumin VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_erchk VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_spchk VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_snchk VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_techk VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_chamgo TEXT, ADD COLUMN IF NOT EXISTS gd_jinryochk VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_jusername VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_cusername VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_etc1 VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_etc2 VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_etc3 VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_etc4 VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_etc5 VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_etc6 VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_etc7 VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_etc8 VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_etc9 VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS gd_etc10 VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_progress TEXT, ADD COLUMN IF NOT EXISTS gd_progressrtf TEXT,
  ADD COLUMN IF NOT EXISTS gd_acdate VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_opdate VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_acuser VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_opuser VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_acsign VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_opsign VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_accert VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS gd_opcert VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS jy (jy_auto INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE jy ADD COLUMN IF NOT EXISTS jy_jrauto INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS jy_saup VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS jy_weibgu VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS jy_chart VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS jy_yuhyung VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS jy_jinchal VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS jy_ymd VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS jy_dd VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS jy_yscode VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS jy_myung VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS jy_gu VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS jy_yongbup VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS jy_dup INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS jy_hcode VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS jy_bcode VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS jy_dpgubun VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS jy_dc VARCHAR(1) DEFAULT '0';
ALTER TABLE jr ADD COLUMN IF NOT EXISTS jr_sex VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS jr_age VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS ch (ch_auto INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE ch ADD COLUMN IF NOT EXISTS ch_saup VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_weibgu VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_chart VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_yuhyung VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_jinchal VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS ch_ymd VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_gubun VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS ch_gdauto INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ch_jyauto INT DEFAULT 0, ADD COLUMN IF NOT EXISTS ch_yscode VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_values TEXT, ADD COLUMN IF NOT EXISTS ch_jungsang VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_savechk VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ch_submyung VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS ch_dc VARCHAR(1) DEFAULT '0';
CREATE TABLE IF NOT EXISTS la (la_auto INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE la ADD COLUMN IF NOT EXISTS la_chauto INT DEFAULT 0, ADD COLUMN IF NOT EXISTS la_gdauto INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS la_jyauto INT DEFAULT 0, ADD COLUMN IF NOT EXISTS la_yscode VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS la_values TEXT, ADD COLUMN IF NOT EXISTS la_jungsang VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS la_dc VARCHAR(1) DEFAULT '0';
CREATE TABLE IF NOT EXISTS doctor (doctor_code VARCHAR(10));
ALTER TABLE doctor ADD COLUMN IF NOT EXISTS doctor_myung VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS doctor_name VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS doctor_meonheo VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS doctor_kwamok VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS doctor_saup VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS doctor_ymd VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS doctor_jungji VARCHAR(40) DEFAULT '';
ALTER TABLE kt ADD COLUMN IF NOT EXISTS kt_kita VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS hkt (kt_code VARCHAR(10));
ALTER TABLE hkt ADD COLUMN IF NOT EXISTS kt_myung VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS kt_kita VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS mc (mc_code VARCHAR(20));
ALTER TABLE mc ADD COLUMN IF NOT EXISTS mc_hmcode VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS ys (ys_code VARCHAR(20));
ALTER TABLE ys ADD COLUMN IF NOT EXISTS ys_yakgu VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS ys_myung VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS so (so_code VARCHAR(20));
ALTER TABLE so ADD COLUMN IF NOT EXISTS so_gubun VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS so_myung VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS yj (ys_code VARCHAR(20));
ALTER TABLE yj ADD COLUMN IF NOT EXISTS jk_ycode VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS dd (dd_auto INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE dd ADD COLUMN IF NOT EXISTS dd_saup VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS dd_weibgu VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS dd_chart VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS dd_yuhyung VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS dd_jinchal VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS dd_ymd VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS dd_gubun VARCHAR(40) DEFAULT '', ADD COLUMN IF NOT EXISTS dd_code VARCHAR(40) DEFAULT '';
ALTER TABLE wj ADD COLUMN IF NOT EXISTS wj_post VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS wj_bunji VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS bsbase (bsb_index VARCHAR(2));
ALTER TABLE bsbase ADD COLUMN IF NOT EXISTS bsb_station VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bsb_stationname VARCHAR(40) DEFAULT '',
  ADD COLUMN IF NOT EXISTS bsb_bscode VARCHAR(40) DEFAULT '';
CREATE TABLE IF NOT EXISTS hdd LIKE dd;
ALTER TABLE it ADD COLUMN IF NOT EXISTS it_gubun VARCHAR(1) DEFAULT '';

-- P11 duty log and other tools ---------------------------------------------------------------------------------

-- P12 order side panels and dialogs ----------------------------------------------------------------------------

-- clsComPublic -------------------------------------------------------------------------------------------------

-- cspModCommon stand-in: settings
CREATE TABLE IF NOT EXISTS baselist (
  bl_auto INT AUTO_INCREMENT PRIMARY KEY,
  bl_gubun VARCHAR(50) NOT NULL DEFAULT '',
  bl_code VARCHAR(100) NOT NULL DEFAULT '',
  bl_myung TEXT,
  bl_etc1 VARCHAR(255) NOT NULL DEFAULT '',
  bl_etc2 VARCHAR(255) NOT NULL DEFAULT ''
);
