-- M I S > Pending Order Detail, Format 2 (FormBookedOrder.PendingOrderReport_New): a row a year and
-- month in which the booked order lines of company @CompanyId ship between @FromShipdate and
-- @Shipdate (yyyyMMdd), oldest first: what they order, what is shipped of them and what is left to
-- ship (Current_BalanceQty, PendingValue), in pieces and at their rates; ClosedOrder_ the part left
-- of the closed lines. The opening and closing balances are the screen's to carry month to month.
select Shipped_Year, Shipped_Month, sum(Qty) as Order_Qty, sum(Qty * Rate) as Ordervalue, sum(Shipped) as ShippedQty,
       sum(Shipped * Rate) as Shippedvalue, sum(Balance) as Current_BalanceQty, sum(Balance * Rate) as PendingValue,
       sum(Balance * Rate) as current_Balancevalue, 0 as Openning_BalanceQty, 0.0 as opening_balancevalue,
       0 as Closing_BalanceQty, 0.0 as closing_balancevalue, sum(ClosedBalance) as ClosedOrder_Current_BalanceQty,
       sum(ClosedBalance * Rate) as ClosedOrder_PendingValue, 0 as ClosedOrder_Openning_BalanceQty, 0 as ClosedOrder_Closing_BalanceQty,
       0.0 as ClosedOrder_opening_balancevalue, 0.0 as ClosedOrder_closing_balancevalue
  from QryPendingOrderLines
 where CompanyId = @CompanyId and ShipYMD between @FromShipdate and @Shipdate
 group by Shipped_Year, MonthNo
 order by Shipped_Year, MonthNo;
