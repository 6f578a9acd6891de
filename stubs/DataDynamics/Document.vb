' Stand-in for the ActiveReports document (DataDynamics.ActiveReports.Document), written from the
' program's calls: a document holding pages of a given paper size. A page draws only its
' white background.
Namespace DataDynamics.ActiveReports.Document

    Public Class Document
        Implements IDisposable

        Public ReadOnly Property Pages As New PagesCollection

        Public Sub Dispose() Implements IDisposable.Dispose
            Pages.Clear()
        End Sub
    End Class

    Public Class PagesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Page)

        Public Shadows Function Add(page As Page) As Integer
            MyBase.Add(page)
            Return Count - 1
        End Function
    End Class

    Public Class Page
        ' The paper size in inches.
        Friend ReadOnly WidthInches As Single
        Friend ReadOnly HeightInches As Single

        Public Property Units As Units

        Friend Sub New(settings As Global.DataDynamics.ActiveReports.PageSettings)
            WidthInches = settings.PaperWidth
            HeightInches = settings.PaperHeight
            If settings.Orientation = PageOrientation.Landscape AndAlso WidthInches < HeightInches Then
                WidthInches = settings.PaperHeight
                HeightInches = settings.PaperWidth
            End If
        End Sub

        ''' <summary>The page's width in its Units.</summary>
        Public ReadOnly Property Width As Single
            Get
                Return WidthInches * PerInch()
            End Get
        End Property

        ''' <summary>The page's height in its Units.</summary>
        Public ReadOnly Property Height As Single
            Get
                Return HeightInches * PerInch()
            End Get
        End Property

        Private Function PerInch() As Single
            Select Case Units
                Case Units.Centimeters
                    Return 2.54!
                Case Units.Pixels
                    Return 96
                Case Else
                    Return 1
            End Select
        End Function

        Public Sub Draw(graphics As System.Drawing.Graphics, bounds As System.Drawing.RectangleF)
            ' Only the white background is filled, unlike ActiveReports, where a page's Draw
            ' renders its content into the bounds.
            graphics.FillRectangle(System.Drawing.Brushes.White, bounds)
        End Sub
    End Class

    Public Enum Units
        Inches
        Centimeters
        Pixels
    End Enum

    Public Enum PageOrientation
        [Default]
        Portrait
        Landscape
    End Enum

End Namespace
