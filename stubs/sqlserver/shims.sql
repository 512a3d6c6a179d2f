-- Stands in for the SQL Server (T-SQL) built-ins that the program's SQL uses, on PostgreSQL 15.
-- stubs/sqlserver/start.sh loads this file into the new database before src/db/*.sql.
-- Not shimmable (the SQL must differ): TOP n, [brackets], CONVERT(type, x), nvarchar(n)/bit in DDL.

-- COLLATE Japanese_90_BIN2 (mdSearchString): binary order, as the "C" collation gives.
CREATE COLLATION IF NOT EXISTS japanese_90_bin2 FROM "C";

-- LEN(x): length without trailing blanks.
CREATE OR REPLACE FUNCTION len(text) RETURNS integer LANGUAGE sql IMMUTABLE
  AS $$ SELECT length(rtrim($1)) $$;

-- ISNULL(x, y)
CREATE OR REPLACE FUNCTION isnull(anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE
  AS $$ SELECT coalesce($1, $2) $$;

-- GETDATE(): local date and time.
CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp LANGUAGE sql STABLE
  AS $$ SELECT localtimestamp $$;

-- 'a' + 'b': string concatenation (NULL if either side is NULL, as in T-SQL).
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);

-- number LIKE '%12%': T-SQL compares the number's text.
CREATE OR REPLACE FUNCTION int_like(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE
  AS $$ SELECT $1::text LIKE $2 $$;
CREATE OPERATOR ~~ (LEFTARG = integer, RIGHTARG = text, FUNCTION = int_like);
CREATE OR REPLACE FUNCTION numeric_like(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE
  AS $$ SELECT $1::text LIKE $2 $$;
CREATE OPERATOR ~~ (LEFTARG = numeric, RIGHTARG = text, FUNCTION = numeric_like);

-- OBJECT_ID('table') and sys.columns (object_id, name, column_id): the schema probes of mdBugFix.
-- Names compare case-insensitively, as under SQL Server's usual collation.
CREATE EXTENSION IF NOT EXISTS citext;

CREATE OR REPLACE FUNCTION object_id(text) RETURNS bigint LANGUAGE sql STABLE
  AS $$ SELECT to_regclass($1)::oid::bigint $$;

CREATE SCHEMA IF NOT EXISTS sys;
CREATE OR REPLACE VIEW sys.columns AS
  SELECT a.attrelid::bigint AS object_id, a.attname::citext AS name, a.attnum::integer AS column_id
  FROM pg_catalog.pg_attribute a
  JOIN pg_catalog.pg_class c ON c.oid = a.attrelid
  WHERE c.relnamespace = 'public'::regnamespace AND c.relkind IN ('r', 'v') AND a.attnum > 0 AND NOT a.attisdropped;

-- SQL Server keeps column names as written (lMoskmID); PostgreSQL folds unquoted names to lower case.
-- start.sh fills this table with the spellings written in src/db/*.sql (one per column name),
-- and clsDataTable gives its DataColumns those names again.
CREATE TABLE sys_column_names (sname varchar(128) PRIMARY KEY);
