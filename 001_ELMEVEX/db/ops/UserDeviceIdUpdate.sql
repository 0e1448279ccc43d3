-- Update Device ID (FormTomsConnect): the device id and IMEI numbers of a user; no answer is success.
update ELMEVEX_User_Mst set Deviceid = @StrDeviceid, IMEINO1 = @StrIMEINO1, IMEINO2 = @StrIMEINO2 where User_Id = @lngUserId
