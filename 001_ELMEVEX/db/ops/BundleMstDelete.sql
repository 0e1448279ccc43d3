-- BundleMstDelete (FormBundleMst): the bundle and its products; answers the deleted bundle's id ("" if none).
delete from Tbl_Bundle_Dtl where Bundle_Id = @BundleId::bigint;
delete from Tbl_Bundle_Hdr where Bundle_Id = @BundleId::bigint returning Bundle_Id;
