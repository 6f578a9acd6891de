' Stand-in for DataDynamics ActiveReports, which no package registry serves: a plain report
' engine written from the program's calls. It lays out and renders nothing; it holds what the
' reports set on their sections and controls, raises the report's events in the order a run
' takes, and leaves one page per run in the report's Document.
Namespace DataDynamics.ActiveReports

    Public Class ActiveReport
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Class FetchEventArgs
            Inherits EventArgs
            Public Property EOF As Boolean = True
        End Class

        Public Delegate Sub FetchEventHandler(sender As Object, eArgs As FetchEventArgs)

        Public Event ReportStart As EventHandler
        Public Event FetchData As FetchEventHandler
        Public Event PageStart As EventHandler

        Public Property MasterReport As Boolean
        Public Property PrintWidth As Single
        Public ReadOnly Property PageSettings As New PageSettings
        Public ReadOnly Property Sections As New SectionCollection
        Public ReadOnly Property StyleSheet As New StyleSheet
        Public ReadOnly Property Document As New Global.DataDynamics.ActiveReports.Document.Document

        Public Shared Function CmToInch(centimeters As Single) As Single
            Return centimeters / 2.54!
        End Function

        ''' <summary>
        ''' Runs the report: ReportStart, the first FetchData, PageStart and the page header's
        ''' Format, then the detail's Format for each record until a FetchData handler sets EOF,
        ''' then the page footer's Format. With no FetchData handler the detail
        ''' prints once. The document gets one page of the paper size.
        ''' </summary>
        Public Sub Run()
            Document.Pages.Clear()
            RaiseEvent ReportStart(Me, EventArgs.Empty)
            Dim more As Boolean = Fetch(True)
            RaiseEvent PageStart(Me, EventArgs.Empty)
            FormatSections(Of PageHeader)()
            Do While more
                FormatSections(Of Detail)()
                more = Fetch(False)
            Loop
            FormatSections(Of PageFooter)()
            ' Whatever the number of detail records, Pages.Count is 1 after each run in this stub,
            ' unlike ActiveReports, which adds pages as the content fills them.
            Document.Pages.Add(New Global.DataDynamics.ActiveReports.Document.Page(PageSettings))
        End Sub

        Private Function Fetch(first As Boolean) As Boolean
            If FetchDataEvent Is Nothing Then Return first
            Dim args As New FetchEventArgs
            RaiseEvent FetchData(Me, args)
            Return Not args.EOF
        End Function

        Private Sub FormatSections(Of T As Section)()
            For Each s As Section In Sections
                If TypeOf s Is T Then s.OnFormat()
            Next
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class Section
        Inherits System.ComponentModel.Component

        Public Event Format As EventHandler

        Public Property Name As String
        Public Property Height As Single
        Public ReadOnly Property Controls As New ControlCollection

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnSpacing As Single
        Public Property KeepTogether As Boolean
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class SectionCollection
        Inherits System.Collections.ObjectModel.Collection(Of Section)
    End Class

    Public Class ControlCollection
        Inherits System.Collections.ObjectModel.Collection(Of ARControl)

        Public Sub AddRange(controls As ARControl())
            For Each c As ARControl In controls
                Add(c)
            Next
        End Sub
    End Class

    Public Class StyleSheet
        Inherits System.Collections.ObjectModel.Collection(Of Global.DDCssLib.StyleSheetRule)
    End Class

    Public Class ARControl
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Public Property Visible As Boolean = True

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextBox
        Inherits ARControl

        Private _value As Object

        Public Property Text As String
        Public Property Style As String
        Public Property MultiLine As Boolean = True
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean

        ''' <summary>The value printed; setting it sets Text to its text.</summary>
        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                Text = Convert.ToString(value)
            End Set
        End Property
    End Class

    Public Class Label
        Inherits ARControl
        Public Property Text As String
        Public Property Style As String
        Public Property HyperLink As String
        Public Property MultiLine As Boolean = True
    End Class

    Public Class Line
        Inherits ARControl
        Public Property X1 As Single
        Public Property X2 As Single
        Public Property Y1 As Single
        Public Property Y2 As Single
        Public Property LineWeight As Single = 1
        Public Property LineStyle As LineStyle
    End Class

    Public Class Shape
        Inherits ARControl
        Public Property Style As ShapeType
        Public Property RoundingRadius As Single
    End Class

    Public Class Picture
        Inherits ARControl
        Public Property ImageData As System.IO.Stream
        Public Property Image As System.Drawing.Image
        Public Property SizeMode As SizeModes
    End Class

    Public Class CrossSectionBox
        Inherits ARControl
        Public Property Bottom As Single
        Public Property Right As Single
        Public Property LineWeight As Single = 1
        Public Property Radius As Single
    End Class

    Public Class CrossSectionLine
        Inherits ARControl
        Public Property Bottom As Single
        Public Property LineWeight As Single = 1
    End Class

    Public Enum LineStyle
        Solid
        Dash
    End Enum

    Public Enum ShapeType
        Rectangle
        RoundRect
    End Enum

    Public Enum SizeModes
        Clip
        Stretch
    End Enum

    Public Class PageSettings
        Public ReadOnly Property Margins As New Margins
        Public Property Orientation As Global.DataDynamics.ActiveReports.Document.PageOrientation
        Public Property PaperKind As System.Drawing.Printing.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Public Property PaperWidth As Single = 8.5!
        Public Property PaperHeight As Single = 11
    End Class

    Public Class Margins
        Public Property Top As Single = 1
        Public Property Bottom As Single = 1
        Public Property Left As Single = 1
        Public Property Right As Single = 1
    End Class

End Namespace
