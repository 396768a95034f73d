''' <summary>
''' Lists invoice layouts; members take values zero through six in order.
''' </summary>
Public Enum enum_InvoiceFormat
    enum_Default
    enum_Default2
    enum_Direct
    enum_Invoice
    enum_Default3
    enum_BillWithRemarks
    enum_BillWithoutHeader
End Enum
