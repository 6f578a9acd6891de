<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashForm2
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ProgressBar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ProgressBar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'ProgressBar
        '
        Me.ProgressBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressBar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBar.ForeColor = System.Drawing.Color.White
        Me.ProgressBar.Location = New System.Drawing.Point(5, 4)
        Me.ProgressBar.Name = "ProgressBarX1"
        Me.ProgressBar.Size = New System.Drawing.Size(237, 23)
        Me.ProgressBar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.ProgressBar.TabIndex = 2
        Me.ProgressBar.Text = "ProgressBarX1"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Location = New System.Drawing.Point(4, 2)
        Me.StatusLabel.Name = "Label1"
        Me.StatusLabel.Size = New System.Drawing.Size(238, 26)
        Me.StatusLabel.TabIndex = 3
        Me.StatusLabel.Text = "         Đang đóng chương trình..."
        '
        'SplashForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(248, 28)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.StatusLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "thongbao"
        Me.ShowInTaskbar = False
        Me.Text = "thongbao"
        Me.TopMost = True
        Me.ResumeLayout()

    End Sub

End Class
