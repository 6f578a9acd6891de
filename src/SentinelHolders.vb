''' <summary>
''' Thin shared wrappers, one method per class, over single calls, property reads and property
''' writes on WinForms controls, DevExpress grid objects, ActiveReports documents, SQLite readers,
''' Hashtables and Visual Basic conversion functions. None of them keeps state, so each behaves
''' exactly like the member it wraps, including its exceptions. SalesReport's page footer uses
''' SentinelHolder080 to turn the running total into text. Some classes pair up in use, such as
''' GetEnumerator with MoveNext, or creating a connection here with opening it in SharedHolder100.
''' </summary>
Friend NotInheritable Class SentinelHolder002
    Friend Shared Sub Invoke(target As Control, value As Boolean)
        target.Visible = value
    End Sub
End Class
Friend NotInheritable Class SentinelHolder004
    Friend Shared Sub Invoke(item As DevExpress.XtraGrid.GridSummaryItem, value As DevExpress.Data.SummaryItemType)
        item.SummaryType = value
    End Sub
End Class
Friend NotInheritable Class SentinelHolder010
    Friend Shared Function Invoke(column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.XtraGrid.Columns.OptionsColumn
        Return column.OptionsColumn
    End Function
End Class
Friend NotInheritable Class SentinelHolder011
    Friend Shared Function Invoke(dialog As FolderBrowserDialog) As String
        Return dialog.SelectedPath
    End Function
End Class
Friend NotInheritable Class SentinelHolder020
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As Boolean
        ' Returns whether the grid took input focus; a view that cannot take focus yet gives False
        ' rather than throwing.
        Return view.Focus()
    End Function
End Class
Friend NotInheritable Class SentinelHolder026
    Friend Shared Function Invoke(enumerator As IEnumerator) As Boolean
        ' False once the end is passed, so it must return True before Current is read; the
        ' enumerator comes from SentinelHolder092.
        Return enumerator.MoveNext()
    End Function
End Class
Friend NotInheritable Class SentinelHolder028
    Friend Shared Function Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView) As DevExpress.XtraGrid.GridControl
        Return view.GridControl
    End Function
End Class
Friend NotInheritable Class SentinelHolder030
    ''' <summary>
    ''' Visual Basic's Val: the number at the start of the text, 0 when there is none.
    ''' </summary>
    Friend Shared Function Invoke(text As String) As Double
        ' Stops at the first character that is not part of a number and always reads a period as
        ' the decimal point, whatever the culture: "12.5kg" gives 12.5 and "abc" gives 0.
        Return Val(text)
    End Function
End Class
Friend NotInheritable Class SentinelHolder031
    Friend Shared Function Invoke(column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.Utils.AppearanceObjectEx
        Return column.AppearanceCell
    End Function
End Class
Friend NotInheritable Class SentinelHolder035
    ''' <summary>
    ''' A string of the given number of spaces.
    ''' </summary>
    Friend Shared Function Invoke(count As Integer) As String
        ' A negative count throws ArgumentException, and 0 gives an empty string.
        Return Space(count)
    End Function
End Class
Friend NotInheritable Class SentinelHolder037
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsSelection, value As Boolean)
        options.MultiSelect = value
    End Sub
End Class
Friend NotInheritable Class SentinelHolder046
    Friend Shared Sub Execute(columns As DataColumnCollection, columnName As String, type As Type)
        ' A name the collection already holds throws DuplicateNameException, so callers add each
        ' column name once per table.
        columns.Add(columnName, type)
    End Sub
