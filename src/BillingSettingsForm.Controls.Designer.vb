Partial Public Class BillingSettingsForm
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents SettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FirstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents SecondTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdLabel As System.Windows.Forms.Label
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents SecondButton As System.Windows.Forms.Button
    Friend WithEvents FifthLabel As System.Windows.Forms.Label
    Friend WithEvents FifthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixthLabel As System.Windows.Forms.Label
    Friend WithEvents SeventhLabel As System.Windows.Forms.Label
    Friend WithEvents SixthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeventhTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FirstCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EighthLabel As System.Windows.Forms.Label
    Friend WithEvents NinthLabel As System.Windows.Forms.Label
    Friend WithEvents EighthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NinthTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TenthLabel As System.Windows.Forms.Label
    Friend WithEvents SecondCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SecondGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ThirdCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ThirdButton As System.Windows.Forms.Button
End Class
