''' <summary>
''' The information window that MainForm opens from its menu (ShowInfoForm).
''' </summary>
Public NotInheritable Class frmInfo
    Inherits System.Windows.Forms.Form
End Class
