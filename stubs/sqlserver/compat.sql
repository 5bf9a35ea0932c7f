-- Part of SQL Server's stand-in (see start.sh): what the program's own T-SQL needs of PostgreSQL,
-- run as superuser on each database, any number of times. MelvaLor.sql declares its text columns
-- citext (SQL Server compares text case-insensitively) and its bit columns boolean.
CREATE EXTENSION IF NOT EXISTS citext;

-- GETDATE(): the server's clock, as SQL Server gives it.
CREATE OR REPLACE FUNCTION getdate() RETURNS timestamp(3) LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)';

-- + joins text, as in T-SQL.
DO $$BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '+' AND oprleft = 'text'::regtype AND oprright = 'text'::regtype) THEN
    CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);
  END IF;
END$$;

-- bit columns take and compare the integers the program writes (-1, 0, 1).
UPDATE pg_cast SET castcontext = 'a' WHERE castsource = 'int4'::regtype AND casttarget = 'bool'::regtype;
CREATE OR REPLACE FUNCTION bool_eq_int(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)';
CREATE OR REPLACE FUNCTION bool_ne_int(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)';
DO $$BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_operator WHERE oprname = '=' AND oprleft = 'boolean'::regtype AND oprright = 'integer'::regtype) THEN
    CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = bool_eq_int);
    CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = bool_ne_int);
  END IF;
END$$;

-- The catalogues the program reads: sysobjects (user tables), master..sysdatabases, and the
-- TABLES list that it reads for the MySQL option.
CREATE OR REPLACE VIEW sysobjects AS
  SELECT c.relname::citext AS name, 'U'::citext AS xtype, 'U'::citext AS type
  FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
  WHERE c.relkind = 'r' AND n.nspname = 'public';
CREATE SCHEMA IF NOT EXISTS master;
CREATE OR REPLACE VIEW master.sysdatabases AS SELECT datname::citext AS name FROM pg_database WHERE NOT datistemplate;
CREATE OR REPLACE VIEW tables AS
  SELECT name AS table_name, current_database()::citext AS table_schema FROM sysobjects;
GRANT USAGE ON SCHEMA master TO PUBLIC;
GRANT SELECT ON sysobjects, master.sysdatabases, tables TO PUBLIC;

-- SQL Server's maintenance commands, as the program's ODBC route hands them on (PeldaLin's OdbcSql turns
-- EXEC name args into CALL name(args), DBCC ... into CALL dbcc('...') and RECONFIGURE into CALL reconfigure()).
-- DBCC DBREINDEX (table) rebuilds the table's indexes; DBCC CHECKDB checks every user table (amcheck).
CREATE EXTENSION IF NOT EXISTS amcheck;
CREATE OR REPLACE PROCEDURE dbcc(command text) LANGUAGE plpgsql SECURITY DEFINER SET search_path = public AS $$
DECLARE t regclass;
BEGIN
  IF command ~* '^DBREINDEX' THEN
    EXECUTE format('REINDEX TABLE %I', substring(command from '[("'' ]+([^"'')]+)'));
  ELSIF command ~* '^CHECKDB' THEN
    FOR t IN SELECT c.oid FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace WHERE c.relkind = 'r' AND n.nspname = 'public' LOOP
      IF EXISTS (SELECT 1 FROM verify_heapam(t)) THEN RAISE EXCEPTION 'DBCC CHECKDB: table % is damaged', t; END IF;
      RAISE LOG 'DBCC CHECKDB: table % checked', t;
    END LOOP;
  ELSE
    RAISE EXCEPTION 'DBCC %: not carried out by SQL Server''s stand-in', command;
  END IF;
END$$;
-- sp_msForEachTable runs its (DBCC) command for each user table, ? standing for the table's name.
CREATE OR REPLACE PROCEDURE sp_msforeachtable(command1 text) LANGUAGE plpgsql AS $$
DECLARE t text;
BEGIN
  FOR t IN SELECT name FROM sysobjects LOOP
    CALL dbcc(regexp_replace(replace(command1, '?', t), '^\s*DBCC\s+', '', 'i'));
  END LOOP;
END$$;
-- sp_configure keeps an option's value on the server for every database and login, as the setting
-- sqlserver.<option> (e.g. SHOW sqlserver.max_server_memory_mb); RECONFIGURE reloads the server's configuration.
CREATE OR REPLACE PROCEDURE sp_configure(configname text, configvalue integer) LANGUAGE plpgsql SECURITY DEFINER SET search_path = pg_catalog AS $$
BEGIN
  EXECUTE format('ALTER ROLE ALL SET sqlserver.%I = %L', trim(both '_' from regexp_replace(lower(configname), '\W+', '_', 'g')), configvalue);
END$$;
CREATE OR REPLACE PROCEDURE reconfigure() LANGUAGE sql SECURITY DEFINER AS 'SELECT pg_reload_conf()';
