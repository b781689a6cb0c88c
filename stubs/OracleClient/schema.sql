-- Schema of the stand-in Oracle server (stubs/start-db.sh loads it into database ORCL): the catalog
-- views and the Oracle functions that Query Plan's SQL reads, as plain PostgreSQL tables, views and
-- functions. No cursor rows ship; whoever tries the program inserts them.

-- Oracle's meaning comes first: this path lets the operators below win over pg_catalog's.
ALTER DATABASE "ORCL" SET search_path = public, pg_catalog;

CREATE TABLE v$sql (
    sql_text varchar(1000), runtime_mem numeric, sorts numeric, fetches numeric, executions numeric,
    parse_calls numeric, disk_reads numeric, buffer_gets numeric, rows_processed numeric,
    optimizer_cost numeric, optimizer_mode varchar(10), parsing_user_id numeric, address bytea,
    hash_value numeric, child_number numeric, module varchar(64), action varchar(64),
    cpu_time numeric, elapsed_time numeric, first_load_time varchar(19)  -- YYYY-MM-DD/HH24:MI:SS
);
CREATE TABLE v$sqltext (address bytea, hash_value numeric, piece numeric, sql_text varchar(64));
CREATE TABLE v$sql_plan (
    address bytea, hash_value numeric, child_number numeric, id numeric, parent_id numeric,
    operation varchar(30), options varchar(30), object_owner varchar(30), object_name varchar(30),
    optimizer varchar(20), position numeric, cost numeric, cardinality numeric, bytes numeric,
    search_columns numeric, temp_space numeric, cpu_cost numeric, io_cost numeric,
    access_predicates varchar(4000), filter_predicates varchar(4000)
);
CREATE TABLE v$sql_plan_statistics_all (
    address bytea, hash_value numeric, child_number numeric, id numeric, output_rows numeric,
    cr_buffer_gets numeric, disk_reads numeric, elapsed_time numeric, last_execution varchar(10)
);
CREATE TABLE dba_tables (owner varchar(30), table_name varchar(30), num_rows numeric, last_analyzed timestamp(0));
CREATE TABLE dba_indexes (owner varchar(30), index_name varchar(30), num_rows numeric, last_analyzed timestamp(0));

CREATE VIEW dual AS SELECT 'X'::varchar(1) AS dummy;
CREATE VIEW global_name AS SELECT current_database()::text AS global_name;
CREATE VIEW v$instance AS SELECT split_part(current_setting('server_version'), ' ', 1) AS version;
CREATE VIEW all_users AS SELECT oid::bigint AS user_id, upper(rolname) AS username FROM pg_roles;
GRANT SELECT ON dual, global_name, v$instance, all_users TO PUBLIC;

CREATE FUNCTION decode(anycompatible, anycompatible, anycompatible, anycompatible) RETURNS anycompatible
    LANGUAGE sql IMMUTABLE AS 'SELECT CASE WHEN $1 IS NOT DISTINCT FROM $2 THEN $3 ELSE $4 END';
CREATE FUNCTION rawtohex(bytea) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT upper(encode($1, ''hex''))';
CREATE FUNCTION hextoraw(text) RETURNS bytea LANGUAGE sql IMMUTABLE AS 'SELECT pg_catalog.decode($1, ''hex'')';
CREATE FUNCTION to_number(text) RETURNS numeric LANGUAGE sql IMMUTABLE AS 'SELECT $1::numeric';
CREATE FUNCTION to_char(numeric) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1::text';

-- Oracle's date arithmetic (a number of days) and division (never truncated).
CREATE FUNCTION date_minus_days(timestamp, numeric) RETURNS timestamp
    LANGUAGE sql IMMUTABLE AS 'SELECT $1 - $2 * interval ''1 day''';
CREATE OPERATOR - (LEFTARG = timestamp, RIGHTARG = numeric, FUNCTION = date_minus_days);
CREATE FUNCTION int_divide(integer, integer) RETURNS numeric
    LANGUAGE sql IMMUTABLE AS 'SELECT $1::numeric / $2';
CREATE OPERATOR / (LEFTARG = integer, RIGHTARG = integer, FUNCTION = int_divide);

-- The login for trying the program; a role without these grants sees "Views Missing".
DO $$ BEGIN
    IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'queryplan') THEN
        CREATE ROLE queryplan LOGIN PASSWORD 'queryplan';
    END IF;
END $$;
GRANT SELECT ON v$sql, v$sqltext, v$sql_plan, v$sql_plan_statistics_all, dba_tables, dba_indexes TO queryplan;
