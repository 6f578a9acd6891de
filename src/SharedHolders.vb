''' <summary>
''' Wrappers of single framework members, plus four classes that only hold a shared field: a SQLite
''' parameter collection, a SalesReport, a report viewer and a DataColumnCollection. Those fields
''' are program-wide slots that stay Nothing until code assigns them, and every reader sees the same
''' object. SharedHolder028 and SharedHolder085 each offer two methods with identical bodies.
''' SalesReport uses SharedHolder106 for its row number text and SharedHolder131 to test for its
''' logo file before loading it.
''' </summary>
Friend NotInheritable Class SharedHolder002
    Friend Shared Sub Invoke(column As DevExpress.XtraGrid.Columns.GridColumn, value As Boolean)
        column.Visible = value
    End Sub
End Class
Friend NotInheritable Class SharedHolder003
    ''' <summary>
    ''' Nothing until assigned; one slot shared program-wide.
    ''' </summary>
    Friend Shared Parameters As System.Data.SQLite.SQLiteParameterCollection
End Class
Friend NotInheritable Class SharedHolder006
    Friend Shared Sub Invoke(e As KeyEventArgs, value As Boolean)
        ' Setting SuppressKeyPress to True also sets Handled to True, so the key reaches neither
        ' the control nor its KeyPress event.
        e.SuppressKeyPress = value
    End Sub
End Class
Friend NotInheritable Class SharedHolder011
    Friend Shared Function Invoke(table As Hashtable) As Integer
        Return table.Count
    End Function
End Class
Friend NotInheritable Class SharedHolder015
    Friend Shared Function Create() As Color
        Return Color.IndianRed
    End Function
End Class
Friend NotInheritable Class SharedHolder017
    ''' <summary>
    ''' One-based position of find in text, or 0 when it is absent.
    ''' </summary>
    Friend Shared Function Invoke(text As String, find As String, compare As CompareMethod) As Integer
        ' Example: ("abc", "c", Binary) gives 3; an empty find gives 1, and a text of Nothing
        ' gives 0.
        Return InStr(text, find, compare)
    End Function
End Class
Friend NotInheritable Class SharedHolder024
    Friend Shared Function Run() As DataSet
        ' Each call returns a new, empty DataSet, so nothing is shared between callers.
        Return New DataSet()
    End Function
End Class
Friend NotInheritable Class SharedHolder028
    Friend Shared Sub [Call]()
        ' Resets the Visual Basic Err object; the same reset is also exposed as Run.
        Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
    End Sub
    Friend Shared Sub Run()
        Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError()
    End Sub
End Class
Friend NotInheritable Class SharedHolder035
    Friend Shared Function Invoke() As Date
        ' Local time from the system clock, not UTC.
        Return Now
    End Function
