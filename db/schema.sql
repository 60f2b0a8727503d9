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
-- nursing notes (ns) with the sign and change columns the screens write; check records (nsdrg) and the
-- long-term-care classification list (ltcdrglist) of InspectionForm; admission (it) and nursing setup (gh)
CREATE TABLE IF NOT EXISTS ns (ns_auto INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE ns ADD COLUMN IF NOT EXISTS ns_saup VARCHAR(4), ADD COLUMN IF NOT EXISTS ns_chart VARCHAR(20),
  ADD COLUMN IF NOT EXISTS ns_ibymd VARCHAR(8), ADD COLUMN IF NOT EXISTS ns_ymd VARCHAR(8), ADD COLUMN IF NOT EXISTS ns_dup INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ns_time VARCHAR(6), ADD COLUMN IF NOT EXISTS ns_teymd VARCHAR(8), ADD COLUMN IF NOT EXISTS ns_weymd VARCHAR(8),
  ADD COLUMN IF NOT EXISTS ns_yuhyung VARCHAR(4), ADD COLUMN IF NOT EXISTS ns_bscode VARCHAR(10), ADD COLUMN IF NOT EXISTS ns_jinchal VARCHAR(10),
  ADD COLUMN IF NOT EXISTS ns_suname VARCHAR(40), ADD COLUMN IF NOT EXISTS ns_jumin VARCHAR(14), ADD COLUMN IF NOT EXISTS ns_nurse VARCHAR(40),
  ADD COLUMN IF NOT EXISTS ns_neyong1 TEXT, ADD COLUMN IF NOT EXISTS ns_neyong2 TEXT, ADD COLUMN IF NOT EXISTS ns_neyong1rtf TEXT,
  ADD COLUMN IF NOT EXISTS ns_neyong2rtf TEXT, ADD COLUMN IF NOT EXISTS ns_username VARCHAR(20), ADD COLUMN IF NOT EXISTS ns_ntpsauto DOUBLE DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ns_etc1 VARCHAR(40), ADD COLUMN IF NOT EXISTS ns_etc2 VARCHAR(40), ADD COLUMN IF NOT EXISTS ns_etc3 VARCHAR(40),
  ADD COLUMN IF NOT EXISTS ns_etc4 VARCHAR(10), ADD COLUMN IF NOT EXISTS ns_etc5 VARCHAR(10), ADD COLUMN IF NOT EXISTS ns_etc6 VARCHAR(40),
  ADD COLUMN IF NOT EXISTS ns_etc7 VARCHAR(40), ADD COLUMN IF NOT EXISTS ns_etc8 VARCHAR(40), ADD COLUMN IF NOT EXISTS ns_etc9 VARCHAR(40),
  ADD COLUMN IF NOT EXISTS ns_etc10 VARCHAR(40), ADD COLUMN IF NOT EXISTS ns_dc VARCHAR(1) DEFAULT '0', ADD COLUMN IF NOT EXISTS ns_shift VARCHAR(2),
  ADD COLUMN IF NOT EXISTS ns_indate VARCHAR(14), ADD COLUMN IF NOT EXISTS ns_update VARCHAR(14), ADD COLUMN IF NOT EXISTS ns_dcdate VARCHAR(14),
  ADD COLUMN IF NOT EXISTS ns_upuser VARCHAR(20), ADD COLUMN IF NOT EXISTS ns_dcuser VARCHAR(20), ADD COLUMN IF NOT EXISTS ns_insign VARCHAR(20),
  ADD COLUMN IF NOT EXISTS ns_upsign VARCHAR(20), ADD COLUMN IF NOT EXISTS ns_dcsign VARCHAR(20), ADD COLUMN IF NOT EXISTS ns_incert VARCHAR(20),
  ADD COLUMN IF NOT EXISTS ns_upcert VARCHAR(20), ADD COLUMN IF NOT EXISTS ns_dccert VARCHAR(20);
CREATE TABLE IF NOT EXISTS nsdrg (
  nsd_auto INT AUTO_INCREMENT PRIMARY KEY, nsd_nsauto DOUBLE DEFAULT 0, nsd_ymd VARCHAR(8), nsd_chart VARCHAR(20), nsd_suname VARCHAR(40),
  nsd_sex VARCHAR(1), nsd_nai VARCHAR(4), nsd_bscode VARCHAR(10), nsd_code VARCHAR(20), nsd_neyong TEXT, nsd_chk VARCHAR(1),
  nsd_value TEXT, nsd_bigo VARCHAR(100), nsd_dc VARCHAR(1) DEFAULT '0', nsd_indate VARCHAR(14), nsd_update VARCHAR(14),
  nsd_dcdate VARCHAR(14), nsd_inuser VARCHAR(20), nsd_upuser VARCHAR(20), nsd_dcuser VARCHAR(20), nsd_insign VARCHAR(20),
  nsd_upsign VARCHAR(20), nsd_dcsign VARCHAR(20), nsd_incert VARCHAR(20), nsd_upcert VARCHAR(20), nsd_dccert VARCHAR(20),
  nsd_comname VARCHAR(40), nsd_etc1 VARCHAR(40), nsd_etc2 VARCHAR(40), nsd_etc3 VARCHAR(40), nsd_etc4 VARCHAR(40), nsd_etc5 VARCHAR(40)
);
CREATE TABLE IF NOT EXISTS ltcdrglist (
  ldl_auto INT AUTO_INCREMENT PRIMARY KEY, ldl_chart VARCHAR(20), ldl_c5_a VARCHAR(200) DEFAULT '', ldl_c5_b VARCHAR(200) DEFAULT '',
  ldl_c5_c VARCHAR(200) DEFAULT '', ldl_c5_d VARCHAR(200) DEFAULT '', ldl_c5_e VARCHAR(200) DEFAULT '', ldl_c5_f VARCHAR(200) DEFAULT '',
  ldl_c5_g VARCHAR(200) DEFAULT '', ldl_c5_h VARCHAR(200) DEFAULT '', ldl_c5_i VARCHAR(200) DEFAULT '', ldl_c5_j VARCHAR(200) DEFAULT '',
  ldl_c5_k VARCHAR(200) DEFAULT '', ldl_c5_l VARCHAR(200) DEFAULT '', ldl_c5_m VARCHAR(200) DEFAULT '', ldl_c5_n VARCHAR(200) DEFAULT '',
  ldl_d1 VARCHAR(10) DEFAULT '', ldl_d2 VARCHAR(10) DEFAULT '', ldl_d3 VARCHAR(10) DEFAULT '', ldl_d4 VARCHAR(10) DEFAULT '',
  ldl_d5 VARCHAR(10) DEFAULT '', ldl_d6 VARCHAR(10) DEFAULT '', ldl_d7 VARCHAR(10) DEFAULT '', ldl_d8 VARCHAR(10) DEFAULT '',
  ldl_d9 VARCHAR(10) DEFAULT '', ldl_d10 VARCHAR(10) DEFAULT '', ldl_e1 VARCHAR(10) DEFAULT '', ldl_e2 VARCHAR(10) DEFAULT ''
);
CREATE TABLE IF NOT EXISTS it (it_auto INT AUTO_INCREMENT PRIMARY KEY);
ALTER TABLE it ADD COLUMN IF NOT EXISTS it_fymd VARCHAR(8);
CREATE TABLE IF NOT EXISTS gh (gh_saup VARCHAR(4));
ALTER TABLE gh ADD COLUMN IF NOT EXISTS gh_ymd VARCHAR(8);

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
