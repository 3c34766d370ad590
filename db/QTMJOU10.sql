-- QTMJOU10.accdb: only compacted by QTMSYS10 (Reorganisation); no code reads a table from it.
-- The pragma writes the file header so that the database file exists.
PRAGMA user_version = 1;
