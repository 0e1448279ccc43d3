-- Get_Con_Uname_Pwd: the service's own database as a connection string, which the Crystal prints log their tables
-- on to (FormProformaInvoice, FormQuotation ...); no password is handed out.
select 'Data Source=' || coalesce(host(inet_server_addr()), 'localhost') || ';Initial Catalog=' || current_database()
       || ';User ID=' || current_user || ';Password=""'
