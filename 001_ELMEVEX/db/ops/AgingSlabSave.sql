-- A new set of slabs for a type that already has slabs is refused (Edit removes the old set first by AgeingSlabDelete).
select 'Error 50001: Slabs Already Exist' where exists (select 1 from ELMEVEX_AgeingSlab_MST
    where Slab_Type = @Slab_Type and Company_Id = @Company_Id and Slab_No = @Slab_No and Slab_Id <> @Slab_Id)
