-- BranchWiswOpeningBalanceSave (OpeningBalanceBranchWise.Save): a product has one opening stock row per company,
-- branch and warehouse; a new or edited row may not repeat another's product there.
select 'Error 50001: Opening Stock Already Exists For This Product'
 where lower(@OpType::text) in ('new', 'edit')
   and exists (select 1 from ELMEVEX_Branch_Wise_Opening_Balance
                where OpeningBal_Id <> coalesce(nullif(@OpeningBal_Id::text, ''), '0')::bigint
                  and Company_id = @Company_id::bigint and Branch_id = @Branch_id::bigint
                  and WareHouseId = @WareHouseId::bigint and Product_Details_Id = @Product_Details_Id::bigint)
