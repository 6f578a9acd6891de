' Stand-in for DevComponents DotNetBar, which no package registry serves: plain Windows Forms
' controls under the names the program uses.
Namespace DevComponents.DotNetBar
    Public Class StyleManager
        Inherits System.ComponentModel.Component
    End Class
    Public Class Bar
        Inherits System.Windows.Forms.ToolStrip
        Public Sub New()
            MyBase.New()
        End Sub
    End Class
    Public Class ButtonItem
        Inherits System.Windows.Forms.ToolStripButton
    End Class
    Public Class LabelItem
        Inherits System.Windows.Forms.ToolStripLabel
    End Class
    Public Class LabelX
        Inherits System.Windows.Forms.Label
    End Class
    Public Class SuperTabControl
        Inherits System.Windows.Forms.TabControl
    End Class
    Public Class SuperTabControlPanel
        Inherits System.Windows.Forms.Panel
    End Class
    Public Class SuperTabItem
        Inherits System.ComponentModel.Component
    End Class
End Namespace
Namespace DevComponents.DotNetBar.Metro
    Public Class MetroToolbar
        Inherits System.Windows.Forms.ToolStrip
        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
Namespace DevComponents.DotNetBar.Rendering
End Namespace
Namespace DevComponents.DotNetBar.Controls
    Public Class ProgressBarX
        Inherits System.Windows.Forms.ProgressBar
    End Class
End Namespace
