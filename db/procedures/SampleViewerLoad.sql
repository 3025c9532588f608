-- The Sample Viewer's load: how many pictures @StrCond picks (I the picture).
select count(*) from ORDER_IMAGE_MARK I where 1=1 {@StrCond};
