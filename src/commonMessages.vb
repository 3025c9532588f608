''' <summary>
''' Shared message texts shown to users for printing, save, update and delete results, date checks,
''' quantity limits and records that aren't found. The fields have no type, so they are Object-typed
''' public variables that any code can reassign.
''' </summary>
Public Module CommonMessages

    Public MsgToPrint = " Do You Want to Print ? "
    Public MsgPurchaseFilter = " No Order Selection Found to Get "
    Public MsgRecordSaved = " Record Saved Successfully "
    Public MsgRecordUpdated = " Record Updated Successfully "
    Public MsgRecordDeleted = " Record Delete Successfully "
    Public MsgPoQtyExxced = " PoQty Exceed the Estimate Qty "
    Public MsgSelectItemToSave = " No Item Selected to Save "
    Public MsgFutureDateNotAllowed = " Future Date Not Allowed "
    Public MsgPastDateNotAllowed = " Past Date Not Allowed "

    Public MsgReceiptQtyExceed = "Received Qty Exceed the Available Qty to Receive"
    Public MsgStockQtyExceed = "IssueQty Exceed the StockQty to Issue"
    Public MsgIssueQtyExceed = "IssueQty Exceed the Available Qty to Issue"

    Public MsgRecordNotFound = " Record Not Found. "

End Module
