''' <summary>
''' Factory for empty, schema-only DataTables. Every call builds a new table with no rows, so
''' callers never share rows or defaults through these methods.
''' </summary>
Public Class clsDataset
    ''' <summary>
    ''' Installment header schema. Column types fix what rows accept, and assigning a value that
    ''' can't be converted to a typed column throws.
    ''' </summary>
    Public Shared Function CreateTblInstallment() As DataTable

        ' Each call creates a new DataTable and hands it to the caller at the end. Two calls
        ' therefore give two independent tables, each with its own columns and its own build-time
        ' defaults.
        Dim mTable As New DataTable

        ' The table was just created and has no columns yet, so Clear leaves it unchanged. Every
        ' Add below goes into an empty collection.
        mTable.Columns.Clear()
        ' The order of the Add calls sets each column's ordinal, and here
        ' transaction_installmentid is ordinal 0. Code that reads or fills rows by position, such
        ' as ItemArray or Rows.Add with a value array, depends on this order. Adding a column
        ' whose name is already present throws DuplicateNameException.
        mTable.Columns.Add(New DataColumn("transaction_installmentid", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_name", GetType(String)))
        mTable.Columns.Add(New DataColumn("department_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("position_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("transaction_installmentdate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("installment_id", GetType(String)))
        ' Amounts are Decimal so sums and splits avoid binary floating-point rounding;
        ' installment_number is Decimal as well.
        mTable.Columns.Add(New DataColumn("installment_amount", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("bank_interest", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("installment_amountyear", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("installment_number", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("installment_bank", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("installment_amountmonth", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("transaction_installmentcreateby", GetType(String)))
        mTable.Columns.Add(New DataColumn("transaction_installmentcreatedate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("transaction_installmentmodifyby", GetType(String)))
        mTable.Columns.Add(New DataColumn("transaction_installmentmodifydate", GetType(DateTime)))

        ' Each default is set by looking its column up by name after all the Add calls, so every
        ' name used here must match a column added above. Item returns Nothing for an unknown
        ' name, and the DefaultValue assignment then throws NullReferenceException. With an
        ' empty-string default, a new row holds a String rather than DBNull, so reading these
        ' columns needs no null test.
        mTable.Columns.Item("transaction_installmentid").DefaultValue = ""
        mTable.Columns.Item("employee_id").DefaultValue = ""
        mTable.Columns.Item("employee_personalid").DefaultValue = ""
        mTable.Columns.Item("employee_name").DefaultValue = ""
        mTable.Columns.Item("department_id").DefaultValue = ""
        mTable.Columns.Item("position_id").DefaultValue = ""
        ' Now is read once, when the table is built, so every row added later gets that same
        ' timestamp, not the time it was added. For a long-lived table, set dates explicitly.
        mTable.Columns.Item("transaction_installmentdate").DefaultValue = Now
        mTable.Columns.Item("installment_id").DefaultValue = ""
        ' DefaultValue converts the assigned value to the column's DataType, so the literal 0 is
        ' stored as Decimal 0, not Integer 0. A row from NewRow with nothing assigned therefore
        ' adds into a Compute("SUM(installment_amount)", "") total as 0, and the sum needs no
        ' DBNull check.
        mTable.Columns.Item("installment_amount").DefaultValue = 0
        mTable.Columns.Item("bank_interest").DefaultValue = 0
        mTable.Columns.Item("installment_amountyear").DefaultValue = 0
        mTable.Columns.Item("installment_number").DefaultValue = 0
        mTable.Columns.Item("installment_bank").DefaultValue = 0
        mTable.Columns.Item("installment_amountmonth").DefaultValue = 0
        mTable.Columns.Item("transaction_installmentcreateby").DefaultValue = ""
        ' Each Now call is evaluated separately, a moment after the previous one. The three Now
        ' defaults in this table can therefore differ from one another by a few milliseconds, even
        ' though each stays fixed for the life of the table.
        mTable.Columns.Item("transaction_installmentcreatedate").DefaultValue = Now
        mTable.Columns.Item("transaction_installmentmodifyby").DefaultValue = ""
        mTable.Columns.Item("transaction_installmentmodifydate").DefaultValue = Now

        ' Nothing in this class keeps a reference to the table, so the caller alone decides its
        ' lifetime and contents.
        Return mTable
    End Function
    ''' <summary>
    ''' Schedule lines for an installment header, matched to it through transaction_installmentid,
    ''' which has the same name and type as in CreateTblInstallment.
    ''' </summary>
    Public Shared Function CreateTblInstallmentdetil() As DataTable

        ' This table is built apart from the header table, so the two are not linked by any
        ' DataRelation or constraint. The caller must keep the transaction_installmentid values in
        ' step, and a line whose id has no matching header is not rejected.
        Dim mTable As New DataTable

        mTable.Columns.Clear()
        mTable.Columns.Add(New DataColumn("transaction_installmentid", GetType(String)))
        ' The line number is Long, while the header's installment_number is Decimal. Comparing a
        ' count of lines with installment_number therefore mixes numeric types. For example, a
        ' header with installment_number 12 needs CLng to give 12L before it matches a Long line
        ' number.
        mTable.Columns.Add(New DataColumn("transaction_installmentline", GetType(Long)))
        mTable.Columns.Add(New DataColumn("loan_date", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("loan_amount", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("loan_paid", GetType(Boolean)))
        mTable.Columns.Add(New DataColumn("loan_createby", GetType(String)))
        mTable.Columns.Add(New DataColumn("loan_createdate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("loan_modifyby", GetType(String)))
        mTable.Columns.Add(New DataColumn("loan_modifydate", GetType(DateTime)))

        mTable.Columns.Item("transaction_installmentid").DefaultValue = ""
        ' 0 is converted to Long 0, so every new line starts numbered 0 until the caller assigns a
        ' number. Nothing here increments it, so two lines added without explicit numbers both
        ' read 0.
        mTable.Columns.Item("transaction_installmentline").DefaultValue = 0
        ' loan_date defaults to the time this table was built. A schedule filled without explicit
        ' dates would give every line that one date, not successive dates.
        mTable.Columns.Item("loan_date").DefaultValue = Now
        mTable.Columns.Item("loan_amount").DefaultValue = 0
        ' DefaultValue is converted to the column type, so 0 becomes False here and new lines
        ' start unpaid.
        mTable.Columns.Item("loan_paid").DefaultValue = 0
        mTable.Columns.Item("loan_createby").DefaultValue = ""
        mTable.Columns.Item("loan_createdate").DefaultValue = Now
        mTable.Columns.Item("loan_modifyby").DefaultValue = ""
        mTable.Columns.Item("loan_modifydate").DefaultValue = Now

        Return mTable
    End Function

    ''' <summary>
    ''' Staff record schema. Its defaults mix Date.Today, Now and DBNull, so check each column
    ''' before relying on a default.
    ''' </summary>
    Public Shared Function CreateTblMstEmployee() As DataTable

        Dim mTable As New DataTable

        mTable.Columns.Clear()
        ' The employee columns here run employee_id, employee_name, employee_personalid. In the
        ' installment tables they run employee_id, employee_personalid, employee_name. Copying
        ' between the two must go by column name: copying by position would put the name into the
        ' personal id column.
        mTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_name", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_entrydate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("employee_outdate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("employee_placeofbirthid", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_dateofbirth", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("employee_gender", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_religion", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_maritalstatus", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_bloodtype", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_citizenship", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_height", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("employee_weight", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("employee_jamsostek", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_fingerid", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_idno", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_address1", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_address2", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_notelp1", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_notelp2", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_npwp", GetType(String)))
        mTable.Columns.Add(New DataColumn("division_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("department_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("unit_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("grade_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("race_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_photo", GetType(String)))
        mTable.Columns.Add(New DataColumn("position_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_deleted", GetType(Boolean)))
        mTable.Columns.Add(New DataColumn("employeetype_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("employeetypedetail_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("ptkp_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("office_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("company_id", GetType(String)))
        ' This flag is Long, not Boolean like employee_deleted, so it accepts any whole number.
        ' Its default below is converted to Long 0.
        mTable.Columns.Add(New DataColumn("employee_jamsostekflag", GetType(Long)))
        ' employee_costcenter is the only column given no default, so new rows leave it DBNull.
        mTable.Columns.Add(New DataColumn("employee_costcenter", GetType(String)))
        ' The audit columns come after employee_costcenter, and employee_createby comes last,
        ' after the modify columns. Their ordinals follow a different pattern from the audit
        ' blocks of the installment tables.
        mTable.Columns.Add(New DataColumn("employee_createdate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("employee_modifyby", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_modifydate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("employee_createby", GetType(String)))
        mTable.Columns.Item("employee_id").DefaultValue = ""
        mTable.Columns.Item("employee_name").DefaultValue = ""
        mTable.Columns.Item("employee_personalid").DefaultValue = ""
        ' Date.Today is midnight of the build day with no time part, unlike the Now defaults in
        ' the audit columns.
        mTable.Columns.Item("employee_entrydate").DefaultValue = Date.Today
        ' New rows have no out date until one is set, so readers must test for DBNull before
        ' casting this to DateTime.
        mTable.Columns.Item("employee_outdate").DefaultValue = System.DBNull.Value
        mTable.Columns.Item("employee_placeofbirthid").DefaultValue = ""
        ' The date of birth also defaults to the build day. A row saved without an explicit birth
        ' date would show that day, not an empty value.
        mTable.Columns.Item("employee_dateofbirth").DefaultValue = Date.Today
        mTable.Columns.Item("employee_gender").DefaultValue = ""
        mTable.Columns.Item("employee_religion").DefaultValue = ""
        mTable.Columns.Item("employee_maritalstatus").DefaultValue = ""
        mTable.Columns.Item("employee_bloodtype").DefaultValue = ""
        mTable.Columns.Item("employee_citizenship").DefaultValue = ""
        ' Height and weight go through the same conversion to Decimal 0. A stored 0 cannot be told
        ' apart from a value that was never entered.
        mTable.Columns.Item("employee_height").DefaultValue = 0
        mTable.Columns.Item("employee_weight").DefaultValue = 0
        mTable.Columns.Item("employee_jamsostek").DefaultValue = ""
        mTable.Columns.Item("employee_fingerid").DefaultValue = ""
        mTable.Columns.Item("employee_idno").DefaultValue = ""
        mTable.Columns.Item("employee_address1").DefaultValue = ""
        mTable.Columns.Item("employee_address2").DefaultValue = ""
        mTable.Columns.Item("employee_notelp1").DefaultValue = ""
        mTable.Columns.Item("employee_notelp2").DefaultValue = ""
        mTable.Columns.Item("employee_npwp").DefaultValue = ""
        mTable.Columns.Item("division_id").DefaultValue = ""
        mTable.Columns.Item("department_id").DefaultValue = ""
        mTable.Columns.Item("unit_id").DefaultValue = ""
        mTable.Columns.Item("grade_id").DefaultValue = ""
        mTable.Columns.Item("race_id").DefaultValue = ""
        mTable.Columns.Item("employee_photo").DefaultValue = ""
        mTable.Columns.Item("position_id").DefaultValue = ""
        ' 0 converts to False, so new rows are not marked deleted.
        mTable.Columns.Item("employee_deleted").DefaultValue = 0
        mTable.Columns.Item("employeetype_id").DefaultValue = ""
        mTable.Columns.Item("employeetypedetail_id").DefaultValue = ""
        mTable.Columns.Item("ptkp_id").DefaultValue = ""
        mTable.Columns.Item("office_id").DefaultValue = ""
        mTable.Columns.Item("company_id").DefaultValue = ""
        mTable.Columns.Item("employee_jamsostekflag").DefaultValue = 0
        mTable.Columns.Item("employee_createdate").DefaultValue = Now
        mTable.Columns.Item("employee_modifyby").DefaultValue = ""
        mTable.Columns.Item("employee_modifydate").DefaultValue = Now
        mTable.Columns.Item("employee_createby").DefaultValue = ""
        ' As with the other factories, the returned table is the only reference, and the caller
        ' owns it.
        Return mTable
    End Function
    ''' <summary>
    ''' Carries employee and installment fields and the picked loan's transaction_installmentid
    ''' (which dlgSelect_installment shows and returns), without audit columns.
    ''' </summary>
    Public Shared Function CreateTblMstInstallcash() As DataTable

        Dim mTable As New DataTable
        mTable.Columns.Clear()
        mTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_name", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        mTable.Columns.Add(New DataColumn("department_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("position_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("transaction_installmentdate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("installment_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("installment_amount", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("installment_bank", GetType(Decimal)))
        ' loan_amount sits after installment_amount and installment_bank. The cash repayment
        ' header carries the same three Decimal columns in the same order, so these values line up
        ' by name and by relative position.
        mTable.Columns.Add(New DataColumn("loan_amount", GetType(Decimal)))
        ' transaction_installmentid is the last column and the only one in this table without a
        ' default. New rows hold DBNull in it until a value is assigned, so test it with IsDBNull
        ' before reading it as a String.
        mTable.Columns.Add(New DataColumn("transaction_installmentid", GetType(String)))

        mTable.Columns.Item("employee_id").DefaultValue = ""
        mTable.Columns.Item("employee_name").DefaultValue = ""
        mTable.Columns.Item("employee_personalid").DefaultValue = ""
        mTable.Columns.Item("department_id").DefaultValue = ""
        mTable.Columns.Item("position_id").DefaultValue = ""
        ' This default is midnight of the build day, while the installment header's
        ' transaction_installmentdate defaults to Now with its time of day. A header row built at
        ' 09:30 and a row here from the same day are therefore not equal unless the time part is
        ' removed, for example through .Date.
        mTable.Columns.Item("transaction_installmentdate").DefaultValue = Date.Today
        mTable.Columns.Item("installment_id").DefaultValue = ""
        mTable.Columns.Item("installment_amount").DefaultValue = 0
        mTable.Columns.Item("installment_bank").DefaultValue = 0
        mTable.Columns.Item("loan_amount").DefaultValue = 0
        Return mTable
    End Function
    ''' <summary>
    ''' Cash repayment header. payment_id is shared with CreateTblCashinstallmentdetil, and
    ''' transaction_installmentid has the same name and type as the installment header's.
    ''' </summary>
    Public Shared Function CreateTblCashinstallment() As DataTable

        Dim mTable As New DataTable

        mTable.Columns.Clear()
        ' payment_id is ordinal 0 here, and transaction_installmentid moves to ordinal 1, where
        ' the installment header has it at 0. Copying between these tables must go by column name.
        mTable.Columns.Add(New DataColumn("payment_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("transaction_installmentid", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_name", GetType(String)))
        mTable.Columns.Add(New DataColumn("employee_personalid", GetType(String)))
        mTable.Columns.Add(New DataColumn("department_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("position_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("installment_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("installment_amount", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("installment_bank", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("loan_amount", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("transaction_installmentcreateby", GetType(String)))
        mTable.Columns.Add(New DataColumn("transaction_installmentcreatedate", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("transaction_installmentmodifyby", GetType(String)))
        mTable.Columns.Add(New DataColumn("transaction_installmentmodifydate", GetType(DateTime)))

        ' Every one of the fifteen columns added above gets a default, so a new repayment header
        ' row starts with no DBNull values. This table has no transaction_installmentdate column,
        ' unlike CreateTblMstInstallcash.
        mTable.Columns.Item("payment_id").DefaultValue = ""
        mTable.Columns.Item("transaction_installmentid").DefaultValue = ""
        mTable.Columns.Item("employee_id").DefaultValue = ""
        mTable.Columns.Item("employee_name").DefaultValue = ""
        mTable.Columns.Item("employee_personalid").DefaultValue = ""
        mTable.Columns.Item("department_id").DefaultValue = ""
        mTable.Columns.Item("position_id").DefaultValue = ""
        mTable.Columns.Item("installment_id").DefaultValue = ""
        mTable.Columns.Item("installment_amount").DefaultValue = 0
        mTable.Columns.Item("installment_bank").DefaultValue = 0
        mTable.Columns.Item("loan_amount").DefaultValue = 0
        mTable.Columns.Item("transaction_installmentcreateby").DefaultValue = ""
        ' Like the other audit defaults, the create and modify dates keep the value of Now read
        ' when this table was built, not the time a row is added.
        mTable.Columns.Item("transaction_installmentcreatedate").DefaultValue = Now
        mTable.Columns.Item("transaction_installmentmodifyby").DefaultValue = ""
        mTable.Columns.Item("transaction_installmentmodifydate").DefaultValue = Now

        Return mTable
    End Function
    ''' <summary>
    ''' Repayment lines, matched to their header through payment_id. payment_installmentline is
    ''' Long, like transaction_installmentline.
    ''' </summary>
    Public Shared Function CreateTblCashinstallmentdetil() As DataTable

        Dim mTable As New DataTable

        mTable.Columns.Clear()
        ' These lines have five columns and no audit columns, unlike the installment schedule
        ' lines, which also record who created and changed them and when.
        mTable.Columns.Add(New DataColumn("payment_id", GetType(String)))
        mTable.Columns.Add(New DataColumn("payment_installmentline", GetType(Long)))
        mTable.Columns.Add(New DataColumn("loan_date", GetType(DateTime)))
        mTable.Columns.Add(New DataColumn("loan_amount", GetType(Decimal)))
        mTable.Columns.Add(New DataColumn("loan_paid", GetType(Boolean)))

        mTable.Columns.Item("payment_id").DefaultValue = ""
        ' 0 becomes Long 0, so repayment lines start numbered 0. Nothing here assigns successive
        ' numbers; the caller must set them.
        mTable.Columns.Item("payment_installmentline").DefaultValue = 0
        ' loan_date defaults to this table's build time. When lines are copied from an installment
        ' schedule, their loan_date must be carried over explicitly, or every copied line gets
        ' this one date.
        mTable.Columns.Item("loan_date").DefaultValue = Now
        mTable.Columns.Item("loan_amount").DefaultValue = 0
        ' 0 converts to False, so new repayment lines start unpaid.
        mTable.Columns.Item("loan_paid").DefaultValue = 0

        ' The caller receives the only reference to this table and owns it.
        Return mTable
    End Function

End Class
