-- The pictures the Sample Viewer prints: of an order (@IPONO) or a sample (@SAMPLENO), or the
-- one picture @MARKING_IMAGE_ID.
select I.*, strftime('%d/%m/%Y', I.LAST_UPDATION_TIME) as LAST_UPDATION_ON, ifnull(U.UserName, '') as LASTUPDATEDNAME,
       ifnull(T.SampleType, '') as SAMPLETYPE
  from ORDER_IMAGE_MARK I
  left join tblUserMst U on U.UserId = I.LAST_UPDATED_BY
  left join tblSampleTypeMst T on T.STypeId = I.SAMPLE_TYPE_ID
 where (@IPONO > 0 and I.IPONO = @IPONO) or (@SAMPLENO > 0 and I.SAMPLENO = @SAMPLENO)
    or (@MARKING_IMAGE_ID > 0 and I.MARKING_IMAGE_ID = @MARKING_IMAGE_ID)
 order by I.ORDER_IMAGE_MARK_ID;
