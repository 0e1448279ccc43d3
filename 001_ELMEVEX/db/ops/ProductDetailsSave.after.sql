-- ProductDetailsSave(xmlDoc, Photo), after the product row is stored: the picture sent beside it; none sent clears it.
update ELMEVEX_Product_Details_MST set Photo = decode(@Photo::text, 'base64')
 where Product_Details_Id = @Product_Details_Id::bigint
