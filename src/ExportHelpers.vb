''' <summary>
''' Thin static wrappers, each forwarding one property read or write, or one method call, to a
''' DevExpress grid, ActiveReports, SQLite, DataRow, Windows Forms or Hashtable object and returning
''' its result unchanged. None of them keeps state, so the order of calls between them does not
''' matter. EntryForm reads every box's text through ExportHelper07, moves focus with ExportHelper18
''' and the caret with ExportHelper66. It also checks the row count with ExportHelper10 before
''' taking a row with ExportHelper48, and runs its save command with ExportHelper31.
''' </summary>
Friend NotInheritable Class ExportHelper04
    ''' <summary>
    ''' Hashtable.Add: throws when the key is already present.
    ''' </summary>
    Friend Shared Sub Invoke(table As System.Collections.Hashtable, key As Object, value As Object)
        table.Add(key, value)
    End Sub
End Class

Friend NotInheritable Class ExportHelper06
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsView, value As Boolean)
        ' True lets the view apply its even-row appearance to alternate rows, and False turns that
        ' styling off.
        options.EnableAppearanceEvenRow = value
    End Sub
End Class

Friend NotInheritable Class ExportHelper07
    ''' <summary>
    ''' Returns the raw text, neither parsed nor trimmed, so callers such as SaveUserToDatabase
    ''' convert it themselves.
    ''' </summary>
    Friend Shared Function Invoke(source As Control) As String
        Return source.Text
    End Function
End Class

Friend NotInheritable Class ExportHelper10
    ''' <summary>
    ''' LoadRecords compares this count with a constant before reading a row, so ExportHelper48 is
    ''' not asked for a row that an empty table lacks.
    ''' </summary>
    Friend Shared Function Invoke(rows As System.Data.DataRowCollection) As Integer
        Return rows.Count
    End Function
End Class

Friend NotInheritable Class ExportHelper12
    Friend Shared Function Invoke(page As DataDynamics.ActiveReports.Document.Page) As Single
        Return page.Width
    End Function
End Class



Friend NotInheritable Class ExportHelper18
    Friend Shared Function Invoke(target As Control) As Boolean
        ' Focus returns False when the control cannot take focus, for example while it is hidden
        ' or disabled. Every caller in EntryForm ignores the result.
        Return target.Focus()
    End Function
End Class

Friend NotInheritable Class ExportHelper21
    Friend Shared Function Invoke(column As DevExpress.XtraGrid.Columns.GridColumn) As DevExpress.Utils.AppearanceObjectEx
        Return column.AppearanceHeader
    End Function
End Class



Friend NotInheritable Class ExportHelper27
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsSelection, value As DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode)
        options.MultiSelectMode = value
    End Sub
End Class


Friend NotInheritable Class ExportHelper31
    ''' <summary>
    ''' Returns the number of rows changed; SaveUserToDatabase discards it.
    ''' </summary>
    Friend Shared Function Invoke(command As System.Data.SQLite.SQLiteCommand) As Integer
        Return command.ExecuteNonQuery()
    End Function
End Class

Friend NotInheritable Class ExportHelper33
    Friend Shared Sub Invoke(view As DevExpress.XtraGrid.Views.Grid.GridView, rowHandle As Integer)
        ' Takes a grid row handle, which is not the same as an index into the data source.
        view.FocusedRowHandle = rowHandle
    End Sub
End Class

Friend NotInheritable Class ExportHelper36
    Friend Shared Sub Invoke(writer As System.IO.StreamWriter, line As String)
        ' WriteLine adds the writer's line terminator after the text.
        writer.WriteLine(line)
    End Sub
End Class

Friend NotInheritable Class ExportHelper37
    Friend Shared Function Invoke(pages As DataDynamics.ActiveReports.Document.PagesCollection, index As Integer) As DataDynamics.ActiveReports.Document.Page
        Return pages(index)
    End Function
End Class

