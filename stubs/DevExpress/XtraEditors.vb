' Stand-in for DevExpress XtraEditors, which no package registry serves: plain Windows Forms
' controls under the names the program uses.
Namespace DevExpress.XtraEditors
    Public Class XtraForm
        Inherits System.Windows.Forms.Form
    End Class
    Public Class LabelControl
        Inherits System.Windows.Forms.Label
    End Class
    Public Class PictureEdit
        Inherits System.Windows.Forms.PictureBox
    End Class
    Public Class MarqueeProgressBarControl
        Inherits System.Windows.Forms.ProgressBar
    End Class
End Namespace
Namespace DevExpress.XtraSplashScreen
    Public Class SplashScreen
        Inherits System.Windows.Forms.Form
    End Class
End Namespace
