' Stand-in for ESH.Data (SQL Server access): the SQL Server built-ins the program's SQL uses, made once in each schema.
Namespace ESH.Data
    Partial Class Databank
        ''' <summary>
        ''' Among these, object_id takes a second argument but ignores it and looks up any table,
        ''' view or routine of the schema by the last part of its name, unlike SQL Server, whose
        ''' OBJECT_ID gives NULL when the object's type differs from that argument. The sysobjects
        ''' view gives only the xtypes U, V, P and FN, so a table-valued function shows as FN, where
        ''' SQL Server gives TF or IF.
        ''' </summary>
        Friend Const Helpers As String = "
CREATE FUNCTION {S}.getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp(3)::timestamp';
CREATE FUNCTION {S}.len(text) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT length(rtrim($1))';
CREATE FUNCTION {S}.len(bigint) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT length($1::text)';
CREATE FUNCTION {S}.left(bigint, int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT left($1::text, $2)';
CREATE FUNCTION {S}.right(bigint, int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT right($1::text, $2)';
CREATE FUNCTION {S}.ltrim(bigint) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1::text';
CREATE FUNCTION {S}.rtrim(bigint) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1::text';
CREATE FUNCTION {S}.charindex(text, text) RETURNS int LANGUAGE sql IMMUTABLE AS 'SELECT strpos($2, $1)';
CREATE FUNCTION {S}.replicate(text, int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT repeat($1, $2)';
CREATE FUNCTION {S}.space(int) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT repeat('' '', $1)';
CREATE FUNCTION {S}.str_plus(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1 || $2';
CREATE OPERATOR {S}.+ (LEFTARG = text, RIGHTARG = text, FUNCTION = {S}.str_plus);
DO $$ BEGIN CREATE CAST (varchar AS integer) WITH INOUT AS ASSIGNMENT; EXCEPTION WHEN duplicate_object THEN NULL; END $$;
CREATE FUNCTION {S}.str_num(text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT CASE WHEN btrim($1) = '''' THEN ''0'' ELSE $1 END';
CREATE FUNCTION {S}.str_num(anyelement) RETURNS anyelement LANGUAGE sql IMMUTABLE AS 'SELECT $1';
DO $$ DECLARE o text[] := ARRAY['=', '<>', '<', '>', '<=', '>=']; BEGIN
  FOR i IN 1 .. 6 LOOP -- a string compared with a number is read as a number, as SQL Server does
    EXECUTE format('CREATE FUNCTION {S}.%I(text, numeric) RETURNS boolean LANGUAGE sql IMMUTABLE AS %L', 'tn_' || i, 'SELECT {S}.str_num($1)::numeric ' || o[i] || ' $2');
    EXECUTE format('CREATE FUNCTION {S}.%I(numeric, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS %L', 'nt_' || i, 'SELECT $1 ' || o[i] || ' {S}.str_num($2)::numeric');
    EXECUTE format('CREATE OPERATOR {S}.%s (LEFTARG = text, RIGHTARG = numeric, FUNCTION = {S}.%I)', o[i], 'tn_' || i);
    EXECUTE format('CREATE OPERATOR {S}.%s (LEFTARG = numeric, RIGHTARG = text, FUNCTION = {S}.%I)', o[i], 'nt_' || i);
  END LOOP;
END $$;
CREATE VIEW {S}.sysobjects AS
  SELECT c.oid::int AS id, c.relname::varchar AS name, (CASE c.relkind WHEN 'v' THEN 'V ' ELSE 'U ' END)::char(2) AS xtype
    FROM pg_class c WHERE c.relnamespace = '{s}'::regnamespace AND c.relkind IN ('r', 'v', 'p')
  UNION ALL
  SELECT p.oid::int, p.proname::varchar, (CASE p.prokind WHEN 'p' THEN 'P ' ELSE 'FN' END)::char(2)
    FROM pg_proc p WHERE p.pronamespace = '{s}'::regnamespace;
