-- Stand-in only: the Oracle functions that the form's SQL uses, on PostgreSQL.
CREATE OR REPLACE FUNCTION nvl(anycompatible, anycompatible) RETURNS anycompatible
    LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE OR REPLACE FUNCTION to_char(numeric) RETURNS text
    LANGUAGE sql IMMUTABLE AS 'SELECT trim_scale($1)::text';
