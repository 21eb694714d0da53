Imports System.Windows.Forms
''' <summary>
''' Builds empty billing header and detail tables. Each call returns a new DataTable with no rows.
''' </summary>
Public Class clsDataset

    ''' <summary>
    ''' Builds the header schema in this Add order, so a row's ItemArray holds 22 values with
    ''' billing_id at index 0 and rowid at index 21. No primary key, constraint or TableName is set,
    ''' and every column still accepts DBNull when a caller assigns it.
    ''' </summary>
    Public Shared Function CreateTblTrnBilling() As DataTable
        Dim dt As New DataTable
        dt.Columns.Clear()
        dt.Columns.Add(New DataColumn("billing_id", GetType(String)))
        dt.Columns.Add(New DataColumn("billing_date", GetType(Date)))
        dt.Columns.Add(New DataColumn("billing_descr", GetType(String)))
        dt.Columns.Add(New DataColumn("billing_ppnpercent", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billing_pphpercent", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billing_discountvalue", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billing_discountpercent", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billing_createby", GetType(String)))
        dt.Columns.Add(New DataColumn("billing_createdate", GetType(Date)))
        dt.Columns.Add(New DataColumn("billing_modifyby", GetType(String)))
        dt.Columns.Add(New DataColumn("billing_modifydate", GetType(Date)))
        dt.Columns.Add(New DataColumn("billing_isposted", GetType(Boolean)))
        dt.Columns.Add(New DataColumn("rekanan_id", GetType(String)))
        dt.Columns.Add(New DataColumn("currency_id", GetType(String)))
        dt.Columns.Add(New DataColumn("currency_rate", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("region_id", GetType(String)))
        dt.Columns.Add(New DataColumn("branch_id", GetType(String)))
        dt.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        dt.Columns.Add(New DataColumn("channel_id", GetType(String)))
        dt.Columns.Add(New DataColumn("transaksi_id", GetType(String)))
        dt.Columns.Add(New DataColumn("periode_id", GetType(String)))
        dt.Columns.Add(New DataColumn("rowid", GetType(String)))

        ' Defaults are set only after all columns exist, because Columns(name) returns Nothing for
        ' a name not yet added and the DefaultValue assignment would then throw
        ' NullReferenceException.
        dt.Columns("billing_id").DefaultValue = ""
        ' Now.Date is read once, when the table is built. Rows added later, even on another day,
        ' still default to that date with no time part.
        dt.Columns("billing_date").DefaultValue = Now.Date
        dt.Columns("billing_descr").DefaultValue = ""
        ' The Integer 0 is converted to the column's Decimal type when assigned, so new rows hold
        ' 0D rather than an Integer.
        dt.Columns("billing_ppnpercent").DefaultValue = 0
        dt.Columns("billing_pphpercent").DefaultValue = 0
        dt.Columns("billing_discountvalue").DefaultValue = 0
        dt.Columns("billing_discountpercent").DefaultValue = 0
        dt.Columns("billing_createby").DefaultValue = ""
        ' The creation and modification dates share the same build-time date as billing_date, so a
        ' new row shows identical create and modify dates until a caller overwrites them.
        dt.Columns("billing_createdate").DefaultValue = Now.Date
        dt.Columns("billing_modifyby").DefaultValue = ""
        dt.Columns("billing_modifydate").DefaultValue = Now.Date
        ' DefaultValue is converted to the column type, so 0 becomes False here.
        dt.Columns("billing_isposted").DefaultValue = 0
        ' Id columns default to the string "0" rather than empty. channel_id and rowid are the
        ' exceptions and default to "".
        dt.Columns("rekanan_id").DefaultValue = "0"
        dt.Columns("currency_id").DefaultValue = "0"
        ' A row added without an explicit rate carries a currency_rate of 0, not 1.
        dt.Columns("currency_rate").DefaultValue = 0
        dt.Columns("region_id").DefaultValue = "0"
        dt.Columns("branch_id").DefaultValue = "0"
        dt.Columns("strukturunit_id").DefaultValue = "0"
        dt.Columns("channel_id").DefaultValue = ""
        dt.Columns("transaksi_id").DefaultValue = "0"
        dt.Columns("periode_id").DefaultValue = "0"
        dt.Columns("rowid").DefaultValue = ""

        ' The caller receives a table with columns and defaults but no rows. Defaults only fill
        ' values when rows are created from this table, for example through NewRow.
        Return dt
    End Function
    ''' <summary>
    ''' Detail rows carry the header's billing_id, but nothing here enforces that link or a unique
    ''' billingdetil_line.
    ''' </summary>
    Public Shared Function CreateTblTrnBillingdetil() As DataTable
        ' Detail schema in Add order has 19 columns, with billing_id at index 0 and rowid at index
        ' 18. Unlike the header table, it has no date or posted-flag columns.
        Dim dt As New DataTable

        dt.Columns.Clear()
        dt.Columns.Add(New DataColumn("billing_id", GetType(String)))
        dt.Columns.Add(New DataColumn("billingdetil_line", GetType(Long)))
        dt.Columns.Add(New DataColumn("billingdetil_descr", GetType(String)))
        dt.Columns.Add(New DataColumn("billingdetil_qty", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billingdetil_idr", GetType(Decimal)))
        ' Subtotal and discount value are plain stored columns with no Expression set. They stay 0
        ' until assigned, and nothing here derives them from qty or the other amounts.
        dt.Columns.Add(New DataColumn("billingdetil_subtotal", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billingdetil_discountpercent", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billingdetil_discountvalue", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billingdetil_foreign", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("billingdetil_foreignrate", GetType(Decimal)))
        dt.Columns.Add(New DataColumn("iteminventoryunit_id", GetType(String)))
        dt.Columns.Add(New DataColumn("iteminventory_id", GetType(String)))
        dt.Columns.Add(New DataColumn("rekanan_id", GetType(String)))
        dt.Columns.Add(New DataColumn("region_id", GetType(String)))
        dt.Columns.Add(New DataColumn("branch_id", GetType(String)))
        dt.Columns.Add(New DataColumn("strukturunit_id", GetType(String)))
        dt.Columns.Add(New DataColumn("channel_id", GetType(String)))
        dt.Columns.Add(New DataColumn("currency_id", GetType(String)))
        dt.Columns.Add(New DataColumn("rowid", GetType(String)))


        ' As in the header table, string ids default to "0" while billing_id, channel_id and rowid
        ' default to "". A detail row therefore starts unlinked until billing_id is copied in from
        ' its header.
        dt.Columns("billing_id").DefaultValue = ""
        dt.Columns("billingdetil_line").DefaultValue = 0
        dt.Columns("billingdetil_descr").DefaultValue = ""
        dt.Columns("billingdetil_qty").DefaultValue = 0
        dt.Columns("billingdetil_idr").DefaultValue = 0
        dt.Columns("billingdetil_subtotal").DefaultValue = 0
        dt.Columns("billingdetil_discountpercent").DefaultValue = 0
        dt.Columns("billingdetil_discountvalue").DefaultValue = 0
        dt.Columns("billingdetil_foreign").DefaultValue = 0
        dt.Columns("billingdetil_foreignrate").DefaultValue = 0
        dt.Columns("iteminventoryunit_id").DefaultValue = "0"
        dt.Columns("iteminventory_id").DefaultValue = "0"
        dt.Columns("rekanan_id").DefaultValue = "0"
        dt.Columns("region_id").DefaultValue = "0"
        dt.Columns("branch_id").DefaultValue = "0"
        dt.Columns("strukturunit_id").DefaultValue = "0"
        ' channel_id defaults to "" here as in the header table, so both tables agree on its empty
        ' default.
        dt.Columns("channel_id").DefaultValue = ""
        dt.Columns("currency_id").DefaultValue = "0"
        dt.Columns("rowid").DefaultValue = ""


        ' Each call returns a separate, empty table, so filling one detail table does not affect
        ' another.
        Return dt
    End Function
End Class