End Class
Friend NotInheritable Class SharedHolder037
    ''' <summary>
    ''' One report instance shared program-wide; whoever reads it must have assigned it first.
    ''' </summary>
    Friend Shared Item As SalesReport
End Class
Friend NotInheritable Class SharedHolder038
    Friend Shared Sub Invoke(settings As DataDynamics.ActiveReports.PageSettings, value As Single)
        ' The height is in the same unit as PaperWidth in the page settings.
        settings.PaperHeight = value
    End Sub
End Class
Friend NotInheritable Class SharedHolder039
    Friend Shared Sub Invoke(row As DataRow, values As Object())
        ' An array longer than the table's column count throws ArgumentException; values that
        ' break a column's type or constraints also throw.
        row.ItemArray = values
    End Sub
End Class
Friend NotInheritable Class SharedHolder047
    Friend Shared Function Invoke(grid As DevExpress.XtraGrid.GridControl) As DevExpress.XtraGrid.Views.Base.BaseView
        ' Returns the grid's main view as a BaseView, so callers must cast it before using
        ' GridView members.
        Return grid.MainView
    End Function
End Class
Friend NotInheritable Class SharedHolder049
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsView, value As Boolean)
        options.ShowIndicator = value
    End Sub
End Class
Friend NotInheritable Class SharedHolder053
    Friend Shared Sub Invoke(document As DataDynamics.ActiveReports.Document.Document)
        ' Once disposed, the document must not be shown again, including by a viewer that
        ' SentinelHolder068 gave it to.
        document.Dispose()
    End Sub
End Class
Friend NotInheritable Class SharedHolder056
    Friend Shared Function Invoke(viewer As DataDynamics.ActiveReports.Viewer.Viewer) As DataDynamics.ActiveReports.Viewer.TableOfContents
        Return viewer.TableOfContents
    End Function
End Class
Friend NotInheritable Class SharedHolder061
    Friend Shared Function Execute(rows As DataRowCollection, values As Object()) As DataRow
        ' Builds the row from the values and adds it in one step; more values than columns throws
        ' ArgumentException.
        Return rows.Add(values)
    End Function
End Class
Friend NotInheritable Class SharedHolder067
    Friend Shared Function Invoke(value As Date, style As String) As String
        ' The style is a Visual Basic format string such as "yyyy-MM-dd", read under the current
        ' culture.
        Return Format(value, style)
    End Function
End Class
Friend NotInheritable Class SharedHolder068
    Friend Shared Function Invoke(message As String) As Exception
        ' Only builds the exception; the caller must Throw it.
        Return New Exception(message)
    End Function
End Class
Friend NotInheritable Class SharedHolder076
    Friend Shared Function Create() As Cursor
        Return Cursors.Hand
    End Function
End Class
Friend NotInheritable Class SharedHolder080
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsView, value As Boolean)
        options.EnableAppearanceOddRow = value
    End Sub
End Class
Friend NotInheritable Class SharedHolder081
    ''' <summary>
    ''' Shared viewer slot, Nothing until assigned and the same object for every caller.
    ''' </summary>
    Friend Shared ReportViewer As DataDynamics.ActiveReports.Viewer.Viewer
End Class
Friend NotInheritable Class SharedHolder082
    Friend Shared Function Invoke(value As Integer, format As String) As String
        ' Standard .NET numeric format: 7 with "00" gives "07".
        Return value.ToString(format)
    End Function
End Class
Friend NotInheritable Class SharedHolder083
    Friend Shared Sub Invoke(box As Control, value As Boolean)
        box.TabStop = value
    End Sub
End Class
Friend NotInheritable Class SharedHolder084
    Friend Shared Sub Invoke(box As Control, value As String)
        box.Text = value
    End Sub
