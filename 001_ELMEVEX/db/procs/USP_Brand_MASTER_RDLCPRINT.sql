-- Brands for the brand master print (report Brandmaster): @STRCOND narrows them (" and Brand_Id = <id>", or "" for all).
select Brand_Id, Brand, Active from ELMEVEX_Brand_MST where 1=1 {@STRCOND} order by Brand
