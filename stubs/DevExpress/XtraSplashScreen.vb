' Stand-in for DevExpress XtraSplashScreen, which no package registry serves: a splash screen is
' a plain form.
Namespace DevExpress.XtraSplashScreen
    Public Class SplashScreen
        Inherits System.Windows.Forms.Form
    End Class
End Namespace
