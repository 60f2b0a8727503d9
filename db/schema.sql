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

-- shared code (modDataSeek, modEMRWardRecord, stand-ins) -------------------------------------------------------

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
