-- The delivery and billing addresses of trim purchase order @Trim_Po_Id for its print.
select * from tblDeliveryAddress where Trim_Po_Id = @Trim_Po_Id;