Friend NotInheritable Class ExportHelper41
    Friend Shared Sub Invoke(options As DevExpress.XtraGrid.Views.Grid.GridOptionsView, value As Boolean)
        options.ColumnAutoWidth = value
    End Sub
End Class


Friend NotInheritable Class ExportHelper46
    Friend Shared Function Invoke(appearances As DevExpress.XtraGrid.Views.Grid.GridViewAppearances) As DevExpress.Utils.AppearanceObject
        Return appearances.HeaderPanel
    End Function
End Class


Friend NotInheritable Class ExportHelper48
    Friend Shared Function Invoke(rows As System.Data.DataRowCollection, index As Integer) As System.Data.DataRow
        ' Reads by position, so the caller must first know the collection has a row at that index.
        Return rows(index)
    End Function
End Class



Friend NotInheritable Class ExportHelper53
    Friend Shared Sub Invoke(dialog As FileDialog, value As String)
        dialog.InitialDirectory = value
    End Sub
End Class


Friend NotInheritable Class ExportHelper58
    Friend Shared Sub Invoke(form As Form, value As FormWindowState)
        form.WindowState = value
    End Sub
End Class

Friend NotInheritable Class ExportHelper66
    Friend Shared Sub Invoke(target As TextBox, value As Integer)
        ' OnFormLoad sets this after the fields are filled or cleared, so the caret position
        ' applies to the final text.
        target.SelectionStart = value
    End Sub
End Class


Friend NotInheritable Class ExportHelper74
    Friend Shared Function Invoke(image As Image) As Integer
        Return image.Width
    End Function
End Class

Friend NotInheritable Class ExportHelper77
    Friend Shared Function Invoke(report As DataDynamics.ActiveReports.ActiveReport) As DataDynamics.ActiveReports.PageSettings
        ' Returns the report's own PageSettings object, so a paper size set through ExportHelper79
        ' applies to that report.
        Return report.PageSettings
    End Function
End Class

Friend NotInheritable Class ExportHelper79
    Friend Shared Sub Invoke(settings As DataDynamics.ActiveReports.PageSettings, value As System.Drawing.Printing.PaperKind)
        settings.PaperKind = value
    End Sub
End Class

Friend NotInheritable Class ExportHelper81
    Friend Shared Sub Invoke(target As DataDynamics.ActiveReports.TextBox, value As String)
        target.Text = value
    End Sub
    ''' <summary>
    ''' Execute and Apply do exactly what Invoke does, so any of the three can be used.
    ''' </summary>
    Friend Shared Sub Execute(target As DataDynamics.ActiveReports.TextBox, value As String)
        target.Text = value
    End Sub
    Friend Shared Sub Apply(target As DataDynamics.ActiveReports.TextBox, value As String)
        target.Text = value
    End Sub
End Class

Friend NotInheritable Class ExportHelper84
    Friend Shared Sub Invoke(column As DevExpress.XtraGrid.Columns.GridColumn, value As DevExpress.XtraEditors.Repository.RepositoryItem)
        ' Sets the in-place editor used for this column's cells.
        column.ColumnEdit = value
    End Sub
End Class

Friend NotInheritable Class ExportHelper87
    ''' <summary>
    ''' Returns the list's live Items collection, so adding to it changes the combo box directly.
    ''' </summary>
    Friend Shared Function Invoke(list As ComboBox) As ComboBox.ObjectCollection
        Return list.Items
    End Function
End Class

Friend NotInheritable Class ExportHelper89
    Friend Shared Sub Invoke(column As DevExpress.XtraGrid.Columns.GridColumn, value As Integer)
        column.Width = value
    End Sub
End Class

Friend NotInheritable Class ExportHelper96
    Friend Shared Sub Invoke(table As System.Collections.Hashtable)
        ' Empties the table, after which ExportHelper04 can add the same keys again without a
        ' duplicate-key error.
        table.Clear()
    End Sub
End Class
