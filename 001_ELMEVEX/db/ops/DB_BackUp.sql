-- DB_BackUp (Utilities > Backup Database): a plain SQL dump of the stand-in's database, written by pg_dump as the
-- server's user into its temporary folder; the answer, shown in a message, names the file.
do $$
declare f text := '/tmp/' || current_database() || '_backup_' || to_char(clock_timestamp(), 'YYYYMMDD_HH24MISS') || '.sql';
begin
    execute format('copy (select 1) to program %L', 'pg_dump -d ' || current_database() || ' -f ' || f);
    perform set_config('elmevex.backup_file', f, false);
end $$;
select 'Database backup saved to ' || current_setting('elmevex.backup_file') as Result;