End Class
Friend NotInheritable Class SentinelHolder049
    ''' <summary>
    ''' Sets bounds, passed by reference, to a new rectangle.
    ''' </summary>
    Friend Shared Sub Run(ByRef bounds As RectangleF, x As Single, y As Single, width As Single, height As Single)
        bounds = New RectangleF(x, y, width, height)
    End Sub
End Class
Friend NotInheritable Class SentinelHolder055
    Friend Shared Function Invoke(groups As System.Text.RegularExpressions.GroupCollection, index As Integer) As System.Text.RegularExpressions.Group
        ' An index with no matching group does not throw; it returns a group whose Success is
        ' False and whose Value is empty.
        Return groups(index)
    End Function
End Class
Friend NotInheritable Class SentinelHolder056
    Friend Shared Sub Invoke(form As Form)
        form.Close()
    End Sub
End Class
Friend NotInheritable Class SentinelHolder057
    Friend Shared Function Invoke(column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.XtraGrid.GridColumnSummaryItem
        Return column.SummaryItem
    End Function
End Class
Friend NotInheritable Class SentinelHolder058
    Friend Shared Sub Invoke(item As ToolStripItem, image As Image)
        item.Image = image
    End Sub
End Class
Friend NotInheritable Class SentinelHolder059
    Friend Shared Function Invoke(value As Object) As String
        ' DBNull.Value throws InvalidCastException here, so database values must be checked before
        ' they are converted.
        Return CStr(value)
    End Function
End Class
Friend NotInheritable Class SentinelHolder062
    Friend Shared Sub Invoke(e As KeyPressEventArgs, value As Boolean)
        e.Handled = value
    End Sub
End Class
Friend NotInheritable Class SentinelHolder063
    Friend Shared Function Invoke(table As Hashtable) As ICollection
        ' Hashtable keeps no order, so the values come back in no particular sequence.
        Return table.Values
    End Function
End Class
Friend NotInheritable Class SentinelHolder065
    Friend Shared Sub Invoke(table As Hashtable, key As Object)
        ' Removing a key that is absent does nothing and does not throw.
        table.Remove(key)
    End Sub
End Class
Friend NotInheritable Class SentinelHolder068
    Friend Shared Sub Invoke(viewer As DataDynamics.ActiveReports.Viewer.Viewer, document As DataDynamics.ActiveReports.Document.Document)
        viewer.Document = document
    End Sub
End Class
Friend NotInheritable Class SentinelHolder069
    Friend Shared Function Run() As Color
        Return Color.Black
    End Function
End Class
Friend NotInheritable Class SentinelHolder078
    Friend Shared Function Invoke(document As DataDynamics.ActiveReports.Document.Document) As DataDynamics.ActiveReports.Document.PagesCollection
        Return document.Pages
    End Function
End Class
Friend NotInheritable Class SentinelHolder079
    Friend Shared Function Invoke(table As Hashtable, key As Object) As Object
        ' A missing key gives Nothing instead of throwing, so callers cannot tell a missing key
        ' from a stored Nothing.
        Return table(key)
    End Function
End Class
Friend NotInheritable Class SentinelHolder080
    Friend Shared Function Invoke(value As Double) As String
        ' The decimal separator follows the current culture and no thousands grouping is added;
        ' 1234.5 gives "1234.5" under a period-decimal culture.
        Return CStr(value)
    End Function
End Class
Friend NotInheritable Class SentinelHolder091
    Friend Shared Function Execute(connectionString As String) As System.Data.SQLite.SQLiteConnection
        ' The connection comes back unopened; SharedHolder100 opens it.
        Return New System.Data.SQLite.SQLiteConnection(connectionString)
    End Function
End Class
Friend NotInheritable Class SentinelHolder092
    Friend Shared Function Invoke(items As IEnumerable) As IEnumerator
        Return items.GetEnumerator()
    End Function
End Class
Friend NotInheritable Class SentinelHolder098
    Friend Shared Function Invoke(text As String) As Byte
        ' Fractions round to even ("2.5" gives 2, "3.5" gives 4), text outside 0 to 255 throws
        ' OverflowException, and text that is not numeric throws InvalidCastException.
        Return CByte(text)
    End Function
End Class
Friend NotInheritable Class SentinelHolder101
    Friend Shared Function Invoke(text As String) As Integer
        ' Same rounding and exceptions as SentinelHolder098, over the Integer range: "2.5" gives 2
        ' and "3.5" gives 4.
        Return CInt(text)
    End Function
End Class
Friend NotInheritable Class SentinelHolder102
    Friend Shared Function Invoke(reader As System.Data.SQLite.SQLiteDataReader) As Boolean
        ' The reader starts before the first row, so Read must return True before any column is
        ' read; False means no rows are left.
        Return reader.Read()
    End Function
End Class
