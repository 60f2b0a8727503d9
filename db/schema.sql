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
