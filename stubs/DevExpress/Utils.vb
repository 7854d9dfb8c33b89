' Stands in for DevExpress (Utils, LookAndFeel, XtraSplashScreen, XtraBars.FormAssistant): the shared helper types the program's forms use.
Namespace DevExpress.Utils

    ''' <summary>
    ''' A three-state Boolean, as the layout options take it.
    ''' </summary>
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    ''' <summary>
    ''' Where a caption sits next to its control.
    ''' </summary>
    Public Enum Locations
        [Default]
        Left
        Top
        Right
    End Enum

    ''' <summary>
    ''' A keyboard shortcut the designers hand to editor buttons; it is not used.
    ''' </summary>
    Public Class KeyShortcut
        Public Sub New(ByVal key As Keys)
        End Sub
    End Class

    ''' <summary>
    ''' Which values of an <see cref="AppearanceObject"/> are in use; they are only held.
    ''' </summary>
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseImage As Boolean
    End Class

    ''' <summary>
    ''' Font and colours of a control part. The owning control applies them when they change.
    ''' </summary>
    Public Class AppearanceObject
        Private _Font As Font
        Private _BackColor As Color = Color.Empty

        ''' <summary>
        ''' Raised when the font or a colour changes, so the owner can apply it.
        ''' </summary>
        Public Event Changed As EventHandler

        Public ReadOnly Property Options As New AppearanceOptions

        Public Property Font As Font
            Get
                Return _Font
            End Get
            Set(value As Font)
                _Font = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _BackColor
            End Get
            Set(value As Color)
                _BackColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property FontStyleDelta As FontStyle

        Public Property Image As Image
    End Class

    ''' <summary>
    ''' The appearance the designers hand to editor buttons; it is only held.
    ''' </summary>
    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    ''' <summary>
    ''' A list of images that other controls refer to by index.
    ''' </summary>
    Public Class ImageCollection
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>
        ''' The images; an entry can be read and replaced by its index.
        ''' </summary>
        Public ReadOnly Property Images As New List(Of Image)

        Public Sub AddImage(ByVal image As Image)
            Images.Add(image)
        End Sub
    End Class

    ''' <summary>
    ''' An item of a <see cref="SuperToolTip"/>.
    ''' </summary>
    Public MustInherit Class BaseToolTipItem
        Public Property Text As String = ""
        Public Property Image As Image
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem

        Public Property LeftIndent As Integer
    End Class

    ''' <summary>
    ''' A tool tip made of a title and lines of text; its items are only held.
    ''' </summary>
    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of BaseToolTipItem)
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    ''' <summary>
    ''' The skin settings of a form; the skin name is only held.
    ''' </summary>
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
    End Class

    ''' <summary>
    ''' The application-wide skin settings; they are only held.
    ''' </summary>
    Public Class DefaultLookAndFeel
        Inherits Component

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
    End Class

End Namespace

Namespace DevExpress.XtraBars

    ''' <summary>
    ''' The designer's helper that turns a form into a ribbon form; here it does nothing.
    ''' </summary>
    Public Class FormAssistant
        Inherits Component
    End Class

End Namespace

Namespace DevExpress.XtraSplashScreen

    ''' <summary>
    ''' Shows a wait form over its parent while the caller works, and closes it again.
    ''' </summary>
    Public Class SplashScreenManager
        Inherits Component

        Private ReadOnly _Parent As Control
        Private ReadOnly _WaitFormType As Type
        Private _WaitForm As Form

        Public Sub New(ByVal parent As Control, ByVal waitFormType As Type, ByVal useFadeIn As Boolean, ByVal useFadeOut As Boolean, ByVal parentType As Type)
            _Parent = parent
            _WaitFormType = waitFormType
        End Sub

        ''' <summary>
        ''' Milliseconds the designer asks to wait before closing; only held.
        ''' </summary>
        Public Property ClosingDelay As Integer

        ''' <summary>
        ''' Shows the wait form (a new form of the given type) centred on the parent, and paints it
        ''' at once because the caller then works on the UI thread.
        ''' </summary>
        Public Sub ShowWaitForm()
            _WaitForm = CType(Activator.CreateInstance(_WaitFormType), Form)
            _WaitForm.ShowInTaskbar = False
            _WaitForm.TopMost = True
            Dim owner As Form = _Parent.FindForm()
            If owner IsNot Nothing AndAlso owner.Visible Then
                _WaitForm.StartPosition = FormStartPosition.Manual
                Dim center As Point = owner.PointToScreen(New Point(owner.ClientSize.Width \ 2, owner.ClientSize.Height \ 2))
                _WaitForm.Location = New Point(center.X - _WaitForm.Width \ 2, center.Y - _WaitForm.Height \ 2)
            Else
                _WaitForm.StartPosition = FormStartPosition.CenterScreen
            End If
            _WaitForm.Show()
            _WaitForm.Refresh()
            Application.DoEvents()
        End Sub

        ''' <summary>
        ''' Closes the wait form shown by <see cref="ShowWaitForm"/>.
        ''' </summary>
        Public Sub CloseWaitForm()
            _WaitForm.Close()
            _WaitForm.Dispose()
            _WaitForm = Nothing
        End Sub
    End Class

End Namespace
