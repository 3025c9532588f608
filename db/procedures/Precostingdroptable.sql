-- Drops the work tables of the last costing print (FrmPreCosting, before each print); the stand-in's
-- print keeps none, so there is nothing to drop.
select 0 as Dropped;
