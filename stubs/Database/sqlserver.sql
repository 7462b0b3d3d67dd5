-- Stand-in for the host's SQL Server: what PostgreSQL is taught so that the plug-in's T-SQL runs
-- as it does there. Text columns are citext (case-insensitive = and LIKE), bit columns boolean.
CREATE EXTENSION IF NOT EXISTS citext;

-- LEN: the length without trailing blanks.
CREATE FUNCTION len(text) RETURNS integer AS $$ SELECT length(rtrim($1)) $$ LANGUAGE sql IMMUTABLE;

-- + joins text.
CREATE OPERATOR + (leftarg = text, rightarg = text, function = textcat);

-- A text value compared with an integer column is converted, as SQL Server converts varchar.
DROP CAST IF EXISTS (text AS integer);
CREATE CAST (text AS integer) WITH INOUT AS IMPLICIT;
