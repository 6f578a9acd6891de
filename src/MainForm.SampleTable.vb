' Fills the main form's result grid with sample data. Both column names and cell values are looked
' up at run time by number: text from ResourceStrings, and numbers and flags from
' IntConstantProvider. The table is built first, then filled row by row, and only then handed to
' ResultsGrid. After binding, the form's column and group-summary setup runs against the bound
' table.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils


Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Builds the ten-column billing table, fills it with eight fixed sample rows, binds it to
    ''' ResultsGrid, then sets up the grid's columns and group totals.
    ''' </summary>
    Private Sub InitializeDataTable()
        ' The table is a local, so once the method ends the grid's DataSource is the only
        ' reference that keeps it.
        Dim _dt As New DataTable
        Dim _cll As DataColumnCollection
        ' _cll is the table's live column collection, so each Add below appends to _dt in call
        ' order, and that order fixes each column's position for the row arrays.
        _cll = _dt.Columns
        'Tạo cột 
        Dim _cl1 As DataColumn = _cll.Add(ResourceStrings.GetString(10677), GetType(Integer))
        ' Column names come from resource lookups, and DataTable names must be unique ignoring
        ' case, so two lookups that return the same text would make Add throw
        ' DuplicateNameException.
        Dim _cl2 As DataColumn = _cll.Add(ResourceStrings.GetString(2899), GetType(String))
        _cll.Add(ResourceStrings.GetString(2943), GetType(String))
        ' Four Decimal columns follow in a row, and the row arrays fill them from their fourth to
        ' seventh values.
        _cll.Add(ResourceStrings.GetString(2958), GetType(Decimal))
        Dim _cl3 As DataColumn = _cll.Add(ResourceStrings.GetString(2977), GetType(Decimal))
        Dim _cl4 As DataColumn = _cll.Add(ResourceStrings.GetString(10698), GetType(Decimal))
        Dim _cl5 As DataColumn = _cll.Add(ResourceStrings.GetString(2994), GetType(Decimal))
        ' The two Boolean columns take the rows' "<> 0" tests: a provider value of 0 gives False,
        ' and any other value, such as 1 or -3, gives True.
        Dim _cl6 As DataColumn = _cll.Add(ResourceStrings.GetString(11497), GetType(Boolean))
        Dim _cl7 As DataColumn = _cll.Add(ResourceStrings.GetString(2134), GetType(Boolean))
        ' The tenth and last column is Decimal, and each row fills it with CDec of a provider
        ' value.
        Dim _cl8 As DataColumn = _cll.Add(ResourceStrings.GetString(3057), GetType(Decimal))
        'Tạo dữ liệu 
        Dim _r0 As DataRow
        _cll = _dt.Columns
        ' Each array fills the columns by position, so its ten values must keep the column order:
        ' integer, two texts, four decimals, two flags, decimal. A value the column type cannot
        ' take makes Add throw and stops the rest of the setup.
        _dt.Rows.Add(New Object() {IntConstantProvider.GetValue(5732), ResourceStrings.GetString(11516), ResourceStrings.GetString(11543), CDec(IntConstantProvider.GetValue(5748)), CDec(IntConstantProvider.GetValue(5756)), IntConstantProvider.GetValue(5764), CDec(IntConstantProvider.GetValue(5772)), IntConstantProvider.GetValue(5780) <> 0, IntConstantProvider.GetValue(5788) <> 0, CDec(IntConstantProvider.GetValue(5796))})
        ' Rows are appended in the order written here, which is the order the grid lists them
        ' until it sorts or groups.
        _r0 = _dt.Rows.Add(New Object() {IntConstantProvider.GetValue(5808), ResourceStrings.GetString(11580), ResourceStrings.GetString(11611), CDec(IntConstantProvider.GetValue(5824)), CDec(IntConstantProvider.GetValue(5832)), IntConstantProvider.GetValue(5840), CDec(IntConstantProvider.GetValue(5848)), IntConstantProvider.GetValue(5856) <> 0, IntConstantProvider.GetValue(5864) <> 0, CDec(IntConstantProvider.GetValue(5872))})
        _r0 = _dt.Rows.Add(New Object() {IntConstantProvider.GetValue(5884), ResourceStrings.GetString(11646), ResourceStrings.GetString(11675), CDec(IntConstantProvider.GetValue(5900)), CDec(IntConstantProvider.GetValue(5908)), IntConstantProvider.GetValue(5916), CDec(IntConstantProvider.GetValue(5924)), IntConstantProvider.GetValue(5932) <> 0, IntConstantProvider.GetValue(5940) <> 0, CDec(IntConstantProvider.GetValue(5948))})
        _r0 = _dt.Rows.Add(New Object() {IntConstantProvider.GetValue(5960), ResourceStrings.GetString(11708), ResourceStrings.GetString(11737), CDec(IntConstantProvider.GetValue(5976)), CDec(IntConstantProvider.GetValue(5984)), IntConstantProvider.GetValue(5992), CDec(IntConstantProvider.GetValue(6000)), IntConstantProvider.GetValue(6008) <> 0, IntConstantProvider.GetValue(6016) <> 0, CDec(IntConstantProvider.GetValue(6024))})
        _r0 = _dt.Rows.Add(New Object() {IntConstantProvider.GetValue(6036), ResourceStrings.GetString(11768), ResourceStrings.GetString(11799), CDec(IntConstantProvider.GetValue(6052)), CDec(IntConstantProvider.GetValue(6060)), IntConstantProvider.GetValue(6068), CDec(IntConstantProvider.GetValue(6076)), IntConstantProvider.GetValue(6084) <> 0, IntConstantProvider.GetValue(6092) <> 0, CDec(IntConstantProvider.GetValue(6100))})
        _r0 = _dt.Rows.Add(New Object() {IntConstantProvider.GetValue(6112), ResourceStrings.GetString(11842), ResourceStrings.GetString(11873), CDec(IntConstantProvider.GetValue(6128)), CDec(IntConstantProvider.GetValue(6136)), IntConstantProvider.GetValue(6144), CDec(IntConstantProvider.GetValue(6152)), IntConstantProvider.GetValue(6160) <> 0, IntConstantProvider.GetValue(6168) <> 0, CDec(IntConstantProvider.GetValue(6176))})
        _r0 = _dt.Rows.Add(New Object() {IntConstantProvider.GetValue(6188), ResourceStrings.GetString(11902), ResourceStrings.GetString(11931), CDec(IntConstantProvider.GetValue(6204)), CDec(IntConstantProvider.GetValue(6212)), IntConstantProvider.GetValue(6220), CDec(IntConstantProvider.GetValue(6228)), IntConstantProvider.GetValue(6236) <> 0, IntConstantProvider.GetValue(6244) <> 0, CDec(IntConstantProvider.GetValue(6252))})
        ' No AcceptChanges follows, so all eight rows are still in the Added state when bound, and
        ' GetChanges on this table would return every one of them.
        _r0 = _dt.Rows.Add(New Object() {IntConstantProvider.GetValue(6264), ResourceStrings.GetString(11960), ResourceStrings.GetString(11989), CDec(IntConstantProvider.GetValue(6280)), CDec(IntConstantProvider.GetValue(6288)), IntConstantProvider.GetValue(6296), CDec(IntConstantProvider.GetValue(6304)), IntConstantProvider.GetValue(6312) <> 0, IntConstantProvider.GetValue(6320) <> 0, CDec(IntConstantProvider.GetValue(6328))})


        ' The table is bound before the two setup calls, so they run against a grid whose source
        ' already holds every column and row built above.
        ResultsGrid.DataSource = _dt
        InitializeColumns()
        ConfigureGroupSummaries()
    End Sub

End Class
