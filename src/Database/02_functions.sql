-- The T-SQL functions and operators the program's SQL uses, in PostgreSQL.

-- GETDATE(): the time of the statement.
CREATE FUNCTION getdate() RETURNS timestamp LANGUAGE sql STABLE
AS $$ SELECT statement_timestamp()::timestamp $$;

-- DATEPART(part, d) as T-SQL gives it with DATEFIRST 7: weeks start on Sunday and week 1 holds
-- 1 January; weekday 1 is Sunday. (A date argument is cast to timestamp.)
CREATE FUNCTION datepart(part text, d timestamp) RETURNS int LANGUAGE sql IMMUTABLE
AS $$
    SELECT CASE lower(part)
        WHEN 'year'      THEN extract(year FROM d)
        WHEN 'yy'        THEN extract(year FROM d)
        WHEN 'yyyy'      THEN extract(year FROM d)
        WHEN 'quarter'   THEN extract(quarter FROM d)
        WHEN 'month'     THEN extract(month FROM d)
        WHEN 'mm'        THEN extract(month FROM d)
        WHEN 'dayofyear' THEN extract(doy FROM d)
        WHEN 'dy'        THEN extract(doy FROM d)
        WHEN 'day'       THEN extract(day FROM d)
        WHEN 'dd'        THEN extract(day FROM d)
        WHEN 'week'      THEN (extract(doy FROM d) + extract(dow FROM date_trunc('year', d)) - 1)::int / 7 + 1
        WHEN 'wk'        THEN (extract(doy FROM d) + extract(dow FROM date_trunc('year', d)) - 1)::int / 7 + 1
        WHEN 'ww'        THEN (extract(doy FROM d) + extract(dow FROM date_trunc('year', d)) - 1)::int / 7 + 1
        WHEN 'weekday'   THEN extract(dow FROM d) + 1
        WHEN 'dw'        THEN extract(dow FROM d) + 1
        WHEN 'hour'      THEN extract(hour FROM d)
        WHEN 'minute'    THEN extract(minute FROM d)
        WHEN 'second'    THEN floor(extract(second FROM d))
    END::int
$$;

-- text + text concatenates; as in T-SQL, NULL + text is NULL.
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = textcat);

-- datetime + n adds n days (date + n is PostgreSQL's own).
CREATE FUNCTION timestamp_plus_days(d timestamp, n int) RETURNS timestamp LANGUAGE sql IMMUTABLE STRICT
AS $$ SELECT d + n * interval '1 day' $$;
CREATE OPERATOR + (LEFTARG = timestamp, RIGHTARG = int, FUNCTION = timestamp_plus_days);

-- A bit column compared with 0 or 1 (ct_VslDeleted = 0).
CREATE FUNCTION bit_eq_int(b boolean, n int) RETURNS boolean LANGUAGE sql IMMUTABLE STRICT
AS $$ SELECT b = (n <> 0) $$;
CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = int, FUNCTION = bit_eq_int);

-- The user functions the program calls with their schema: SELECT ... FROM [dbo].[udf_...](...).
CREATE SCHEMA dbo;

-- Every date from startdate to enddate, one row each.
CREATE FUNCTION dbo.udf_datehierarchy(startdate timestamp, enddate timestamp) RETURNS TABLE(datekey date)
LANGUAGE sql STABLE
AS $$ SELECT startdate::date + n FROM generate_series(0, enddate::date - startdate::date) AS n $$;

-- Every whole number from startnum to endnum, one row each.
CREATE FUNCTION dbo.udf_numberhierarchy(startnum int, endnum int) RETURNS TABLE(numkey int)
LANGUAGE sql IMMUTABLE
AS $$ SELECT generate_series(startnum, endnum) $$;
