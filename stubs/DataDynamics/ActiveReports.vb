' Stand-in for DataDynamics ActiveReports, which no package registry serves: a plain report
' engine that lets the reports' own code run. It renders nothing.
Namespace DataDynamics.ActiveReports
    Public Class ActiveReport
        Inherits System.ComponentModel.Component
        Public Class FetchEventArgs
            Inherits EventArgs
        End Class
    End Class
    Public Class Section
        Inherits System.ComponentModel.Component
    End Class
    Public Class PageHeader
        Inherits Section
    End Class
    Public Class Detail
        Inherits Section
    End Class
    Public Class PageFooter
        Inherits Section
    End Class
    Public Class ARControl
        Inherits System.ComponentModel.Component
    End Class
    Public Class TextBox
        Inherits ARControl
    End Class
    Public Class Label
        Inherits ARControl
    End Class
    Public Class Line
        Inherits ARControl
    End Class
    Public Class Shape
        Inherits ARControl
    End Class
    Public Class Picture
        Inherits ARControl
    End Class
    Public Class CrossSectionBox
        Inherits ARControl
    End Class
    Public Class CrossSectionLine
        Inherits ARControl
    End Class
End Namespace
Namespace DataDynamics.ActiveReports.Viewer
    Public Class Viewer
        Inherits System.Windows.Forms.UserControl
    End Class
End Namespace
