-- A supplier ticked for a trim description (item type): kept once.
insert into TblSupType (TypeId, SuppId)
select @TypeId, @SuppId
where not exists (select 1 from TblSupType where TypeId = @TypeId and SuppId = @SuppId);
