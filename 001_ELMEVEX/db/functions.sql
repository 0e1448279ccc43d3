-- T-SQL functions and operators the client's SQL uses, defined once in PostgreSQL so that the
-- host's shim can pass the calls through. Loaded on every setup.sh run (create or replace).
--   isnull(a, b)                 result of a's type; '' for a number gives 0, for a date 1900-01-01
--   getdate()                    current local date and time
--   len(s)                       length without trailing spaces
--   left/right/ltrim/rtrim(s)    citext in, citext out (so results still compare without case)
--   year/month/day(d)            integer parts of a date
--   datediff('day', a, b)        the unit as a quoted word: year, month, week, day, hour, minute, second
--   round(float, n)              as for numeric
--   convert_varchar(x, style, len)   convert(varchar(len), x, style); styles 0, 23, 100-106, 108, 110-112, 120, 121
--   convert_datetime(s, style)   convert(datetime, s, style); styles 101, 103, 105, 112, else as PostgreSQL reads it
--   a + b, + a                   string concatenation (NULL if either is NULL) and unary plus on text

create or replace function isnull(citext, citext) returns citext language sql immutable as 'select coalesce($1, $2)';
create or replace function isnull(text, text) returns text language sql immutable as 'select coalesce($1, $2)';
create or replace function isnull(citext, numeric) returns citext language sql immutable as 'select coalesce($1, $2::text::citext)';
create or replace function isnull(text, numeric) returns text language sql immutable as 'select coalesce($1, $2::text)';
create or replace function isnull(integer, integer) returns integer language sql immutable as 'select coalesce($1, $2)';
create or replace function isnull(bigint, bigint) returns bigint language sql immutable as 'select coalesce($1, $2)';
create or replace function isnull(numeric, numeric) returns numeric language sql immutable as 'select coalesce($1, $2)';
create or replace function isnull(double precision, double precision) returns double precision language sql immutable as 'select coalesce($1, $2)';
create or replace function isnull(boolean, boolean) returns boolean language sql immutable as 'select coalesce($1, $2)';
create or replace function isnull(timestamp, timestamp) returns timestamp language sql immutable as 'select coalesce($1, $2)';
create or replace function isnull(integer, text) returns integer language sql immutable as $$select coalesce($1, coalesce(nullif(trim($2), ''), '0')::integer)$$;
create or replace function isnull(bigint, text) returns bigint language sql immutable as $$select coalesce($1, coalesce(nullif(trim($2), ''), '0')::bigint)$$;
create or replace function isnull(numeric, text) returns numeric language sql immutable as $$select coalesce($1, coalesce(nullif(trim($2), ''), '0')::numeric)$$;
create or replace function isnull(timestamp, text) returns timestamp language sql immutable as $$select coalesce($1, coalesce(nullif(trim($2), ''), '19000101')::timestamp)$$;

create or replace function getdate() returns timestamp language sql stable as 'select localtimestamp';

create or replace function len(text) returns integer language sql immutable strict as $$select length(rtrim($1, ' '))$$;
create or replace function left(citext, integer) returns citext language sql immutable strict as 'select left($1::text, $2)::citext';
create or replace function right(citext, integer) returns citext language sql immutable strict as 'select right($1::text, $2)::citext';
create or replace function ltrim(citext) returns citext language sql immutable strict as $$select ltrim($1::text, ' ')::citext$$;
create or replace function rtrim(citext) returns citext language sql immutable strict as $$select rtrim($1::text, ' ')::citext$$;

create or replace function year(timestamp) returns integer language sql immutable strict as 'select extract(year from $1)::integer';
create or replace function month(timestamp) returns integer language sql immutable strict as 'select extract(month from $1)::integer';
create or replace function day(timestamp) returns integer language sql immutable strict as 'select extract(day from $1)::integer';

-- Counts the unit boundaries crossed from $2 to $3, as SQL Server does (weeks start on Sunday).
create or replace function datediff(text, timestamp, timestamp) returns bigint language sql immutable strict as $$
select (case u
    when 'year' then extract(year from $3) - extract(year from $2)
    when 'month' then (extract(year from $3) - extract(year from $2)) * 12 + extract(month from $3) - extract(month from $2)
    when 'week' then floor(($3::date - date '1900-01-07') / 7.0) - floor(($2::date - date '1900-01-07') / 7.0)
    when 'hour' then floor(extract(epoch from $3) / 3600) - floor(extract(epoch from $2) / 3600)
    when 'minute' then floor(extract(epoch from $3) / 60) - floor(extract(epoch from $2) / 60)
    when 'second' then floor(extract(epoch from $3)) - floor(extract(epoch from $2))
    else $3::date - $2::date end)::bigint
from (select case lower($1) when 'yy' then 'year' when 'yyyy' then 'year' when 'mm' then 'month' when 'm' then 'month'
    when 'wk' then 'week' when 'ww' then 'week' when 'hh' then 'hour' when 'mi' then 'minute' when 'n' then 'minute'
    when 'ss' then 'second' when 's' then 'second' else lower($1) end as u) as x$$;

create or replace function round(double precision, integer) returns double precision language sql immutable strict as 'select round($1::numeric, $2)::double precision';

-- convert(varchar(len), x, style): the date styles the client uses (103 dd/mm/yyyy, 112 yyyymmdd)
-- and their common neighbours; len cuts the text as varchar(len) does (30 when the type has none).
create or replace function convert_varchar(timestamp, integer default 0, integer default 30) returns citext language sql immutable as $$
select left(to_char($1, case coalesce($2, 0)
    when 101 then 'MM/DD/YYYY' when 102 then 'YYYY.MM.DD' when 103 then 'DD/MM/YYYY' when 104 then 'DD.MM.YYYY'
    when 105 then 'DD-MM-YYYY' when 106 then 'DD Mon YYYY' when 108 then 'HH24:MI:SS' when 110 then 'MM-DD-YYYY'
    when 111 then 'YYYY/MM/DD' when 112 then 'YYYYMMDD' when 120 then 'YYYY-MM-DD HH24:MI:SS'
    when 121 then 'YYYY-MM-DD HH24:MI:SS.MS' when 23 then 'YYYY-MM-DD'
    else 'Mon DD YYYY FMHH12:MIAM' end), coalesce($3, 30))::citext$$;