End Class
Friend NotInheritable Class SharedHolder085
    ''' <summary>
    ''' Sends the keys to the active control, as if typed.
    ''' </summary>
    Friend Shared Sub Send(keys As String)
        ' Plus, caret, percent, tilde, braces, brackets and parentheses are control characters to
        ' SendKeys, so literal ones must be wrapped in braces; Run below is identical.
        SendKeys.Send(keys)
    End Sub
    Friend Shared Sub Run(keys As String)
        SendKeys.Send(keys)
    End Sub
End Class
Friend NotInheritable Class SharedHolder086
    Friend Shared Sub Invoke(item As ToolStripItem, handler As EventHandler)
        ' Each call adds another subscription, so calling it twice for the same handler runs the
        ' handler twice per click.
        AddHandler item.Click, handler
    End Sub
End Class
Friend NotInheritable Class SharedHolder089
    Friend Shared Function Invoke(appearance As DevExpress.Utils.AppearanceObject) As DevExpress.Utils.TextOptions
        Return appearance.TextOptions
    End Function
End Class
Friend NotInheritable Class SharedHolder090
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.Views.Grid.GridOptionsBehavior
        Return view.OptionsBehavior
    End Function
End Class
Friend NotInheritable Class SharedHolder100
    Friend Shared Sub Invoke(connection As System.Data.SQLite.SQLiteConnection)
        ' Opens the unopened connection that SentinelHolder091 creates.
        connection.Open()
    End Sub
End Class
Friend NotInheritable Class SharedHolder103
    Friend Shared Function Invoke(row As DataRow) As Object()
        ' The getter builds a new array on each call, so changing it does not change the row;
        ' write it back through SharedHolder039.
        Return row.ItemArray
    End Function
End Class
Friend NotInheritable Class SharedHolder106
    Friend Shared Function Invoke(value As Integer) As String
        ' Gives the digits with no grouping; SalesReport's detail turns its row number into text
        ' with this.
        Return CStr(value)
    End Function
End Class
Friend NotInheritable Class SharedHolder108
    Friend Shared Function Invoke(pages As DataDynamics.ActiveReports.Document.PagesCollection) As Integer
        Return pages.Count
    End Function
End Class
Friend NotInheritable Class SharedHolder113
    ''' <summary>
    ''' Stores the date built from year, month and day in target; an invalid combination throws
    ''' ArgumentOutOfRangeException and leaves target as it was.
    ''' </summary>
    Friend Shared Sub Invoke(ByRef target As Date, year As Integer, month As Integer, day As Integer)
        ' The date is built first and only then assigned, so the exception leaves target
        ' untouched.
        target = New Date(year, month, day)
    End Sub
End Class
Friend NotInheritable Class SharedHolder114
    ''' <summary>
    ''' Late-bound call of memberName on type; copyBack tells which arguments the member changed.
    ''' </summary>
    Friend Shared Function Run(instance As Object, type As Type, memberName As String, arguments As Object(), argumentNames As String(), typeArguments As Type(), copyBack As Boolean()) As Object
        ' A member the object does not have throws MissingMemberException at run time instead of
        ' failing at compile time.
        Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(instance, type, memberName, arguments, argumentNames, typeArguments, copyBack)
    End Function
End Class
Friend NotInheritable Class SharedHolder117
    Friend Shared Sub Invoke(writer As System.IO.StreamWriter)
        ' Close flushes buffered text to the file before releasing it.
        writer.Close()
    End Sub
End Class
Friend NotInheritable Class SharedHolder119
    Friend Shared Sub Invoke(column As DevExpress.XtraGrid.Columns.GridColumn, value As Integer)
        column.MaxWidth = value
    End Sub
End Class
Friend NotInheritable Class SharedHolder120
    Friend Shared Function Run() As String
        ' The folder that holds the executable, with no trailing separator.
        Return Application.StartupPath
    End Function
End Class
Friend NotInheritable Class SharedHolder126
    Friend Shared Sub Invoke(settings As DataDynamics.ActiveReports.PageSettings, value As Integer)
        ' Any integer is cast to the enum without a range check.
        settings.Orientation = CType(value, DataDynamics.ActiveReports.Document.PageOrientation)
    End Sub
End Class
Friend NotInheritable Class SharedHolder131
    Friend Shared Function Execute(path As String) As Boolean
        ' Returns False instead of throwing for an empty or invalid path or one the process cannot
        ' read; SalesReport passes ConnectionTag and LogoFileName joined with no separator added
        ' between them.
        Return System.IO.File.Exists(path)
    End Function
End Class
Friend NotInheritable Class SharedHolder132
    ''' <summary>
    ''' Shared column collection slot, Nothing until assigned.
    ''' </summary>
    Friend Shared Columns As DataColumnCollection
End Class
Friend NotInheritable Class SharedHolder139
    Friend Shared Function Invoke(page As DataDynamics.ActiveReports.Document.Page) As Single
        Return page.Height
    End Function
End Class
Friend NotInheritable Class SharedHolder141
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView)
        view.ClearSelection()
    End Sub
End Class
Friend NotInheritable Class SharedHolder142
    Friend Shared Function Invoke(column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.Utils.FormatInfo
        ' Returns the column's own FormatInfo, so changes made through it apply to the column
        ' directly.
        Return column.DisplayFormat
    End Function
End Class
