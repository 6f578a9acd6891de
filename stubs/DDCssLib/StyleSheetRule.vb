' Stand-in for DDCssLib, the style sheet library that ActiveReports uses, written from the
' program's calls: a named style rule, optionally based on another style.
Namespace DDCssLib

    Public Class StyleSheetRule
        Public ReadOnly Property Style As String
        Public ReadOnly Property Name As String
        Public ReadOnly Property BaseName As String

        Public Sub New(style As String, name As String)
            Me.New(style, name, Nothing)
        End Sub

        Public Sub New(style As String, name As String, baseName As String)
            Me.Style = style
            Me.Name = name
            Me.BaseName = baseName
        End Sub
    End Class

End Namespace
