-- Stand-in for SQL Server (which can't run here) over PostgreSQL: the compatibility objects that let the
-- program's T-SQL, as SqlServerStandIn hands it on, run and return what SQL Server returns.
-- Loaded into the program's database as the superuser, before db/schema.sql (see db/create.sh).
-- What the provider itself rewrites per statement (TOP, CONVERT, identity batches, ...) is in SqlRewriter.vb.

CREATE EXTENSION IF NOT EXISTS citext;

-- Names below in public come before PostgreSQL's own (avg over integers); pg_catalog is still searched.
DO $$ BEGIN
  EXECUTE format('ALTER DATABASE %I SET search_path = public, pg_catalog', current_database());
END $$;
SET search_path = public, pg_catalog;

-- ISNULL(a, b): b when a is NULL, of a's type. A bit column with an integer default stays a bit.
-- One function per type (not a polymorphic one), so that a NULL parameter of unknown type takes b's type.
CREATE FUNCTION isnull(integer, integer) RETURNS integer LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE FUNCTION isnull(bigint, bigint) RETURNS bigint LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE FUNCTION isnull(numeric, numeric) RETURNS numeric LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE FUNCTION isnull(double precision, double precision) RETURNS double precision
  LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE FUNCTION isnull(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE FUNCTION isnull(timestamp, timestamp) RETURNS timestamp LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE FUNCTION isnull(boolean, boolean) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE FUNCTION isnull(boolean, integer) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2 <> 0)';
-- A date with a string default: '' is SQL Server's day zero, 1900-01-01.
CREATE FUNCTION isnull(timestamp, text) RETURNS timestamp
  LANGUAGE sql IMMUTABLE AS $$SELECT COALESCE($1, CASE WHEN trim($2) = '' THEN timestamp '1900-01-01' ELSE $2::timestamp END)$$;

-- GETDATE(): the server's local date and time.
CREATE FUNCTION getdate() RETURNS timestamp
  LANGUAGE sql STABLE AS 'SELECT LOCALTIMESTAMP(3)';

-- STR(x[, length]): x rounded to a whole number, right-aligned in length characters (10 by default);
-- a number that does not fit gives length asterisks.
CREATE FUNCTION str(double precision, integer DEFAULT 10) RETURNS varchar
  LANGUAGE sql IMMUTABLE STRICT AS $$
    SELECT CASE WHEN length(s) > $2 THEN repeat('*', $2) ELSE lpad(s, $2) END
    FROM (SELECT round($1::numeric)::text AS s) v
  $$;

-- ROUND(float, n) stays a float, as in SQL Server.
CREATE FUNCTION round(double precision, integer) RETURNS double precision
  LANGUAGE sql IMMUTABLE STRICT AS 'SELECT round($1::numeric, $2)::double precision';

-- AVG over integers gives an integer, truncated toward zero, as in SQL Server.
CREATE FUNCTION avg_int4_final(bigint[]) RETURNS integer
  LANGUAGE sql IMMUTABLE STRICT AS 'SELECT CASE WHEN $1[1] = 0 THEN NULL ELSE trunc($1[2]::numeric / $1[1])::integer END';
CREATE AGGREGATE avg(integer) (
  SFUNC = int4_avg_accum, STYPE = bigint[], INITCOND = '{0,0}',
  FINALFUNC = avg_int4_final, COMBINEFUNC = int4_avg_combine, PARALLEL = SAFE);

-- '+' on strings concatenates; NULL on either side gives NULL.
CREATE FUNCTION text_plus_text(text, text) RETURNS text
  LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1 || $2';
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = text_plus_text);
-- Unary '+' on a string leaves it as it is ('a' + + 'b').
CREATE FUNCTION text_plus(text) RETURNS text LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1';
CREATE OPERATOR + (RIGHTARG = text, FUNCTION = text_plus);