create or replace function convert_varchar(text, integer default 0, integer default 30) returns citext language sql immutable as 'select left($1, coalesce($3, 30))::citext';
create or replace function convert_varchar(numeric, integer default 0, integer default 30) returns citext language sql immutable as 'select left($1::text, coalesce($3, 30))::citext';
create or replace function convert_varchar(double precision, integer default 0, integer default 30) returns citext language sql immutable as 'select left($1::text, coalesce($3, 30))::citext';
create or replace function convert_varchar(bigint, integer default 0, integer default 30) returns citext language sql immutable as 'select left($1::text, coalesce($3, 30))::citext';
create or replace function convert_varchar(integer, integer default 0, integer default 30) returns citext language sql immutable as 'select left($1::text, coalesce($3, 30))::citext';
create or replace function convert_varchar(boolean, integer default 0, integer default 30) returns citext language sql immutable as $$select case when $1 then '1' else '0' end::citext$$;

-- convert(datetime, s, style); an empty string is 1900-01-01 as in SQL Server.
create or replace function convert_datetime(text, integer default 0) returns timestamp language sql immutable as $$
select case when trim($1) = '' then timestamp '1900-01-01'
    when $2 = 101 then to_timestamp(trim($1), 'MM/DD/YYYY')::timestamp
    when $2 = 103 then to_timestamp(trim($1), 'DD/MM/YYYY')::timestamp
    when $2 = 105 then to_timestamp(trim($1), 'DD-MM-YYYY')::timestamp
    when $2 = 112 then to_timestamp(trim($1), 'YYYYMMDD')::timestamp
    else trim($1)::timestamp end$$;
create or replace function convert_datetime(timestamp, integer default 0) returns timestamp language sql immutable as 'select $1';

-- String + string, and unary + on a string (the client writes "+ +BM.Address2").
create or replace function tsql_concat(text, text) returns text language sql immutable strict as 'select $1 || $2';
create or replace function tsql_concat(citext, citext) returns citext language sql immutable strict as 'select ($1::text || $2::text)::citext';
create or replace function tsql_plus(text) returns text language sql immutable as 'select $1';
create or replace function tsql_plus(citext) returns citext language sql immutable as 'select $1';
do $$
begin
    if not exists (select 1 from pg_operator where oprname = '+' and oprleft = 'text'::regtype and oprright = 'text'::regtype) then
        create operator + (leftarg = text, rightarg = text, function = tsql_concat);
    end if;
    if not exists (select 1 from pg_operator where oprname = '+' and oprleft = 'citext'::regtype and oprright = 'citext'::regtype) then
        create operator + (leftarg = citext, rightarg = citext, function = tsql_concat);
    end if;
    if not exists (select 1 from pg_operator where oprname = '+' and oprleft = 0 and oprright = 'text'::regtype) then
        create operator + (rightarg = text, function = tsql_plus);
    end if;
    if not exists (select 1 from pg_operator where oprname = '+' and oprleft = 0 and oprright = 'citext'::regtype) then
        create operator + (rightarg = citext, function = tsql_plus);
    end if;
end $$;

-- The helps filter their first column with LIKE '<typed>%' (modHelp.QueryValidator), as SQL Server compares a
-- number with text; the quotation help's first column is the number.
create or replace function tsql_like(bigint, text) returns boolean language sql immutable as 'select $1::text like $2';
do $$ begin
    if not exists (select 1 from pg_operator where oprname = '~~' and oprleft = 'bigint'::regtype and oprright = 'text'::regtype) then
        create operator ~~ (leftarg = bigint, rightarg = text, function = tsql_like);
    end if;
end $$;

-- A number text compared with a number as SQL Server compares it, the text converted to a number
-- (convert(varchar(10),month(PurDate),112) between 1 and 3 / = 3, FormPurchaseRegisterMonthWise): for db/functions.sql.
create or replace function tsql_num_ge(citext, integer) returns boolean language sql immutable strict as 'select $1::text::numeric >= $2';
create or replace function tsql_num_le(citext, integer) returns boolean language sql immutable strict as 'select $1::text::numeric <= $2';
create or replace function tsql_num_eq(citext, integer) returns boolean language sql immutable strict as 'select $1::text::numeric = $2';
do $$ begin
    if not exists (select 1 from pg_operator where oprname = '>=' and oprleft = 'citext'::regtype and oprright = 'integer'::regtype) then
        create operator >= (leftarg = citext, rightarg = integer, function = tsql_num_ge);
        create operator <= (leftarg = citext, rightarg = integer, function = tsql_num_le);
        create operator = (leftarg = citext, rightarg = integer, function = tsql_num_eq);
    end if;
end $$;
-- isnull(bm.STATECODE,0) <> 0 (FormUdateBEwayBillDetails' e-way helps): '' counts as 0.
create or replace function tsql_num_ne(citext, integer) returns boolean language sql immutable strict as
    $$select coalesce(nullif(trim($1::text), ''), '0')::numeric <> $2$$;
do $$ begin
    if not exists (select 1 from pg_operator where oprname = '<>' and oprleft = 'citext'::regtype and oprright = 'integer'::regtype) then
        create operator <> (leftarg = citext, rightarg = integer, function = tsql_num_ne);
    end if;
end $$;
