-- The MariaDB tables (and only the columns) that the built jobs read and write.
-- Each part appends its own block.

-- common: vaccination dose numbers (YbRepository)
CREATE TABLE yb (
  yb_chart VARCHAR(20),
  yb_ymd VARCHAR(8),
  yb_mcode VARCHAR(20),
  yb_chasu VARCHAR(10)
);
