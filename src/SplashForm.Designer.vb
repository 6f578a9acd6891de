<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashForm
    Inherits DevExpress.XtraSplashScreen.SplashScreen

    'SplashScreen1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Splash Screen Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Splash Screen Designer
    'It can be modified using the Splash Screen Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashForm))
        Me.pictureEdit2 = New DevExpress.XtraEditors.PictureEdit()
        Me.pictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.labelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.labelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.ProgressBar1 = New DevExpress.XtraEditors.MarqueeProgressBarControl()
        Me._lblMessage = New DevExpress.XtraEditors.LabelControl()
        CType(Me.pictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBar1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit2
        '
        Me.pictureEdit2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pictureEdit2.EditValue = CType(resources.GetObject("PictureEdit2.EditValue"), Object)
        Me.pictureEdit2.Location = New System.Drawing.Point(8, 8)
        Me.pictureEdit2.Name = "PictureEdit2"
        Me.pictureEdit2.Properties.AllowFocused = False
        Me.pictureEdit2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pictureEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.pictureEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pictureEdit2.Properties.ShowMenu = False
        Me.pictureEdit2.Size = New System.Drawing.Size(101, 79)
        Me.pictureEdit2.TabIndex = 11
        '
        'PictureEdit1
        '
        Me.pictureEdit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
        Me.pictureEdit1.Location = New System.Drawing.Point(119, 8)
        Me.pictureEdit1.Name = "PictureEdit1"
        Me.pictureEdit1.Properties.AllowFocused = False
        Me.pictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.pictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pictureEdit1.Properties.ShowMenu = False
        Me.pictureEdit1.Size = New System.Drawing.Size(208, 79)
        Me.pictureEdit1.TabIndex = 13
        '
        'LabelControl2
        '
        Me.labelControl2.Location = New System.Drawing.Point(136, 118)
        Me.labelControl2.Name = "LabelControl2"
        Me.labelControl2.Size = New System.Drawing.Size(191, 18)
        Me.labelControl2.TabIndex = 16
        Me.labelControl2.Text = "Bản quyền thuộc Northwind Labs."
        '
        'LabelControl1
        '
        Me.labelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.labelControl1.Location = New System.Drawing.Point(8, 96)
        Me.labelControl1.Name = "LabelControl1"
        Me.labelControl1.Size = New System.Drawing.Size(319, 18)
        Me.labelControl1.TabIndex = 17
        Me.labelControl1.Text = "Phần mềm Sản xuất Quản lý hiện đại nhất Việt nam"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.EditValue = 0
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 1066)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(1, 1)
        Me.ProgressBar1.TabIndex = 18
        '
        'lblMessage
        '
        Me._lblMessage.Location = New System.Drawing.Point(194, 1067)
        Me._lblMessage.Name = "lblMessage"
        Me._lblMessage.Size = New System.Drawing.Size(1, 18)
        Me._lblMessage.TabIndex = 20
        Me._lblMessage.Text = ""
        Me._lblMessage.Visible = False
        '
        'frmSplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 137)
        Me.Controls.Add(Me._lblMessage)
        Me.Controls.Add(Me.pictureEdit2)
        Me.Controls.Add(Me.pictureEdit1)
        Me.Controls.Add(Me.labelControl2)
        Me.Controls.Add(Me.labelControl1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Name = "frmSplashScreen"
        Me.Text = "frmSplashScreen"
        CType(Me.pictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBar1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents pictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Private WithEvents pictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Private WithEvents labelControl2 As DevExpress.XtraEditors.LabelControl
    Private WithEvents labelControl1 As DevExpress.XtraEditors.LabelControl
    Private WithEvents ProgressBar1 As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents _lblMessage As DevExpress.XtraEditors.LabelControl

End Class
