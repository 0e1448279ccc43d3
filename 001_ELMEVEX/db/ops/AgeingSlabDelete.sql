-- Removes the ageing slabs of one type (slabType) for a company (gblcomp); answers "".
delete from ELMEVEX_AgeingSlab_MST where Slab_Type = @slabType and Company_Id = @gblcomp
