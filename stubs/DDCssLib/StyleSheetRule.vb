' Stand-in for DDCssLib, the style sheet library that ActiveReports uses, written from the
' program's calls: a named style rule, optionally based on another style.
Namespace DDCssLib

    Public Class StyleSheetRule
        Public Sub New(style As String, name As String)
        End Sub

        Public Sub New(style As String, name As String, baseName As String)
        End Sub
    End Class

End Namespace
