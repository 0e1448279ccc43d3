-- TemplateSave (FormTemplateMaster.Save): a new or edited template may not take the name of another template of
-- the same company (the help lists a company's templates). The answer must not start with a number: the form takes
-- a numeric answer (Val <> 0) as the saved id, and shows any answer holding 50001 as "Same Description Already Exists".
select 'Error 50001: Same Description Already Exists'
 where lower(@OpType) in ('new', 'edit')
   and exists (select 1 from TblTemplateMst where TemplateName = @TemplateName and CompanyId = @CompanyId and TemplateId <> @TemplateId)
