' Stands in for DevExpress (XtraLayout, XtraLayout.Utils): a layout panel whose controls stay where the designer put them and follow its edges when it grows.
Imports DevExpress.Utils
Imports DevExpress.XtraLayout.Utils

Namespace DevExpress.XtraLayout.Utils

    ''' <summary>
    ''' Inner spacing of a layout item, in the order left, right, top, bottom.
    ''' </summary>
    Public Structure Padding
        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub

        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Structure

    Public Enum LayoutVisibility
        Always
        Never
    End Enum

End Namespace

Namespace DevExpress.XtraLayout

    Public Enum SizeConstraintsType
        [Default]
        Custom
    End Enum

    Public Enum TextAlignModeItem
        UseParentOptions
        AutoSize
        CustomSize
    End Enum

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    ''' <summary>
    ''' A node of the layout tree. Its designed location and sizes are only held; what shows is
    ''' the control of each item where the designer placed it.
    ''' </summary>
    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize

        Private _Visibility As LayoutVisibility = LayoutVisibility.Always
        Private _Text As String = ""

        ''' <summary>
        ''' The layout control this item belongs to, known once the control has read its tree.
        ''' </summary>
        Friend Owner As LayoutControl

        Public Property Name As String = ""
        Public Property CustomizationFormText As String = ""
        ''' <summary>
        ''' Location, Size, MinSize and Padding are only stored in this stub. DevExpress computes
        ''' each item's bounds from the layout tree and these values. Here, controls are placed from
        ''' their own bounds as recorded at EndInit, so setting these properties later moves
        ''' nothing.
        ''' </summary>
        Public Property Location As Point
        Public Property Size As Size
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property SizeConstraintsType As SizeConstraintsType
        Public Property TextSize As Size
        Public Property TextLocation As Locations = Locations.Default
        Public Property AllowHotTrack As Boolean = True
        Public Property Padding As Utils.Padding

        Public Property Text As String
            Get
                Return _Text
            End Get
            Set(value As String)
                _Text = If(value, "")
                Owner?.Invalidate()
            End Set
        End Property

        Public Property TextVisible As Boolean = True

        ''' <summary>
        ''' Always shows the item's control (and its caption), Never hides them.
        ''' </summary>
        Public Property Visibility As LayoutVisibility
            Get
                Return _Visibility
            End Get
            Set(value As LayoutVisibility)
                _Visibility = value
                Owner?.UpdateItems()
            End Set
        End Property

        Friend Overridable Function Children() As IEnumerable(Of BaseLayoutItem)
            Return Array.Empty(Of BaseLayoutItem)()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Places one control; its caption (<c>Text</c>) is drawn beside the control.
    ''' </summary>
    Public Class LayoutControlItem
        Inherits BaseLayoutItem

        Private _ContentVisible As Boolean = True

        Public Property Control As Control
        ''' <summary>
        ''' This stub only stores the value and never aligns caption widths across items. In
        ''' DevExpress, this mode decides whether an item's caption width follows the parent's
        ''' shared alignment, auto-sizes, or uses the custom TextSize.
        ''' </summary>
        Public Property TextAlignMode As TextAlignModeItem
        Public Property TextToControlDistance As Integer = 5

        ''' <summary>
        ''' False hides the control but keeps its place.
        ''' </summary>
        Public Property ContentVisible As Boolean
            Get
                Return _ContentVisible
            End Get
            Set(value As Boolean)
                _ContentVisible = value
                Owner?.UpdateItems()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Blank space in the layout.
    ''' </summary>
    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
    End Class

    ''' <summary>
    ''' A group of items; with borders it is drawn as a captioned frame around its controls.
    ''' </summary>
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem

        Public ReadOnly Property Items As New List(Of BaseLayoutItem)
        Public Property EnableIndentsWithoutBorders As DefaultBoolean = DefaultBoolean.Default
        Public Property GroupBordersVisible As Boolean = True
        Public ReadOnly Property AppearanceGroup As New AppearanceObject
        Public Property CaptionImage As Image

        Private _Enabled As Boolean = True

        ''' <summary>
        ''' Enables or disables every control in the group.
        ''' </summary>
        Public Property Enabled As Boolean
            Get
                Return _Enabled
            End Get
            Set(value As Boolean)
                _Enabled = value
                For Each item In Items
                    Dim ci = TryCast(item, LayoutControlItem)
                    If ci IsNot Nothing AndAlso ci.Control IsNot Nothing Then ci.Control.Enabled = value
                    Dim group = TryCast(item, LayoutControlGroup)
                    If group IsNot Nothing Then group.Enabled = value
                Next
            End Set
        End Property

        Friend Overrides Function Children() As IEnumerable(Of BaseLayoutItem)
            Return Items
        End Function
    End Class

    ''' <summary>
    ''' This stub's event args carry no data. DevExpress's LayoutTabPageChangedEventArgs gives the
    ''' newly selected page and the previous page.
    ''' </summary>
    Public Class LayoutTabPageChangedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub LayoutTabPageChangedEventHandler(ByVal sender As Object, ByVal e As LayoutTabPageChangedEventArgs)

    ''' <summary>
    ''' Tab pages (groups): only the selected page's controls show; a click on a tab header
    ''' selects that page and raises <see cref="SelectedPageChanged"/>.
    ''' </summary>
    Public Class TabbedControlGroup
        Inherits BaseLayoutItem

        Private _SelectedTabPage As LayoutControlGroup

        Public Event SelectedPageChanged As LayoutTabPageChangedEventHandler

        Public ReadOnly Property TabPages As New List(Of BaseLayoutItem)

        Public Property SelectedTabPage As LayoutControlGroup
            Get
                Return If(_SelectedTabPage, TryCast(TabPages.FirstOrDefault(), LayoutControlGroup))
            End Get
            Set(value As LayoutControlGroup)
                Dim previous = SelectedTabPage
                _SelectedTabPage = value
                If previous Is value OrElse Owner Is Nothing Then Return
                Owner.UpdateItems()
                RaiseEvent SelectedPageChanged(Me, New LayoutTabPageChangedEventArgs())
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Return TabPages.IndexOf(SelectedTabPage)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < TabPages.Count Then SelectedTabPage = TryCast(TabPages(value), LayoutControlGroup)
            End Set
        End Property

        Friend Overrides Function Children() As IEnumerable(Of BaseLayoutItem)
            Return TabPages
        End Function
    End Class

    ''' <summary>
    ''' A panel whose controls keep the places the designer gave them. When it grows, a control
    ''' grows or moves with the edge it reaches (directly or through fixed-size neighbours, like a
    ''' row of buttons); when it shrinks, the places shrink in proportion. It shows the items'
    ''' captions, group frames and tab headers, and shows or hides each control as its item's
    ''' Visibility and the selected tab pages say.
    ''' </summary>
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize

        Private _Resolved As Boolean
        Private ReadOnly _TabHeaders As New List(Of KeyValuePair(Of Rectangle, KeyValuePair(Of TabbedControlGroup, LayoutControlGroup)))

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Root As LayoutControlGroup
        ''' <summary>
        ''' This stub only stores the value and offers no runtime customization. In DevExpress, True
        ''' lets the user rearrange the layout through its customization menu and form.
        ''' </summary>
        Public Property AllowCustomization As Boolean = True
        Public ReadOnly Property HiddenItems As New List(Of BaseLayoutItem)
        Public ReadOnly Property OptionsCustomizationForm As New OptionsCustomizationForm

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' The designer has set everything: read the tree, show and hide the controls, and read
        ''' the designed places (this control's size now is the designed size).
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _Resolved = True
            For Each item In AllItems()
                item.Owner = Me
            Next
            UpdateItems()
            ReadPlaces()
        End Sub

        Private Iterator Function Walk(ByVal item As BaseLayoutItem) As IEnumerable(Of BaseLayoutItem)
            If item Is Nothing Then Return
            Yield item
            For Each child In item.Children()
                For Each x In Walk(child)
                    Yield x
                Next
            Next
        End Function

        Private Function AllItems() As IEnumerable(Of BaseLayoutItem)
            Return Walk(Root).Concat(HiddenItems.SelectMany(Function(h) Walk(h)))
        End Function

        ' ---- visibility ----

        Friend Sub UpdateItems()
            If Not _Resolved Then Return
            For Each hidden In HiddenItems
                SetShown(hidden, False)
            Next
            SetShown(Root, True)
            Invalidate()
        End Sub

        Private Sub SetShown(ByVal item As BaseLayoutItem, ByVal parentShown As Boolean)
            Dim shown As Boolean = parentShown AndAlso item.Visibility <> LayoutVisibility.Never
            Dim ci = TryCast(item, LayoutControlItem)
            If ci IsNot Nothing AndAlso ci.Control IsNot Nothing Then ci.Control.Visible = shown AndAlso ci.ContentVisible
            Dim tabs = TryCast(item, TabbedControlGroup)
            For Each child In item.Children()
                SetShown(child, shown AndAlso (tabs Is Nothing OrElse child Is tabs.SelectedTabPage))
            Next
        End Sub

        Private Function IsShown(ByVal item As BaseLayoutItem) As Boolean
            Dim ci = TryCast(item, LayoutControlItem)
            If ci IsNot Nothing Then Return ci.Control IsNot Nothing AndAlso ci.Control.Visible
            Return Walk(item).OfType(Of LayoutControlItem)().Any(Function(c) c.Control IsNot Nothing AndAlso c.Control.Visible)
        End Function

        ' ---- geometry ----

        ''' <summary>
        ''' Where an item's caption goes, relative to its control's current bounds.
        ''' </summary>
        Private Function CaptionBounds(ByVal item As LayoutControlItem, Optional ByVal asDesigned As Boolean = False) As Rectangle
            If item.Control Is Nothing OrElse Not item.TextVisible OrElse item.Text = "" Then Return Rectangle.Empty
            Dim c As Rectangle = item.Control.Bounds
            Dim measured As Size = TextRenderer.MeasureText(item.Text, Font)
            ' The designed text width places the caption when the layout is read; painting makes
            ' room for the whole text.
            Dim w As Integer = If(asDesigned AndAlso item.TextSize.Width > 0, item.TextSize.Width, Math.Max(item.TextSize.Width, measured.Width))
            Dim h As Integer = If(asDesigned AndAlso item.TextSize.Height > 0, item.TextSize.Height, measured.Height)
            Dim d As Integer = item.TextToControlDistance
            ' A caption the designer left no room for left of the control (the editor starts where
            ' the caption would) goes above it.
            Dim location As Locations = If(item.TextLocation <> Locations.Right AndAlso c.Left - d < If(item.TextSize.Width > 0, item.TextSize.Width, measured.Width), Locations.Top, item.TextLocation)
            Select Case location
                Case Locations.Top
                    Return New Rectangle(c.Left, Math.Max(0, c.Top - d - h + 2), Math.Max(w, c.Width), h)
                Case Locations.Right
                    Return New Rectangle(c.Right + d, c.Top + (Math.Min(c.Height, 24) - h) \ 2, w, h)
                Case Else
                    Return New Rectangle(Math.Max(0, c.Left - d - w), c.Top + (Math.Min(c.Height, 24) - h) \ 2, w, h)
            End Select
        End Function

        Private Function ItemArea(ByVal item As LayoutControlItem, Optional ByVal asDesigned As Boolean = False) As Rectangle
            Dim caption = CaptionBounds(item, asDesigned)
            Return If(caption.IsEmpty, item.Control.Bounds, Rectangle.Union(item.Control.Bounds, caption))
        End Function

        ''' <summary>
        ''' The area of the controls (and captions) under an item; only shown ones if asked.
        ''' </summary>
        Private Function ContentArea(ByVal item As BaseLayoutItem, ByVal shownOnly As Boolean) As Rectangle
            Dim area As Rectangle = Rectangle.Empty
            For Each ci In Walk(item).OfType(Of LayoutControlItem)()
                If ci.Control Is Nothing OrElse ci.Control.Parent IsNot Me OrElse (shownOnly AndAlso Not ci.Control.Visible) Then Continue For
                Dim r = ItemArea(ci)
                area = If(area.IsEmpty, r, Rectangle.Union(area, r))
            Next
            Return area
        End Function

        ' ---- resizing ----

        Private Class Placed
            Public Control As Control
            Public Design As Rectangle
            Public Area As Rectangle
            Public FixedWidth As Boolean
            Public FixedHeight As Boolean
            Public ToRight As Boolean?
            Public ToBottom As Boolean?
            Public GrowWidth As Boolean
            Public MoveRight As Boolean
            Public GrowHeight As Boolean
            Public MoveDown As Boolean
        End Class

        Private Const EdgeTolerance As Integer = 16
        Private Const NeighbourGap As Integer = 32
        Private _Places As List(Of Placed)
        Private _DesignSize As Size

        ''' <summary>
        ''' Reads the designed places and decides how each item control follows a resize: a
        ''' control reaching the right (bottom) edge, directly or through a chain of fixed-width
        ''' (fixed-height) neighbours, follows that edge: it grows if it can, else it moves.
        ''' </summary>
        Private Sub ReadPlaces()
            Dim hidden As New HashSet(Of BaseLayoutItem)(HiddenItems.SelectMany(Function(h) Walk(h)))
            Dim list As New List(Of Placed)
            For Each ci In Walk(Root).OfType(Of LayoutControlItem)()
                If ci.Control Is Nothing OrElse ci.Control.Parent IsNot Me OrElse hidden.Contains(ci) Then Continue For
                Dim c = ci.Control
                Dim custom As Boolean = ci.SizeConstraintsType = SizeConstraintsType.Custom
                list.Add(New Placed With {
                    .Control = c, .Design = c.Bounds, .Area = ItemArea(ci, True),
                    .FixedWidth = (custom AndAlso ci.MaxSize.Width > 0) OrElse c.MaximumSize.Width > 0 OrElse TypeOf c Is XtraEditors.SimpleButton,
                    .FixedHeight = (custom AndAlso ci.MaxSize.Height > 0) OrElse c.MaximumSize.Height > 0 OrElse IsFixedHeightControl(c)})
            Next
            ' A control in the same column as a fixed-width one is fixed too (likewise rows).
            For Each p In list
                If Not p.FixedWidth Then p.FixedWidth = list.Any(Function(f) f.FixedWidth AndAlso f IsNot p AndAlso Math.Abs(f.Area.Left - p.Area.Left) <= 4 AndAlso Math.Abs(f.Area.Right - p.Area.Right) <= 4)
                If Not p.FixedHeight Then p.FixedHeight = list.Any(Function(f) f.FixedHeight AndAlso f IsNot p AndAlso Math.Abs(f.Area.Top - p.Area.Top) <= 4 AndAlso Math.Abs(f.Area.Bottom - p.Area.Bottom) <= 4)
            Next
            Dim limit As Size = ClientSize
            For Each p In list
                Dim toRight = ReachesRight(p, list, limit), toBottom = ReachesBottom(p, list, limit)
                p.GrowWidth = toRight AndAlso Not p.FixedWidth
                p.MoveRight = toRight AndAlso p.FixedWidth AndAlso p.Area.Left > EdgeTolerance
                p.GrowHeight = toBottom AndAlso Not p.FixedHeight
                p.MoveDown = toBottom AndAlso p.FixedHeight AndAlso p.Area.Top > EdgeTolerance
            Next
            _DesignSize = limit
            _Places = list
        End Sub

        ''' <summary>
        ''' Places the controls for the current size: larger than designed, the extra space goes
        ''' to the controls that follow the right and bottom edges; smaller, all places shrink in
        ''' proportion (so nothing overlaps).
        ''' </summary>
        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If _Places Is Nothing OrElse _DesignSize.Width <= 0 OrElse _DesignSize.Height <= 0 Then Return
            Dim area As Size = ClientSize
            If area.Width <= 0 OrElse area.Height <= 0 Then Return
            Dim sx As Double = Math.Min(1.0, area.Width / _DesignSize.Width), sy As Double = Math.Min(1.0, area.Height / _DesignSize.Height)
            Dim dx As Integer = Math.Max(0, area.Width - _DesignSize.Width), dy As Integer = Math.Max(0, area.Height - _DesignSize.Height)
            For Each p In _Places
                Dim d = p.Design
                Dim x As Integer = CInt(d.X * sx), w As Integer = CInt(d.Width * sx)
                Dim y As Integer = CInt(d.Y * sy), h As Integer = CInt(d.Height * sy)
                If p.GrowWidth Then w += dx
                If p.MoveRight Then x += dx
                If p.GrowHeight Then h += dy
                If p.MoveDown Then y += dy
                Dim r As New Rectangle(x, y, Math.Max(1, w), Math.Max(1, h))
                If p.Control.Bounds <> r Then p.Control.SetBounds(r.X, r.Y, r.Width, r.Height)
            Next
            Invalidate()
        End Sub

        ''' <summary>
        ''' When the form scales (for its font), the designed places scale with it.
        ''' </summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            If _Places Is Nothing Then Return
            _DesignSize = New Size(CInt(_DesignSize.Width * factor.Width), CInt(_DesignSize.Height * factor.Height))
            For Each p In _Places
                Dim d = p.Design
                p.Design = New Rectangle(CInt(d.X * factor.Width), CInt(d.Y * factor.Height), CInt(d.Width * factor.Width), CInt(d.Height * factor.Height))
            Next
        End Sub

        Private Shared Function IsFixedHeightControl(ByVal c As Control) As Boolean
            If TypeOf c Is TextBox AndAlso Not CType(c, TextBox).Multiline Then Return True
            Return TypeOf c Is ComboBox OrElse TypeOf c Is NumericUpDown OrElse TypeOf c Is ButtonBase OrElse
                   TypeOf c Is XtraEditors.LabelControl OrElse TypeOf c Is ProgressBar
        End Function

        Private Function ReachesRight(ByVal p As Placed, ByVal list As List(Of Placed), ByVal limit As Size) As Boolean
            If p.ToRight.HasValue Then Return p.ToRight.Value
            p.ToRight = False
            Dim result As Boolean = limit.Width - p.Area.Right <= EdgeTolerance OrElse list.Any(
                Function(n) n IsNot p AndAlso n.FixedWidth AndAlso n.Area.Left >= p.Area.Right - 2 AndAlso n.Area.Left - p.Area.Right <= NeighbourGap AndAlso
                            n.Area.Top < p.Area.Bottom AndAlso p.Area.Top < n.Area.Bottom AndAlso ReachesRight(n, list, limit))
            p.ToRight = result
            Return result
        End Function

        Private Function ReachesBottom(ByVal p As Placed, ByVal list As List(Of Placed), ByVal limit As Size) As Boolean
            If p.ToBottom.HasValue Then Return p.ToBottom.Value
            p.ToBottom = False
            Dim result As Boolean = limit.Height - p.Area.Bottom <= EdgeTolerance OrElse list.Any(
                Function(n) n IsNot p AndAlso n.FixedHeight AndAlso n.Area.Top >= p.Area.Bottom - 2 AndAlso n.Area.Top - p.Area.Bottom <= NeighbourGap AndAlso
                            n.Area.Left < p.Area.Right AndAlso p.Area.Left < n.Area.Right AndAlso ReachesBottom(n, list, limit))
            p.ToBottom = result
            Return result
        End Function

        ' ---- painting and tab clicks ----

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' This stub draws captions, group frames and tab headers with plain system brushes and
            ' pens. DevExpress paints them with the control's skin or look-and-feel settings.
            MyBase.OnPaint(e)
            _TabHeaders.Clear()
            If Not _Resolved Then Return
            PaintItem(e.Graphics, Root, False)
        End Sub

        Private Sub PaintItem(ByVal g As Graphics, ByVal item As BaseLayoutItem, ByVal isTabPage As Boolean)
            If Not IsShown(item) Then Return
            Dim ci = TryCast(item, LayoutControlItem)
            If ci IsNot Nothing Then
                Dim r = CaptionBounds(ci)
                If Not r.IsEmpty Then TextRenderer.DrawText(g, ci.Text, Font, r, ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
                Return
            End If
            Dim tabs = TryCast(item, TabbedControlGroup)
            If tabs IsNot Nothing Then
                PaintTabs(g, tabs)
            ElseIf item IsNot Root AndAlso Not isTabPage AndAlso TypeOf item Is LayoutControlGroup AndAlso CType(item, LayoutControlGroup).GroupBordersVisible Then
                PaintGroupFrame(g, CType(item, LayoutControlGroup))
            End If
            For Each child In item.Children()
                If tabs Is Nothing OrElse child Is tabs.SelectedTabPage Then PaintItem(g, child, tabs IsNot Nothing)
            Next
        End Sub

        Private Sub PaintGroupFrame(ByVal g As Graphics, ByVal group As LayoutControlGroup)
            Dim u = ContentArea(group, True)
            If u.IsEmpty Then Return
            Dim frame As New Rectangle(u.Left - 6, u.Top - 25, u.Width + 12, u.Height + 31)
            g.DrawRectangle(SystemPens.ControlDark, frame)
            If Not group.TextVisible Then Return
            Dim caption As New Rectangle(frame.Left + 1, frame.Top + 1, frame.Width - 1, 20)
            g.FillRectangle(SystemBrushes.ControlLight, caption)
            Dim x As Integer = caption.Left + 4
            If group.CaptionImage IsNot Nothing Then
                g.DrawImage(group.CaptionImage, New Rectangle(x, caption.Top + 2, 16, 16))
                x += 20
            End If
            Dim style As FontStyle = If(group.AppearanceGroup.FontStyleDelta <> FontStyle.Regular, group.AppearanceGroup.FontStyleDelta, FontStyle.Bold)
            Using f As New Font(Font, style)
                TextRenderer.DrawText(g, group.Text, f, New Rectangle(x, caption.Top, caption.Right - x, caption.Height), ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
            End Using
        End Sub

        Private Sub PaintTabs(ByVal g As Graphics, ByVal tabs As TabbedControlGroup)
            Dim u = ContentArea(tabs, False)
            If u.IsEmpty Then Return
            Dim frame As New Rectangle(u.Left - 6, u.Top - 30, u.Width + 12, u.Height + 36)
            Dim page As New Rectangle(frame.Left, frame.Top + 22, frame.Width, frame.Height - 22)
            g.DrawRectangle(SystemPens.ControlDark, page)
            Dim x As Integer = frame.Left
            For Each tp In tabs.TabPages.OfType(Of LayoutControlGroup)()
                If tp.Visibility = LayoutVisibility.Never Then Continue For
                Dim w As Integer = TextRenderer.MeasureText(tp.Text, Font).Width + 16 + If(tp.CaptionImage IsNot Nothing, 20, 0)
                Dim header As New Rectangle(x, frame.Top, w, 22)
                Dim selected As Boolean = tp Is tabs.SelectedTabPage
                g.FillRectangle(If(selected, SystemBrushes.Window, SystemBrushes.ControlLight), header)
                g.DrawRectangle(SystemPens.ControlDark, header)
                Dim tx As Integer = header.Left + 8
                If tp.CaptionImage IsNot Nothing Then
                    g.DrawImage(tp.CaptionImage, New Rectangle(tx, header.Top + 3, 16, 16))
                    tx += 20
                End If
                TextRenderer.DrawText(g, tp.Text, Font, New Rectangle(tx, header.Top, header.Right - tx, header.Height), ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPrefix)
                _TabHeaders.Add(New KeyValuePair(Of Rectangle, KeyValuePair(Of TabbedControlGroup, LayoutControlGroup))(header, New KeyValuePair(Of TabbedControlGroup, LayoutControlGroup)(tabs, tp)))
                x += w + 2
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            For Each h In _TabHeaders.ToArray()
                If h.Key.Contains(e.Location) Then
                    h.Value.Key.SelectedTabPage = h.Value.Value
                    Exit For
                End If
            Next
        End Sub
    End Class

End Namespace
