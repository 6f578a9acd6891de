' Stand-in for DevExpress XtraGrid, which no package registry serves: a grid that shows its data
' source's rows on Windows Forms.
Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits System.Windows.Forms.DataGridView
    End Class
End Namespace
Namespace DevExpress.XtraGrid.Views.Grid
    Public Class GridView
        Inherits System.ComponentModel.Component
    End Class
End Namespace
