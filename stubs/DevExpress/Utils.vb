' Stand-in for DevExpress.Utils, which no package registry serves: the appearance and format
' settings that the editors and the grid hold.
Imports System.Drawing

Namespace DevExpress.Utils
    Public Class AppearanceObject
        Private ReadOnly _options As New AppearanceOptions()
        Private ReadOnly _textOptions As New TextOptions()

        ''' <summary>The font of every appearance that sets none of its own.</summary>
        Public Shared Property DefaultFont As Font

        Public Property BackColor As Color

        Public Property Font As Font

        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return _options
            End Get
        End Property

        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return _textOptions
            End Get
        End Property
    End Class

    Public Class AppearanceObjectEx
        Inherits AppearanceObject
    End Class

    ''' <summary>Which of an appearance's values are in force.</summary>
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseFont As Boolean
    End Class

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    ''' <summary>Which mouse action opens a cell's editor.</summary>
    Public Enum EditorShowMode
        [Default]
    End Enum

    ''' <summary>How a value is shown: FormatString is a .NET format, bare ("n2") or composite ("{0:n2}").</summary>
    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Enum FormatType
        None
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Class TextOptions
        Public Property HAlignment As HorzAlignment
        Public Property WordWrap As WordWrap
    End Class

    Public Enum WordWrap
        [Default]
    End Enum
End Namespace
