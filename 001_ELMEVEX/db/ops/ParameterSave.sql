-- ParameterSave hook (FormParameter.Save): the screen sends the whole row of a company and branch, so the one stored
-- before is dropped. The logo and bank images sent beside it (Photo, bankimg) are not kept.
delete from ELMEVEX_PARAMETERS_MST where Company_Id = @Company_Id::bigint and Branch_ID = @Branch_ID::bigint
