-- Execute Query (FrmExecuteQry): runs the statement typed (insert, update, delete, create, drop, alter); answers the rows it touched.
select ELMEVEX_ExecuteNonQuery(@Query)
