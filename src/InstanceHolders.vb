''' <summary>
''' Each class wraps one library call or constructor in a single Shared member and passes its
''' arguments straight through, so code elsewhere reaches processes, file streams, dialogs, drawing
''' objects, conversions, string helpers and late-bound indexing through these names. None of the
''' classes has fields or calls another, so they share no state and can be called in any order.
''' </summary>
Friend NotInheritable Class InstanceHolder001
    ''' <summary>
    ''' Opens the file or folder with the program the system gives it.
    ''' </summary>
    Friend Shared Sub Run(path As String)
        ' The Process object that Start returns is dropped, so the caller cannot wait on or
        ' inspect the program that was opened.
        Process.Start(path)
    End Sub
End Class
Friend NotInheritable Class InstanceHolder006
    Friend Shared Function [Call](path As String, append As Boolean) As System.IO.StreamWriter
        ' With append True, text is added after the file's current end; with False, the file is
        ' overwritten. A missing file is created either way, and the caller must dispose the
        ' writer.
        Return New System.IO.StreamWriter(path, append)
    End Function
End Class
Friend NotInheritable Class InstanceHolder010
    Friend Shared Function [Call](path As String) As System.IO.StreamReader
        ' Throws FileNotFoundException for a missing file, and the caller owns and must dispose
        ' the reader.
        Return New System.IO.StreamReader(path)
    End Function
End Class
Friend NotInheritable Class InstanceHolder012
    Friend Shared Function Run() As String
        Return My.Computer.Info.OSFullName
    End Function
End Class
Friend NotInheritable Class InstanceHolder019
    Friend Shared Function Run() As DataDynamics.ActiveReports.Document.Document
        Return New DataDynamics.ActiveReports.Document.Document()
    End Function
End Class
Friend NotInheritable Class InstanceHolder020
    Friend Shared Function Execute() As OpenFileDialog
        Return New OpenFileDialog()
    End Function
End Class
Friend NotInheritable Class InstanceHolder030
    Friend Shared Function Invoke(handle As RuntimeTypeHandle) As Type
        Return Type.GetTypeFromHandle(handle)
    End Function
End Class
Friend NotInheritable Class InstanceHolder044
    Friend Shared Function Run(color As Color) As SolidBrush
        ' The brush is a GDI+ resource that the caller must dispose.
        Return New SolidBrush(color)
    End Function
End Class
Friend NotInheritable Class InstanceHolder047
    Friend Shared Function Invoke(value As Object) As Decimal
        ' Nothing becomes 0, while DBNull.Value or unparsable text throws InvalidCastException.
        Return CDec(value)
    End Function
End Class
Friend NotInheritable Class InstanceHolder054
    ''' <summary>
    ''' Late-bound index: instance(arguments), with the type of instance known only at run time.
    ''' </summary>
    Friend Shared Function Invoke(instance As Object, arguments As Object(), argumentNames As String()) As Object
        Return Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateIndexGet(instance, arguments, argumentNames)
    End Function
End Class
Friend NotInheritable Class InstanceHolder063
    Friend Shared Function Run() As FolderBrowserDialog
        Return New FolderBrowserDialog()
    End Function
End Class
Friend NotInheritable Class InstanceHolder081
    ''' <summary>
    ''' Matches keys without regard to case.
    ''' </summary>
    Friend Shared Function [Call]() As StringComparer
        ' Compares without using the current culture, so "Abc" and "aBC" count as the same key.
        Return StringComparer.InvariantCultureIgnoreCase
    End Function
End Class
Friend NotInheritable Class InstanceHolder088
    Friend Shared Function Invoke(first As String, second As String, third As String, fourth As String) As String
        Return String.Concat(first, second, third, fourth)
    End Function
End Class
Friend NotInheritable Class InstanceHolder095
    Friend Shared Function Invoke() As DataTable
        Return New DataTable()
    End Function
End Class
Friend NotInheritable Class InstanceHolder108
    Friend Shared Function Create() As Color
        Return Color.Navy
    End Function
End Class
Friend NotInheritable Class InstanceHolder123
    Friend Shared Function Invoke(expression As String, find As String, replacement As String, start As Integer, count As Integer, compare As CompareMethod) As String
        ' The result starts at start, so text before it is dropped: ("abcabc", "b", "x", 3, -1)
        ' gives "caxc".
        Return Replace(expression, find, replacement, start, count, compare)
    End Function
End Class
Friend NotInheritable Class InstanceHolder125
    Friend Shared Function Invoke(value As Integer) As String
        Return value.ToString()
    End Function
End Class
Friend NotInheritable Class InstanceHolder130
    Friend Shared Function Execute(text As String) As ToolStripButton
        Return New ToolStripButton(text)
    End Function
End Class
Friend NotInheritable Class InstanceHolder131
    Friend Shared Function Run(value As Object) As Boolean
        ' Returns True only for Nothing, so DBNull.Value gives False.
        Return IsNothing(value)
    End Function
End Class
