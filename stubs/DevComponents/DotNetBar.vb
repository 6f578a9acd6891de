' Stand-in for DevComponents DotNetBar, which no package registry serves: plain Windows Forms
' controls under the names the program uses.
Namespace DevComponents.DotNetBar
    Public Class Bar
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    ''' <summary>Something a DotNetBar container holds.</summary>
    Public MustInherit Class BaseItem
        Inherits System.ComponentModel.Component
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

    ''' <summary>In the order of Windows Forms' TabAlignment, so one converts to the other.</summary>
    Public Enum eTabStripAlignment
        Top
        Bottom
        Left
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

    ''' <summary>The items of a container; a SuperTabItem added to a SuperTabControl's Tabs makes its page a tab there.</summary>
    Public Class SubItemsCollection
        Inherits System.Collections.CollectionBase
        Private ReadOnly _owner As Control

        Friend Sub New(owner As Control)
            _owner = owner
        End Sub

        Public Function Add(item As BaseItem) As Integer
            Return List.Add(item)
        End Function

        Protected Overrides Sub OnInsertComplete(index As Integer, value As Object)
            Dim tab As SuperTabItem = TryCast(value, SuperTabItem)
            Dim tabs As TabControl = TryCast(_owner, TabControl)
            Dim page As TabPage = If(tab Is Nothing, Nothing, TryCast(tab.AttachedControl, TabPage))
            If tabs IsNot Nothing AndAlso page IsNot Nothing AndAlso Not tabs.TabPages.Contains(page) Then tabs.TabPages.Add(page)
        End Sub
    End Class

    ''' <summary>Holds the program's look.</summary>
    Public Class StyleManager
        Inherits System.ComponentModel.Component
    End Class

    ''' <summary>Tabs whose pages are SuperTabControlPanels, each shown by its SuperTabItem.</summary>
    Public Class SuperTabControl
        Inherits TabControl
        Private ReadOnly _tabs As SubItemsCollection

        Public Sub New()
            _tabs = New SubItemsCollection(Me)
        End Sub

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

        Public ReadOnly Property Tabs As SubItemsCollection
            Get
                Return _tabs
            End Get
        End Property

        Public Property TabStripAlignment As eTabStripAlignment
            Get
                Return CType(Alignment, eTabStripAlignment)
            End Get
            Set(value As eTabStripAlignment)
                Alignment = CType(value, TabAlignment)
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

    ''' <summary>The tab of one page.</summary>
    Public Class SuperTabItem
        Inherits BaseItem
        Private _attachedControl As Control

        Public Property AttachedControl As Control
            Get
                Return _attachedControl
            End Get
            Set(value As Control)
                _attachedControl = value
                Dim panel As SuperTabControlPanel = TryCast(value, SuperTabControlPanel)
                If panel IsNot Nothing AndAlso panel.TabItem IsNot Me Then panel.TabItem = Me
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

Namespace DevComponents.DotNetBar.Metro
    Public Class MetroToolbar
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
