' Stands in for DevExpress (XtraBars.Navigation): the accordion menu of the main window and the navigation panels.
Imports DevExpress.Utils

Namespace DevExpress.XtraBars.Navigation

    Public Enum ElementStyle
        Group
        Item
    End Enum

    Public Enum ExpandElementMode
        [Single]
        Multiple
    End Enum

    Public Enum ScrollBarMode
        [Default]
        Touch
    End Enum

    ''' <summary>
    ''' The elements of an accordion or of a group element, in order.
    ''' </summary>
    Public Class AccordionControlElementCollection
        Inherits ObjectModel.Collection(Of AccordionControlElement)

        Private ReadOnly _OwnerControl As AccordionControl
        Private ReadOnly _OwnerElement As AccordionControlElement

        Friend Sub New(ByVal control As AccordionControl, ByVal element As AccordionControlElement)
            _OwnerControl = control
            _OwnerElement = element
        End Sub

        Public Sub AddRange(ByVal elements As AccordionControlElement())
            For Each e In elements
                Add(e)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As AccordionControlElement)
            MyBase.InsertItem(index, item)
            item.OwnerControl = _OwnerControl
            item.ParentElement = _OwnerElement
            item.Accordion?.RefreshElements()
        End Sub
    End Class

    ''' <summary>
    ''' An entry of the accordion: a group (a header that folds its elements) or an item (a
    ''' clickable line). A click raises <see cref="Click"/>.
    ''' </summary>
    Public Class AccordionControlElement
        Inherits Component

        Private _Visible As Boolean = True
        Private _Expanded As Boolean
        Private _Text As String = ""

        Friend OwnerControl As AccordionControl
        Friend ParentElement As AccordionControlElement

        Public Event Click As EventHandler

        Public Sub New()
            Elements = New AccordionControlElementCollection(Nothing, Me)
        End Sub

        Public ReadOnly Property Elements As AccordionControlElementCollection
        Public Property Name As String = ""
        Public Property Image As Image
        Public Property Style As ElementStyle = ElementStyle.Group
        Public Property ContentContainer As AccordionContentContainer
        ''' <summary>
        ''' The tip is only held, so no tool tip appears when the pointer rests on the element,
        ''' unlike DevExpress, which shows the super tip on hover.
        ''' </summary>
        Public Property SuperTip As SuperToolTip

        Public Property Text As String
            Get
                Return _Text
            End Get
            Set(value As String)
                _Text = If(value, "")
                Accordion?.RefreshElements()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(value As Boolean)
                _Visible = value
                Accordion?.RefreshElements()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return _Expanded
            End Get
            Set(value As Boolean)
                _Expanded = value
                Accordion?.RefreshElements()
            End Set
        End Property

        Friend ReadOnly Property Accordion As AccordionControl
            Get
                Return If(ParentElement IsNot Nothing, ParentElement.Accordion, OwnerControl)
            End Get
        End Property

        Friend Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A panel shown under an element of the accordion while that element is expanded.
    ''' </summary>
    Public Class AccordionContentContainer
        Inherits Panel

        Public Sub New()
            AddHandler Appearance.Changed, Sub() XtraEditors.LabelControl.ApplyAppearance(Me, Appearance)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    ''' <summary>
    ''' A vertical menu: each visible group is a header line (a click folds or unfolds it), its
    ''' visible items are indented lines below it; a click on a line raises the element's Click.
    ''' </summary>
    Public Class AccordionControl
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private Const GroupHeight As Integer = 30
        Private Const ItemHeight As Integer = 28
        Private ReadOnly _Lines As New List(Of KeyValuePair(Of Rectangle, AccordionControlElement))
        Private _Selected As AccordionControlElement

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.Window
            AutoScroll = True
            Elements = New AccordionControlElementCollection(Me, Nothing)
        End Sub

        Public ReadOnly Property Elements As AccordionControlElementCollection
        Public Property ExpandElementMode As ExpandElementMode = ExpandElementMode.Multiple
        ''' <summary>
        ''' This is held but never read, so the standard scroll bars of ScrollableControl appear in
        ''' either mode, unlike DevExpress, where Touch switches to thin touch scroll bars.
        ''' </summary>
        Public Property ScrollBarMode As ScrollBarMode
        ''' <summary>
        ''' This is held but never read, so no style from a controller is applied, unlike
        ''' DevExpress, which takes appearance settings from the assigned style controller.
        ''' </summary>
        Public Property StyleController As Object

        ''' <summary>
        ''' The body is empty, so each change made before EndInit still lays the lines out and
        ''' repaints at once, unlike DevExpress, which holds back updates until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            RefreshElements()
        End Sub

        ''' <summary>
        ''' Lays the visible elements out as lines (and places content containers), then repaints.
        ''' </summary>
        Friend Sub RefreshElements()
            _Lines.Clear()
            Dim y As Integer = 0
            Dim width As Integer = ClientSize.Width
            For Each e In Elements
                y = AddLines(e, y, width)
            Next
            ' Containers of hidden or folded elements are hidden.
            For Each c In Controls.OfType(Of AccordionContentContainer)()
                Dim owner = AllElements(Elements).FirstOrDefault(Function(el) el.ContentContainer Is c)
                If owner Is Nothing OrElse Not _Lines.Any(Function(l) l.Value Is owner) OrElse Not owner.Expanded Then c.Visible = False
            Next
            AutoScrollMinSize = New Size(0, y)
            Invalidate()
        End Sub

        Private Function AddLines(ByVal e As AccordionControlElement, ByVal y As Integer, ByVal width As Integer) As Integer
            If Not e.Visible Then Return y
            Dim h As Integer = If(e.Style = ElementStyle.Group, GroupHeight, ItemHeight)
            _Lines.Add(New KeyValuePair(Of Rectangle, AccordionControlElement)(New Rectangle(0, y, width, h), e))
            y += h
            If e.Expanded AndAlso e.ContentContainer IsNot Nothing Then
                Dim c = e.ContentContainer
                c.SetBounds(0, y + AutoScrollPosition.Y, width, c.Height)
                c.Visible = True
                y += c.Height
            End If
            If e.Style = ElementStyle.Group AndAlso e.Expanded Then
                For Each child In e.Elements
                    y = AddLines(child, y, width)
                Next
            End If
            Return y
        End Function

        Private Shared Iterator Function AllElements(ByVal list As IEnumerable(Of AccordionControlElement)) As IEnumerable(Of AccordionControlElement)
            For Each e In list
                Yield e
                For Each c In AllElements(e.Elements)
                    Yield c
                Next
            Next
        End Function

        Private Function Level(ByVal e As AccordionControlElement) As Integer
            Dim n As Integer = 0
            Dim p = e.ParentElement
            While p IsNot Nothing
                n += 1
                p = p.ParentElement
            End While
            Return n
        End Function

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            RefreshElements()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.TranslateTransform(0, AutoScrollPosition.Y)
            For Each line In _Lines
                Dim r = line.Key
                Dim el = line.Value
                Dim isGroup As Boolean = el.Style = ElementStyle.Group
                If isGroup Then
                    g.FillRectangle(SystemBrushes.ControlLight, r)
                    g.DrawLine(SystemPens.ControlDark, r.Left, r.Bottom - 1, r.Right, r.Bottom - 1)
                ElseIf el Is _Selected Then
                    Using b As New SolidBrush(Color.FromArgb(204, 232, 255))
                        g.FillRectangle(b, r)
                    End Using
                End If
                Dim x As Integer = 8 + Level(el) * 16
                If el.Image IsNot Nothing Then g.DrawImage(el.Image, New Rectangle(x, r.Top + (r.Height - 16) \ 2, 16, 16))
                If el.Image IsNot Nothing OrElse Not isGroup Then x += 22
                Using f As New Font(Font, If(isGroup, FontStyle.Bold, FontStyle.Regular))
                    TextRenderer.DrawText(g, el.Text, f, New Rectangle(x, r.Top, r.Right - x - 20, r.Height), ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                End Using
                If isGroup AndAlso el.Elements.Any(Function(c) c.Visible) Then
                    TextRenderer.DrawText(g, If(el.Expanded, "▾", "▸"), Font, New Rectangle(r.Right - 20, r.Top, 16, r.Height), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                End If
            Next
        End Sub

        Private Function HitTest(ByVal p As Point) As AccordionControlElement
            Dim q As New Point(p.X, p.Y - AutoScrollPosition.Y)
            For Each line In _Lines
                If line.Key.Contains(q) Then Return line.Value
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left Then Return
            Dim el = HitTest(e.Location)
            If el Is Nothing Then Return
            If el.Style = ElementStyle.Group OrElse el.ContentContainer IsNot Nothing Then
                Dim expand As Boolean = Not el.Expanded
                If expand AndAlso ExpandElementMode = ExpandElementMode.Single Then
                    Dim siblings = If(el.ParentElement IsNot Nothing, el.ParentElement.Elements, Elements)
                    For Each s In siblings
                        If s IsNot el AndAlso s.Expanded Then s.Expanded = False
                    Next
                End If
                el.Expanded = expand
            Else
                _Selected = el
                Invalidate()
            End If
            el.PerformClick()
        End Sub
    End Class

    ''' <summary>
    ''' A panel that holds pages.
    ''' </summary>
    Public Class NavigationFrame
        Inherits Panel
    End Class

    ''' <summary>
    ''' A page of a <see cref="NavigationFrame"/>.
    ''' </summary>
    Public Class NavigationPage
        Inherits Panel
    End Class

End Namespace
