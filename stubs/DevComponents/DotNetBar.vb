' Stand-in for DevComponents DotNetBar, which no package registry serves: plain Windows Forms
' controls under the names the program uses.
Namespace DevComponents.DotNetBar
    Public Class Bar
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    ''' <summary>A toolbar button; clicking it raises Click.</summary>
    Public Class ButtonItem
        Inherits ToolStripButton
    End Class

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
    End Enum

    Public Enum eStyle
        Office2007Blue
    End Enum

    Public Enum eTabStripAlignment
        Top
        Left
        Bottom
        Right
    End Enum

    ''' <summary>The look of a control's background.</summary>
    Public Class ElementStyle
        Public Property CornerType As eCornerType
    End Class

    Public Class LabelItem
        Inherits ToolStripLabel
    End Class

    Public Class LabelX
        Inherits Label
    End Class

    ''' <summary>Holds the program's look; setting it draws every toolbar with the matching renderer.</summary>
    Public Class StyleManager
        Inherits System.ComponentModel.Component
        Private _managerStyle As eStyle

        Public Property ManagerStyle As eStyle
            Get
                Return _managerStyle
            End Get
            Set(value As eStyle)
                _managerStyle = value
                ToolStripManager.Renderer = New Rendering.Office2007Renderer()
            End Set
        End Property
    End Class

    ''' <summary>Tabs whose pages are SuperTabControlPanels, each shown by its SuperTabItem.</summary>
    Public Class SuperTabControl
        Inherits TabControl

        Public Shadows Property SelectedTab As SuperTabItem
            Get
                Dim panel As SuperTabControlPanel = TryCast(MyBase.SelectedTab, SuperTabControlPanel)
                Return If(panel Is Nothing, Nothing, panel.TabItem)
            End Get
            Set(value As SuperTabItem)
                Dim page As TabPage = If(value Is Nothing, Nothing, TryCast(value.AttachedControl, TabPage))
                If page IsNot Nothing AndAlso TabPages.Contains(page) Then MyBase.SelectedTab = page
            End Set
        End Property

        Public Property SelectedTabIndex As Integer
            Get
                Return SelectedIndex
            End Get
            Set(value As Integer)
                SelectedIndex = value
            End Set
        End Property

        Public Property TabStripAlignment As eTabStripAlignment
            Get
                Return CType(Alignment, eTabStripAlignment)
            End Get
            Set(value As eTabStripAlignment)
                Select Case value
                    Case eTabStripAlignment.Left : Alignment = TabAlignment.Left
                    Case eTabStripAlignment.Bottom : Alignment = TabAlignment.Bottom
                    Case eTabStripAlignment.Right : Alignment = TabAlignment.Right
                    Case Else : Alignment = TabAlignment.Top
                End Select
            End Set
        End Property
    End Class

    ''' <summary>The page of one tab.</summary>
    Public Class SuperTabControlPanel
        Inherits TabPage
        Private _tabItem As SuperTabItem

        Public Property TabItem As SuperTabItem
            Get
                Return _tabItem
            End Get
            Set(value As SuperTabItem)
                _tabItem = value
                If value IsNot Nothing AndAlso value.AttachedControl IsNot Me Then value.AttachedControl = Me
            End Set
        End Property
    End Class

    ''' <summary>The tab of one page; its Text is the page's caption.</summary>
    Public Class SuperTabItem
        Inherits System.ComponentModel.Component
        Private _attachedControl As Control
        Private _text As String = ""

        Public Property AttachedControl As Control
            Get
                Return _attachedControl
            End Get
            Set(value As Control)
                _attachedControl = value
                Dim panel As SuperTabControlPanel = TryCast(value, SuperTabControlPanel)
                If panel IsNot Nothing AndAlso panel.TabItem IsNot Me Then panel.TabItem = Me
                If value IsNot Nothing AndAlso _text.Length > 0 Then value.Text = _text
            End Set
        End Property

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                If _attachedControl IsNot Nothing Then _attachedControl.Text = _text
            End Set
        End Property
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Class ProgressBarX
        Inherits ProgressBar
        Private ReadOnly _backgroundStyle As New ElementStyle()

        Public ReadOnly Property BackgroundStyle As ElementStyle
            Get
                Return _backgroundStyle
            End Get
        End Property

        ''' <summary>The DotNetBar look; the bar is drawn by Windows Forms whatever it says.</summary>
        Public Shadows Property Style As eDotNetBarStyle
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Rendering
    ''' <summary>Draws toolbars in the Office 2007 look that StyleManager sets.</summary>
    Public Class Office2007Renderer
        Inherits ToolStripProfessionalRenderer
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Metro
    Public Class MetroToolbar
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
