-- M I S > Pending Order Detail, Format 2 with "With Openning Bal." (FormBookedOrder): the opening
-- balance, a row a year and month in which the booked order lines of company @CompanyId ship
-- before @FromShipdate (yyyyMMdd), oldest first: what is left to ship of them (Current_BalanceQty,
-- PendingValue) and of their closed lines (ClosedOrder_), which the screen carries month to month
-- into the opening and closing balances.
select Shipped_Year, Shipped_Month, sum(Balance) as Current_BalanceQty, sum(Balance * Rate) as PendingValue,
       sum(ClosedBalance) as ClosedOrder_Current_BalanceQty, sum(ClosedBalance * Rate) as ClosedOrder_PendingValue,
       0 as Openning_BalanceQty, 0 as ClosedOrder_Openning_BalanceQty, 0 as Closing_BalanceQty, 0 as ClosedOrder_Closing_BalanceQty,
       0.0 as opening_balancevalue, 0.0 as ClosedOrder_opening_balancevalue, 0.0 as closing_balancevalue, 0.0 as ClosedOrder_closing_balancevalue
  from QryPendingOrderLines
 where CompanyId = @CompanyId and ShipYMD < @FromShipdate
 group by Shipped_Year, MonthNo
 order by Shipped_Year, MonthNo;
