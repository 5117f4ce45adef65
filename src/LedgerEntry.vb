''' <summary>
''' Ledger entry; only hidden menus and buttons open it.
''' </summary>
Public Class LedgerEntry
End Class