-- A string compared with an integer is read as an integer, as SQL Server converts it.
CREATE FUNCTION text_eq_int(text, integer) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1::integer = $2';
CREATE FUNCTION text_ne_int(text, integer) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1::integer <> $2';
CREATE FUNCTION int_eq_text(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1 = $2::integer';
CREATE FUNCTION int_ne_text(integer, text) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1 <> $2::integer';
CREATE OPERATOR = (LEFTARG = text, RIGHTARG = integer, FUNCTION = text_eq_int, COMMUTATOR = =, NEGATOR = <>);
CREATE OPERATOR <> (LEFTARG = text, RIGHTARG = integer, FUNCTION = text_ne_int, COMMUTATOR = <>, NEGATOR = =);
CREATE OPERATOR = (LEFTARG = integer, RIGHTARG = text, FUNCTION = int_eq_text, COMMUTATOR = =, NEGATOR = <>);
CREATE OPERATOR <> (LEFTARG = integer, RIGHTARG = text, FUNCTION = int_ne_text, COMMUTATOR = <>, NEGATOR = =);

-- bit columns are boolean: 1/0 compare with them and are stored into them, and a bit is stored into an int.
UPDATE pg_cast SET castcontext = 'a'
 WHERE (castsource, casttarget) IN (('integer'::regtype, 'boolean'::regtype), ('boolean'::regtype, 'integer'::regtype));
CREATE FUNCTION bool_eq_int(boolean, integer) RETURNS boolean
  LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1 = ($2 <> 0)';
CREATE FUNCTION bool_ne_int(boolean, integer) RETURNS boolean
  LANGUAGE sql IMMUTABLE STRICT AS 'SELECT $1 <> ($2 <> 0)';
CREATE FUNCTION int_eq_bool(integer, boolean) RETURNS boolean
  LANGUAGE sql IMMUTABLE STRICT AS 'SELECT ($1 <> 0) = $2';
CREATE FUNCTION int_ne_bool(integer, boolean) RETURNS boolean
  LANGUAGE sql IMMUTABLE STRICT AS 'SELECT ($1 <> 0) <> $2';
CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = bool_eq_int, COMMUTATOR = =, NEGATOR = <>);
CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = bool_ne_int, COMMUTATOR = <>, NEGATOR = =);
CREATE OPERATOR = (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = int_eq_bool, COMMUTATOR = =, NEGATOR = <>);
CREATE OPERATOR <> (LEFTARG = integer, RIGHTARG = boolean, FUNCTION = int_ne_bool, COMMUTATOR = <>, NEGATOR = =);

-- The SQL Server catalogs the cascade delete reads (DaoEstudio): the program's tables and constraints, their
-- columns and the foreign keys between them. Names compare case-insensitively, as under SQL Server.
CREATE VIEW sysobjects AS
  SELECT c.oid::integer AS id, c.relname::citext AS name,
         (CASE c.relkind WHEN 'v' THEN 'V' ELSE 'U' END)::varchar(2) AS xtype, 0 AS parent_obj
    FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
   WHERE n.nspname = 'public' AND c.relkind IN ('r', 'p', 'v')
  UNION ALL
  SELECT co.oid::integer, co.conname::citext,
         (CASE co.contype WHEN 'f' THEN 'F' WHEN 'p' THEN 'PK' WHEN 'u' THEN 'UQ' ELSE 'C' END)::varchar(2),
         co.conrelid::integer
    FROM pg_constraint co JOIN pg_namespace n ON n.oid = co.connamespace
   WHERE n.nspname = 'public' AND co.conrelid <> 0;

CREATE VIEW syscolumns AS
  SELECT a.attrelid::integer AS id, a.attname::citext AS name, a.attnum AS colid, a.attnum AS colorder
    FROM pg_attribute a JOIN pg_class c ON c.oid = a.attrelid JOIN pg_namespace n ON n.oid = c.relnamespace
   WHERE n.nspname = 'public' AND c.relkind IN ('r', 'p', 'v') AND a.attnum > 0 AND NOT a.attisdropped;

CREATE VIEW sysforeignkeys AS
  SELECT co.oid::integer AS constid, co.conrelid::integer AS fkeyid, k.fkey, co.confrelid::integer AS rkeyid,
         k.rkey, k.keyno::smallint AS keyno
    FROM pg_constraint co JOIN pg_namespace n ON n.oid = co.connamespace
         CROSS JOIN LATERAL unnest(co.conkey, co.confkey) WITH ORDINALITY AS k(fkey, rkey, keyno)
   WHERE n.nspname = 'public' AND co.contype = 'f';

GRANT SELECT ON sysobjects, syscolumns, sysforeignkeys TO PUBLIC;
