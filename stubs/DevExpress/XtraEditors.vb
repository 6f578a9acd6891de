' Stand-in for DevExpress XtraEditors, which no package registry serves: plain Windows Forms
' controls under the names the program uses.
Imports System.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    ''' <summary>First, previous, next and last buttons that move the focused row of a grid.</summary>
    Public Class ControlNavigator
        Inherits ToolStrip

        ''' <summary>
        ''' Only First, Previous, Next and Last buttons exist here; the DevExpress navigator also
        ''' has page, append, remove, edit and cancel buttons.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Items.Add("|<", Nothing, Sub(s, e) MoveTo(0))
            Items.Add("<", Nothing, Sub(s, e) MoveBy(-1))
            Items.Add(">", Nothing, Sub(s, e) MoveBy(1))
            Items.Add(">|", Nothing, Sub(s, e) MoveTo(Integer.MaxValue))
        End Sub

        ''' <summary>
        ''' Takes only a GridControl, whose MainView MoveBy and MoveTo cast to ColumnView; in
        ''' DevExpress this property takes any INavigatableControl.
        ''' </summary>
        Public Property NavigatableControl As DevExpress.XtraGrid.GridControl

        Private Sub MoveBy(offset As Integer)
            If NavigatableControl Is Nothing Then Return
            MoveTo(Math.Max(0, CType(NavigatableControl.MainView, DevExpress.XtraGrid.Views.Base.ColumnView).FocusedRowHandle) + offset)
        End Sub

        Private Sub MoveTo(handle As Integer)
            If NavigatableControl Is Nothing Then Return
            Dim view As DevExpress.XtraGrid.Views.Base.ColumnView = CType(NavigatableControl.MainView, DevExpress.XtraGrid.Views.Base.ColumnView)
            If view.RowCount = 0 Then Return
            view.FocusedRowHandle = Math.Max(0, Math.Min(handle, view.RowCount - 1))
        End Sub
    End Class

    ''' <summary>A progress bar that runs without end while its Properties do not say Stopped.</summary>
    Public Class MarqueeProgressBarControl
        Inherits ProgressBar
        Private ReadOnly _properties As New RepositoryItemMarqueeProgressBar()

        Public Sub New()
            Style = ProgressBarStyle.Marquee
            _properties.Owner = Me
        End Sub

        Public Property EditValue As Object

        Public ReadOnly Property Properties As RepositoryItemMarqueeProgressBar
            Get
                Return _properties
            End Get
        End Property
    End Class

    Public Class LabelControl
        Inherits Label

        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return If(MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Default)
            End Get
            Set(value As BorderStyles)
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
    End Class

    ''' <summary>A picture box whose EditValue takes an Image or the bytes of one.</summary>
    Public Class PictureEdit
        Inherits PictureBox
        Private _editValue As Object
        Private ReadOnly _properties As New RepositoryItemPictureEdit()

        Public Sub New()
            _properties.Owner = Me
        End Sub

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                _editValue = value
                Dim bytes As Byte() = TryCast(value, Byte())
                If bytes IsNot Nothing AndAlso bytes.Length > 0 Then
                    Image = Image.FromStream(New IO.MemoryStream(bytes))
                Else
                    Image = TryCast(value, Image)
                End If
            End Set
        End Property

        Public ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return _properties
            End Get
        End Property
    End Class

    Public Class XtraForm
        Inherits Form
        ''' <summary>
        ''' Kept but never put on the form, while a DevExpress XtraForm takes its colors and font
        ''' from it.
        ''' </summary>
        Private ReadOnly _appearance As New AppearanceObject()

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property
    End Class

    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            ' Shows the plain Windows Forms message box, not the skinned DevExpress one.
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>The settings of an editor; the editor that owns them applies them.</summary>
    Public MustInherit Class RepositoryItem
        Implements System.ComponentModel.ISupportInitialize
        Private _owner As Control

        Friend Property Owner As Control
            Get
                Return _owner
            End Get
            Set(value As Control)
                _owner = value
                Apply()
            End Set
        End Property

        Protected Overridable Sub Apply()
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
            Apply()
        End Sub
    End Class

    ''' <summary>A check box editor: a grid column given one shows its cells as check boxes.</summary>
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemMarqueeProgressBar
        Inherits RepositoryItem
        Private _speed As Integer = 100
        Private _stopped As Boolean

        Public Property MarqueeAnimationSpeed As Integer
            Get
                Return _speed
            End Get
            Set(value As Integer)
                _speed = value
                Apply()
            End Set
        End Property

        ''' <summary>
        ''' Never read here, so the bar shows no text, unlike DevExpress, where it shows the title
        ''' on the bar.
        ''' </summary>
        Public Property ShowTitle As Boolean

        Public Property Stopped As Boolean
            Get
                Return _stopped
            End Get
            Set(value As Boolean)
                _stopped = value
                Apply()
            End Set
        End Property

        Protected Overrides Sub Apply()
            Dim bar As ProgressBar = TryCast(Owner, ProgressBar)
            If bar Is Nothing Then Return
            bar.MarqueeAnimationSpeed = _speed
            bar.Style = If(_stopped, ProgressBarStyle.Blocks, ProgressBarStyle.Marquee)
        End Sub
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Private ReadOnly _appearance As New AppearanceObject()

        Public Property AllowFocused As Boolean = True

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property BorderStyle As BorderStyles

        ''' <summary>
        ''' Never read, so no context menu appears; DevExpress gives one to cut, copy, paste, load
        ''' and save the image.
        ''' </summary>
        Public Property ShowMenu As Boolean = True

        ''' <summary>Called by EndInit, once the designer has set the values.</summary>
        Protected Overrides Sub Apply()
            Dim box As PictureBox = TryCast(Owner, PictureBox)
            If box Is Nothing Then Return
            If _appearance.Options.UseBackColor Then box.BackColor = _appearance.BackColor
            box.BorderStyle = If(BorderStyle = BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
        End Sub
    End Class
End Namespace
