''' <summary>
''' Each class forwards to a single member of a DataRow, SQLite, ActiveReports, WinForms or
''' DevExpress object, and none holds state. SaveRowsToDatabase shows how they combine:
''' ProtectedInstanceHolder080 yields the table's rows, ProtectedInstanceHolder099 gives each new
''' command its parameter collection, and ProtectedInstanceHolder003 reads the row column that
''' becomes each parameter value. MainForm also fills its combo boxes through
''' ProtectedInstanceHolder118, clears the path box through ProtectedInstanceHolder079 and disposes
''' itself on close through ProtectedInstanceHolder094.
''' </summary>
Friend NotInheritable Class ProtectedInstanceHolder003
    Friend Shared Function Invoke(row As System.Data.DataRow, columnName As String) As Object
        ' An empty cell comes back as DBNull.Value rather than Nothing, and a column name the
        ' table lacks throws ArgumentException.
        Return row(columnName)
    End Function
End Class


Friend NotInheritable Class ProtectedInstanceHolder011
    Friend Shared Function Invoke(settings As DataDynamics.ActiveReports.PageSettings) As DataDynamics.ActiveReports.Margins
        Return settings.Margins
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder017
    Friend Shared Function Invoke(connection As System.Data.SQLite.SQLiteConnection) As System.Data.ConnectionState
        ' CloseDatabase and other callers can compare this with ConnectionState.Open before they
        ' run a command.
        Return connection.State
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder018
    Friend Shared Function Invoke(dialog As CommonDialog) As DialogResult
        ' The call blocks until the user closes the dialog; the result is usually OK or Cancel.
        Return dialog.ShowDialog()
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder040
    ''' <summary>
    ''' Visual Basic's Replace: every occurrence of find in text, compared as binary.
    ''' </summary>
    Friend Shared Function Run(text As String, find As String, replacement As String) As String
        ' An empty find string returns text unchanged.
        Return Replace(text, find, replacement)
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder042
    Friend Shared Function Invoke(command As System.Data.SQLite.SQLiteCommand) As System.Data.SQLite.SQLiteDataReader
        ' The connection stays busy with this reader until the caller closes or disposes it.
        Return command.ExecuteReader()
    End Function
End Class



Friend NotInheritable Class ProtectedInstanceHolder060
    Friend Shared Function Invoke(report As DataDynamics.ActiveReports.ActiveReport) As DataDynamics.ActiveReports.Document.Document
        Return report.Document
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder061
    Friend Shared Function Invoke(pages As DataDynamics.ActiveReports.Document.PagesCollection, page As DataDynamics.ActiveReports.Document.Page) As Integer
        ' The return value is the zero-based index at which the page was added.
        Return pages.Add(page)
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder064
    Friend Shared Function Invoke(reader As System.Data.SQLite.SQLiteDataReader, columnName As String) As Object
        ' Both members read the named column of the current row, so Read must have returned True
        ' first.
        Return reader(columnName)
    End Function
    Friend Shared Function Execute(reader As System.Data.SQLite.SQLiteDataReader, columnName As String) As Object
        Return reader(columnName)
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder066
    Friend Shared Sub Invoke(target As Control, value As Color)
        target.ForeColor = value
    End Sub
End Class

Friend NotInheritable Class ProtectedInstanceHolder073
    ''' <summary>
    ''' A shallow copy, so later writes to the source row do not change it.
    ''' </summary>
    Friend Shared Function Invoke(values As Array) As Object
        ' Elements that are reference types are shared by both arrays, so only the slots
        ' themselves are independent.
        Return values.Clone()
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder079
    Friend Shared Sub Invoke(target As Control, value As String)
        ' Setting Text raises TextChanged, so clearing the path box in CloseDatabase also runs any
        ' handlers attached to that event.
        target.Text = value
    End Sub
End Class

Friend NotInheritable Class ProtectedInstanceHolder080
    Friend Shared Function Invoke(table As System.Data.DataTable) As System.Data.DataRowCollection
        ' The collection is live, so adding or removing rows while SaveRowsToDatabase iterates it
        ' throws InvalidOperationException.
        Return table.Rows
    End Function
End Class


Friend NotInheritable Class ProtectedInstanceHolder085
    Friend Shared Sub Invoke(dialog As FileDialog, value As String)
        ' The extension is given without its dot and is appended only when the user types a file
        ' name that has none.
        dialog.DefaultExt = value
    End Sub
End Class

Friend NotInheritable Class ProtectedInstanceHolder093
    Friend Shared Sub Invoke(page As DataDynamics.ActiveReports.Document.Page, value As DataDynamics.ActiveReports.Document.Units)
        page.Units = value
    End Sub
End Class

Friend NotInheritable Class ProtectedInstanceHolder094
    Friend Shared Sub Invoke(form As Form)
        ' HandleFormClosing calls this and then PrintHelper09 on the same form, in that order.
        form.Dispose()
    End Sub
End Class

Friend NotInheritable Class ProtectedInstanceHolder096
    Friend Shared Sub Invoke(pages As DataDynamics.ActiveReports.Document.PagesCollection, index As Integer, page As DataDynamics.ActiveReports.Document.Page)
        ' Later pages shift up by one; index must lie between 0 and the current page count.
        pages.Insert(index, page)
    End Sub
End Class

Friend NotInheritable Class ProtectedInstanceHolder099
    Friend Shared Function Invoke(command As System.Data.SQLite.SQLiteCommand) As System.Data.SQLite.SQLiteParameterCollection
        ' SaveRowsToDatabase adds twelve parameters to this collection for every command it
        ' creates.
        Return command.Parameters
    End Function
End Class


Friend NotInheritable Class ProtectedInstanceHolder106
    Friend Shared Sub Invoke(options As DevExpress.Utils.TextOptions, value As DevExpress.Utils.HorzAlignment)
        options.HAlignment = value
    End Sub
End Class

Friend NotInheritable Class ProtectedInstanceHolder109
    Friend Shared Sub Invoke(target As Control, value As Color)
        target.BackColor = value
    End Sub
End Class

Friend NotInheritable Class ProtectedInstanceHolder118
    Friend Shared Function Invoke(items As ComboBox.ObjectCollection, item As Object) As Integer
        ' OnFormLoad ignores the returned index; the SelectedIndex it sets afterwards must be
        ' below the number of items added here.
        Return items.Add(item)
    End Function
End Class

Friend NotInheritable Class ProtectedInstanceHolder127
    Friend Shared Sub Invoke(dialog As FolderBrowserDialog, value As String)
        ' The text appears above the folder tree in the dialog.
        dialog.Description = value
    End Sub
End Class