CREATE FUNCTION {S}.object_id(text, text DEFAULT NULL) RETURNS int LANGUAGE sql STABLE AS
  'SELECT id FROM {S}.sysobjects WHERE name = lower(regexp_replace(replace(replace($1, ''['', ''''), '']'', ''''), ''^.*\.'', '''')) LIMIT 1';
CREATE PROCEDURE {S}.del_filde(text) LANGUAGE plpgsql AS $$
DECLARE r record; nm text := lower(trim(both '#' from regexp_replace(replace(replace($1, '[', ''), ']', ''), '^.*\.', '')));
BEGIN
  FOR r IN SELECT c.relkind, n.nspname FROM pg_class c JOIN pg_namespace n ON n.oid = c.relnamespace
      WHERE c.relname = nm AND c.relkind IN ('r', 'v') AND (n.nspname = current_schema() OR n.oid = pg_my_temp_schema()) LOOP
    EXECUTE format(CASE r.relkind WHEN 'v' THEN 'DROP VIEW %I.%I CASCADE' ELSE 'DROP TABLE %I.%I CASCADE' END, r.nspname, nm);
  END LOOP;
  FOR r IN SELECT p.oid::regprocedure::text AS sig, p.prokind FROM pg_proc p WHERE p.proname = nm AND p.pronamespace = current_schema()::regnamespace LOOP
    EXECUTE CASE r.prokind WHEN 'p' THEN 'DROP PROCEDURE ' ELSE 'DROP FUNCTION ' END || r.sig || ' CASCADE';
  END LOOP;
END $$;
CREATE PROCEDURE {S}.sp_rename(text, text, text DEFAULT NULL) LANGUAGE plpgsql AS $$
DECLARE p text[] := string_to_array(lower(regexp_replace(replace(replace($1, '[', ''), ']', ''), '^dbo\.', '')), '.');
BEGIN
  IF upper(coalesce($3, '')) = 'COLUMN' THEN
    EXECUTE format('ALTER TABLE %I RENAME COLUMN %I TO %I', p[1], p[2], lower($2));
  ELSE
    EXECUTE format('ALTER TABLE %I RENAME TO %I', p[1], lower($2));
  END IF;
END $$;
CREATE PROCEDURE {S}.alter_with_views(text, text) LANGUAGE plpgsql AS $$
DECLARE names text[] := '{}'; defs text[] := '{}'; r record; i int;
BEGIN
  FOR r IN WITH RECURSIVE v(oid, lvl) AS (
      SELECT DISTINCT rw.ev_class, 1 FROM pg_depend d JOIN pg_rewrite rw ON rw.oid = d.objid
        WHERE d.refobjid = $1::regclass AND rw.ev_class <> $1::regclass
      UNION
      SELECT DISTINCT rw.ev_class, v.lvl + 1 FROM v JOIN pg_depend d ON d.refobjid = v.oid JOIN pg_rewrite rw ON rw.oid = d.objid
        WHERE rw.ev_class <> v.oid)
    SELECT c.relname, max(v.lvl) AS lvl, pg_get_viewdef(c.oid) AS def FROM v JOIN pg_class c ON c.oid = v.oid
      GROUP BY c.oid, c.relname ORDER BY 2 DESC LOOP
    names := names || r.relname::text; defs := defs || r.def;
  END LOOP;
  FOR i IN 1 .. coalesce(array_length(names, 1), 0) LOOP EXECUTE format('DROP VIEW IF EXISTS %I CASCADE', names[i]); END LOOP;
  EXECUTE $2;
  FOR i IN REVERSE coalesce(array_length(names, 1), 0) .. 1 LOOP
    BEGIN
      EXECUTE format('CREATE VIEW %I AS %s', names[i], defs[i]);
    EXCEPTION WHEN others THEN NULL;
    END;
  END LOOP;
END $$;
"
    End Class
End Namespace
