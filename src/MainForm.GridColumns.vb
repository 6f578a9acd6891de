' Builds the results grid's layout in one pass. It first rebuilds ResultsGridView's columns as
' twelve columns, then sets view options on the GridView taken from ResultsGrid, then sets fonts,
' row colors, heights and behavior on ResultsGridView. Every field name and heading comes from
' ResourceStrings, and every size, flag and mode comes from IntConstantProvider. Order matters in
' places: the columns are cleared before any is added, and the odd and even row fonts copy the
' font assigned just before them. Integer ids are used in rising steps of four, from 5284 through
' 5572, in the order the settings appear.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SQLite
Imports DevExpress.XtraGrid.Views.Base
Imports System.IO
Imports DevExpress.XtraEditors
Partial Public NotInheritable Class MainForm
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Adds twelve columns in a fixed order. It then sets the options of the grid's view, and
    ''' finally the appearance, fonts and options of ResultsGridView.
    ''' </summary>
    Private Sub InitializeColumns()
        ' Runs before the first FieldColumnAdder call. It is given the collection that
        ' ViewColumnsAccessor returns for ResultsGridView, which is the same accessor every column
        ' below is added through.
        ColumnsClearer.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView))
        ' The first column uses string 10677 for its field and its heading. Every later column
        ' takes its heading from a different string than the field name passed here.
        Dim AddColumn As GridColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(10677))
        ' The With block changes nothing about the calls inside it, because each call passes
        ' AddColumn explicitly. So the settings land on the column FieldColumnAdder just returned,
        ' and the same variable is reassigned for every later column.
        With AddColumn
            ColumnCaption.Invoke(AddColumn, ResourceStrings.GetString(10677))
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(10677))
            ' ExportHelper89 is applied to all twelve columns, each time with its own constant
            ' (5284 here, 5292 for the next, and so on), so each column's value can differ.
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5284))
            ' Each Boolean setting in this method is made by comparing an integer constant with
            ' zero. Any nonzero value, such as 1 or -1, gives True, and only 0 gives False.
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5288) <> 0)
        End With

        ' The adder and ColumnCaption both receive string 2924, while the field name comes from
        ' 1748. The next two columns follow the same split.
        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(2924))
        With AddColumn
            ColumnCaption.Invoke(AddColumn, ResourceStrings.GetString(2924))
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(1748))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5292))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5296) <> 0)
        End With

        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(2899))
        With AddColumn
            ColumnCaption.Invoke(AddColumn, ResourceStrings.GetString(2899))
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2473))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5300))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5304) <> 0)
        End With

        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(2943))
        With AddColumn
            ColumnCaption.Invoke(AddColumn, ResourceStrings.GetString(2943))
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2445))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5308))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5312) <> 0)
        End With

        ' From this column on, ColumnCaption is never called. The adder's string argument (2958
        ' here) is the only string each column gets besides its field name.
        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(2958))
        With AddColumn
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2409))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5316))
            ' FormatTypeSetter and FormatStringSetter both act on the part SharedHolder142 returns
            ' for this column. In each formatted column the type is set first and the string
            ' second.
            FormatTypeSetter.Invoke(SharedHolder142.Invoke(AddColumn), IntConstantProvider.GetInt32(5320))
            ' Five columns share format string 11139: this one, the next three and the last one.
            ' Changing that resource changes all five.
            FormatStringSetter.Invoke(SharedHolder142.Invoke(AddColumn), ResourceStrings.GetString(11139))
            ' The same ProtectedInstanceHolder106 setter is applied through SharedHolder089 to two
            ' different parts of the column, one from SentinelHolder031 and one from
            ' ExportHelper21, each with its own constant. Columns five through twelve all carry
            ' this pair, and the first four carry neither.
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(SentinelHolder031.Invoke(AddColumn)), IntConstantProvider.GetInt32(5324))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(ExportHelper21.Invoke(AddColumn)), IntConstantProvider.GetInt32(5328))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5332) <> 0)
        End With

        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(2977))
        With AddColumn
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2373))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5336))
            FormatTypeSetter.Invoke(SharedHolder142.Invoke(AddColumn), IntConstantProvider.GetInt32(5340))
            FormatStringSetter.Invoke(SharedHolder142.Invoke(AddColumn), ResourceStrings.GetString(11139))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(SentinelHolder031.Invoke(AddColumn)), IntConstantProvider.GetInt32(5344))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(ExportHelper21.Invoke(AddColumn)), IntConstantProvider.GetInt32(5348))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5352) <> 0)
        End With

        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(10698))
        With AddColumn
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2339))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5356))
            FormatTypeSetter.Invoke(SharedHolder142.Invoke(AddColumn), IntConstantProvider.GetInt32(5360))
            FormatStringSetter.Invoke(SharedHolder142.Invoke(AddColumn), ResourceStrings.GetString(11139))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(SentinelHolder031.Invoke(AddColumn)), IntConstantProvider.GetInt32(5364))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(ExportHelper21.Invoke(AddColumn)), IntConstantProvider.GetInt32(5368))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5372) <> 0)
        End With

        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(2994))
        With AddColumn
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2289))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5376))
            FormatTypeSetter.Invoke(SharedHolder142.Invoke(AddColumn), IntConstantProvider.GetInt32(5380))
            FormatStringSetter.Invoke(SharedHolder142.Invoke(AddColumn), ResourceStrings.GetString(11139))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(SentinelHolder031.Invoke(AddColumn)), IntConstantProvider.GetInt32(5384))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(ExportHelper21.Invoke(AddColumn)), IntConstantProvider.GetInt32(5388))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5392) <> 0)
        End With

        ' This column and the next have no format settings. Each instead gets ExportHelper84 with
        ' a value from ColumnValueFactory.Create, which is called once per column rather than
        ' shared, plus SharedHolder119 and a flag on SentinelHolder010.
        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(3013))
        With AddColumn
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2215))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5396))
            ExportHelper84.Invoke(AddColumn, ColumnValueFactory.Create())
            ' In these two columns SharedHolder002 is set before the remaining settings rather
            ' than last, as it is elsewhere. The constants still rise in the order written.
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5400) <> 0)
            SharedHolder119.Invoke(AddColumn, IntConstantProvider.GetInt32(5404))
            ColumnOptionFlagSetter.Invoke(SentinelHolder010.Invoke(AddColumn), IntConstantProvider.GetInt32(5408) <> 0)
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(SentinelHolder031.Invoke(AddColumn)), IntConstantProvider.GetInt32(5412))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(ExportHelper21.Invoke(AddColumn)), IntConstantProvider.GetInt32(5416))
        End With

        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(3036))
        With AddColumn
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2161))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5420))
            ExportHelper84.Invoke(AddColumn, ColumnValueFactory.Create())
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5424) <> 0)
            SharedHolder119.Invoke(AddColumn, IntConstantProvider.GetInt32(5428))
            ColumnOptionFlagSetter.Invoke(SentinelHolder010.Invoke(AddColumn), IntConstantProvider.GetInt32(5432) <> 0)
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(SentinelHolder031.Invoke(AddColumn)), IntConstantProvider.GetInt32(5436))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(ExportHelper21.Invoke(AddColumn)), IntConstantProvider.GetInt32(5440))
        End With

        ' This column gets no caption, format or value settings, only ExportHelper89, the
        ' ProtectedInstanceHolder106 pair and SharedHolder002.
        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(3074))
        With AddColumn
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(11156))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5444))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(SentinelHolder031.Invoke(AddColumn)), IntConstantProvider.GetInt32(5448))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(ExportHelper21.Invoke(AddColumn)), IntConstantProvider.GetInt32(5452))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5456) <> 0)
        End With

        ' The last column repeats the formatted pattern of columns five to eight, using its own
        ' constants 5460 to 5476.
        AddColumn = FieldColumnAdder.Invoke(ViewColumnsAccessor.Invoke(Me.ResultsGridView), ResourceStrings.GetString(3057))
        With AddColumn
            ColumnFieldName.Invoke(AddColumn, ResourceStrings.GetString(2251))
            ExportHelper89.Invoke(AddColumn, IntConstantProvider.GetInt32(5460))
            FormatTypeSetter.Invoke(SharedHolder142.Invoke(AddColumn), IntConstantProvider.GetInt32(5464))
            FormatStringSetter.Invoke(SharedHolder142.Invoke(AddColumn), ResourceStrings.GetString(11139))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(SentinelHolder031.Invoke(AddColumn)), IntConstantProvider.GetInt32(5468))
            ProtectedInstanceHolder106.Invoke(SharedHolder089.Invoke(ExportHelper21.Invoke(AddColumn)), IntConstantProvider.GetInt32(5472))
            SharedHolder002.Invoke(AddColumn, IntConstantProvider.GetInt32(5476) <> 0)
        End With

        ' This view is taken from ResultsGrid and cast to GridView, not read from ResultsGridView. The
        ' option setters in this block go to this view.
        Dim myview As GridView = GridViewCaster.ToGridView(SharedHolder047.Invoke(Me.ResultsGrid))
        With myview
            ' SharedHolder090 is also used in the next block, there on ResultsGridView rather than on
            ' myview.
            Ledger.Invoke(SharedHolder090.Invoke(myview), IntConstantProvider.GetInt32(5480) <> 0)
            ' The six setters starting here go to the object ViewOptionsAccessor returns for
            ' myview, which is fetched again for each call. The three after them go to myview's
            ' selection options.
            SharedHolder049.Invoke(ViewOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5484) <> 0)
            ' ShowFooterSetter is called again near the end with constant 5568 on
            ' ResultsGridView's options. If myview and ResultsGridView are the same view, that
            ' later value is the one that remains.
            ShowFooterSetter.Invoke(ViewOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5488) <> 0)
            ShowGroupPanelSetter.Invoke(ViewOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5492) <> 0)
            ExportHelper41.Invoke(ViewOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5496) <> 0)
            ExportHelper06.Invoke(ViewOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5500) <> 0)
            SharedHolder080.Invoke(ViewOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5504) <> 0)
            SentinelHolder037.Invoke(SelectionOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5508) <> 0)
            ' ExportHelper27 and FocusRectStyleSetter take the integer constant directly rather
            ' than a Boolean, so the stored number itself is passed on.
            ExportHelper27.Invoke(SelectionOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5512))
            SelectionFlagSetter.Invoke(SelectionOptionsAccessor.Invoke(myview), IntConstantProvider.GetInt32(5516) <> 0)
            FocusRectStyleSetter.Invoke(myview, IntConstantProvider.GetInt32(5520))
            ' This runs after every option setter in the block, but it is given ResultsGridView, not
            ' myview.
            ViewUpdater.Invoke(Me.ResultsGridView)
        End With

        With Me.ResultsGridView
            ' Name string 821 is also passed for the group fonts below. Changing that resource affects all
            ' three created values.
            AppearanceFontSetter.Invoke(ExportHelper46.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView)), FontFactory.Create(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(5524)))
            AppearanceFontSetter.Invoke(OddRowAppearanceAccessor.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView)), AppearanceFontReader.Invoke(ExportHelper46.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView))))
            AppearanceFontSetter.Invoke(EvenRowAppearanceAccessor.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView)), AppearanceFontReader.Invoke(ExportHelper46.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView))))
            ' Group row and group footer fonts are created separately, each with a size constant
            ' and a third integer constant. They can therefore differ from the base font and from
            ' each other.
            AppearanceFontSetter.Invoke(GroupRowAppearanceAccessor.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView)), FontFactory.Create(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(5528), IntConstantProvider.GetInt32(5532)))
            AppearanceFontSetter.Invoke(GroupFooterAppearanceAccessor.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView)), FontFactory.Create(ResourceStrings.GetString(821), IntConstantProvider.GetSingle(5536), IntConstantProvider.GetInt32(5540)))
            ' Odd rows take their back color from PrintHelper03.Run and even rows from
            ' WhiteSmokeColorProvider.Create, so the two row kinds are colored from separate
            ' sources.
            AppearanceBackColorSetter.Invoke(OddRowAppearanceAccessor.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView)), PrintHelper03.Run())
            AppearanceBackColorSetter.Invoke(EvenRowAppearanceAccessor.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView)), WhiteSmokeColorProvider.Create())
            RowHeightSetter.Invoke(Me.ResultsGridView, IntConstantProvider.GetInt32(5544))
            ColumnPanelRowHeightSetter.Invoke(Me.ResultsGridView, IntConstantProvider.GetInt32(5548))
            ' This acts on the same ExportHelper46 part that the odd and even row fonts read from, and it runs
            ' after those two reads.
            WordWrapSetter.Invoke(SharedHolder089.Invoke(ExportHelper46.Invoke(ViewAppearanceAccessor.Invoke(Me.ResultsGridView))), IntConstantProvider.GetInt32(5552))
            ' All three settings here go through SharedHolder090 on ResultsGridView. The first is
            ' a Boolean made from 5556, and the other two pass their integer constants unchanged.
            BehaviorReadOnlySetter.Invoke(SharedHolder090.Invoke(Me.ResultsGridView), IntConstantProvider.GetInt32(5556) <> 0)
            EditorShowModeSetter.Invoke(SharedHolder090.Invoke(Me.ResultsGridView), IntConstantProvider.GetInt32(5560))
            AllowAddRowsSetter.Invoke(SharedHolder090.Invoke(Me.ResultsGridView), IntConstantProvider.GetInt32(5564))
            ShowFooterSetter.Invoke(ViewOptionsAccessor.Invoke(Me.ResultsGridView), IntConstantProvider.GetInt32(5568) <> 0)
            ' This is the last setting and uses the highest constant, 5572, which ends the rising
            ' id sequence.
            GroupFooterShowModeSetter.Invoke(ViewOptionsAccessor.Invoke(Me.ResultsGridView), IntConstantProvider.GetInt32(5572))
        End With

    End Sub

End Class
