''' <summary>
''' Each class wraps one framework call and keeps no state, so callers get that call's result and
''' exceptions unchanged. MainForm uses these wrappers in its shown code: HandleFormClosing passes
''' the form to PrintHelper09 after disposing it, and OnFormLoad hands its bold font to
''' PrintHelper22.
''' </summary>
Friend NotInheritable Class PrintHelper03
    Friend Shared Function Run() As Color
        Return Color.LightYellow
    End Function
End Class
Friend NotInheritable Class PrintHelper04
    ''' <summary>
    ''' The = comparison of two Object values; textCompare True ignores case.
    ''' </summary>
    Friend Shared Function Run(left As Object, right As Object, textCompare As Boolean) As Boolean
        ' The result is a Boolean rather than an Object, so it can drive an If directly; number
        ' and string operands follow Visual Basic's conversion rules for =.
        Return Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(left, right, textCompare)
    End Function
End Class
Friend NotInheritable Class PrintHelper05
    Friend Shared Function Invoke() As Date
        Return Date.Today
    End Function
End Class
Friend NotInheritable Class PrintHelper09
    Friend Shared Sub Run(target As Object)
        ' Only the finalizer of target is skipped; nothing is freed here, and a Nothing target
        ' throws ArgumentNullException.
        GC.SuppressFinalize(target)
    End Sub
End Class
Friend NotInheritable Class PrintHelper12
    Friend Shared Function Run(command As System.Data.SQLite.SQLiteCommand) As System.Data.SQLite.SQLiteDataAdapter
        ' The command becomes the adapter's SelectCommand, so a later Fill runs exactly that
        ' command text.
        Return New System.Data.SQLite.SQLiteDataAdapter(command)
    End Function
End Class
Friend NotInheritable Class PrintHelper14
    Friend Shared Sub [Call](ex As Exception)
        ' Both members do the same thing: they record ex in the Err object, so Err.Number and
        ' Err.Description report it afterwards.
        Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex)
    End Sub
    Friend Shared Sub Run(ex As Exception)
        Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex)
    End Sub
End Class
Friend NotInheritable Class PrintHelper15
    Friend Shared Function Create() As Color
        Return Color.SteelBlue
    End Function
End Class
Friend NotInheritable Class PrintHelper16
    Friend Shared Function Run(width As Integer, height As Integer) As Bitmap
        ' A width or height of zero or less throws ArgumentException.
        Return New Bitmap(width, height)
    End Function
End Class
Friend NotInheritable Class PrintHelper22
    ''' <summary>
    ''' Sets the font that DevExpress controls use when their own appearance sets none.
    ''' </summary>
    Friend Shared Sub Run(font As Font)
        ' The property is Shared, so the font reaches every DevExpress control in the process, not
        ' only MainForm.
        DevExpress.Utils.AppearanceObject.DefaultFont = font
    End Sub
End Class
Friend NotInheritable Class PrintHelper24
    Friend Shared Sub [Call](message As String)
        Trace.WriteLine(message)
    End Sub
End Class
Friend NotInheritable Class PrintHelper27
    Friend Shared Function [Call](format As String, arg0 As Object) As String
        ' A format that names an index above 0 throws FormatException, because only one argument
        ' is supplied.
        Return String.Format(format, arg0)
    End Function
End Class
Friend NotInheritable Class PrintHelper31
    ''' <summary>
    ''' Throws OutOfMemoryException when the file is no image, FileNotFoundException when absent.
    ''' </summary>
    Friend Shared Function Execute(path As String) As Image
        ' The file stays locked until the returned image is disposed.
        Return Image.FromFile(path)
    End Function
End Class
Friend NotInheritable Class PrintHelper35
    Friend Shared Function Invoke(text As String, length As Integer) As String
        ' A length longer than text returns the whole text, and a negative length throws
        ' ArgumentException.
        Return Left(text, length)
    End Function
End Class
Friend NotInheritable Class PrintHelper37
    Friend Shared Function [Call](pattern As String, options As System.Text.RegularExpressions.RegexOptions) As System.Text.RegularExpressions.Regex
        ' The pattern is parsed here, so an invalid pattern throws ArgumentException at
        ' construction rather than at match time.
        Return New System.Text.RegularExpressions.Regex(pattern, options)
    End Function
End Class
