-- Units for the UOM master print (report UOMMasterPrint): @STRCOND narrows them (" and UOM_ID = <id>", or "" for all).
select UOM_ID, UOM_CODE, UOM_DESCRIPTION, CREATED_BY, CREATED_DATE, MODIFY_BY, MODIFY_DATE
from ELMEVEX_UOM_MST where 1=1 {@STRCOND} order by UOM_CODE
