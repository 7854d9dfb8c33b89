' Stands in for DevExpress (XtraGrid, XtraGrid.Columns, XtraGrid.Views.Base, XtraGrid.Views.Grid, XtraGrid.Views.WinExplorer): a grid that shows the rows of its data source as Explorer-like items.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.WinExplorer

Namespace DevExpress.XtraGrid

    ''' <summary>
    ''' The control that hosts a view (its <see cref="MainView"/>); the view paints the rows of
    ''' <see cref="DataSource"/> (a DataTable, or a DataSet with <see cref="DataMember"/>) and
    ''' handles the mouse.
    ''' </summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' The row handle of "no row".
        ''' </summary>
        Public Const InvalidRowHandle As Integer = Integer.MinValue

        Private _DataSource As Object
        Private _DataMember As String = ""
        Private _MainView As BaseView
        Private _WatchedSet As DataSet
        Friend ReadOnly ScrollBar As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            Controls.Add(ScrollBar)
            AddHandler ScrollBar.ValueChanged, Sub() Invalidate()
        End Sub

        Public ReadOnly Property ViewCollection As New ViewCollection

        Public Property MainView As BaseView
            Get
                Return _MainView
            End Get
            Set(value As BaseView)
                _MainView = value
                If value IsNot Nothing Then
                    value.GridControl = Me
                    value.Bind(GetDataView())
                End If
                Invalidate()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _DataSource
            End Get
            Set(value As Object)
                If _WatchedSet IsNot Nothing Then RemoveHandler _WatchedSet.Tables.CollectionChanged, AddressOf TablesChanged
                _DataSource = value
                _WatchedSet = TryCast(value, DataSet)
                If _WatchedSet IsNot Nothing Then AddHandler _WatchedSet.Tables.CollectionChanged, AddressOf TablesChanged
                Rebind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _DataMember
            End Get
            Set(value As String)
                _DataMember = If(value, "")
                Rebind()
            End Set
        End Property

        ''' <summary>
        ''' Hands the view the list to show. A DataSet's tables may arrive later (the designer
        ''' sets the grid's source before the DataSet has its tables), so this runs again then.
        ''' </summary>
        Private Sub Rebind()
            _MainView?.Bind(GetDataView())
        End Sub

        Private Sub TablesChanged(sender As Object, e As CollectionChangeEventArgs)
            Rebind()
        End Sub

        ''' <summary>
        ''' Reads the data source again and repaints.
        ''' </summary>
        Public Sub RefreshDataSource()
            _MainView?.RefreshData()
        End Sub

        ''' <summary>
        ''' The list the views show: the DefaultView of the data source's table (the DataTable, or
        ''' the DataSet table named by DataMember).
        ''' </summary>
        Friend Function GetDataView() As DataView
            Dim src As Object = _DataSource
            If TypeOf src Is DataSet Then
                Dim ds = CType(src, DataSet)
                If _DataMember <> "" Then
                    If Not ds.Tables.Contains(_DataMember) Then Return Nothing
                    src = ds.Tables(_DataMember)
                ElseIf ds.Tables.Count > 0 Then
                    src = ds.Tables(0)
                Else
                    Return Nothing
                End If
            End If
            Return TryCast(src, DataTable)?.DefaultView
        End Function

        ''' <summary>
        ''' Shows only the rows whose text contains <paramref name="text"/> (the search box's filter).
        ''' </summary>
        Friend Sub ApplyFindFilter(ByVal text As String)
            Dim view = TryCast(_MainView, WinExplorerView)
            If view IsNot Nothing Then view.FindFilterText = If(text, "")
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            _MainView?.Draw(e.Graphics)
            ControlPaint.DrawBorder(e.Graphics, ClientRectangle, SystemColors.ControlDark, ButtonBorderStyle.Solid)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            _MainView?.UpdateScroll()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            _MainView?.MouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _MainView?.MouseUp(e)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If ScrollBar.Visible Then
                Dim v As Integer = ScrollBar.Value - Math.Sign(e.Delta) * ScrollBar.SmallChange * 3
                ScrollBar.Value = Math.Max(0, Math.Min(ScrollBar.Maximum - ScrollBar.LargeChange + 1, v))
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebind()
        End Sub
    End Class

    ''' <summary>
    ''' The views a grid owns.
    ''' </summary>
    Public Class ViewCollection
        Inherits List(Of BaseView)
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
    End Class

    ''' <summary>
    ''' A column of a view: which field of the rows it shows.
    ''' </summary>
    Public Class GridColumn
        Inherits Component

        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        ''' <summary>
        ''' Visible and VisibleIndex do not affect each other in this stub, unlike DevExpress, where
        ''' setting Visible to True gives the column a VisibleIndex, setting VisibleIndex to -1
        ''' hides it, and Visible is True exactly when VisibleIndex is zero or more.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public ReadOnly Property OptionsColumn As New OptionsColumn
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    ''' <summary>
    ''' A view of a <see cref="GridControl"/>; the grid hands it painting and the mouse.
    ''' </summary>
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property GridControl As GridControl

        ''' <summary>
        ''' Shows the given list (the grid's data source).
        ''' </summary>
        Friend Overridable Sub Bind(ByVal source As DataView)
        End Sub

        Friend Overridable Sub RefreshData()
        End Sub

        Friend Overridable Sub Draw(ByVal g As Graphics)
        End Sub

        Friend Overridable Sub UpdateScroll()
        End Sub

        Friend Overridable Sub MouseDown(ByVal e As MouseEventArgs)
        End Sub

        Friend Overridable Sub MouseUp(ByVal e As MouseEventArgs)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    ''' <summary>
    ''' The table view; the program only imports its namespace.
    ''' </summary>
    Public Class GridView
        Inherits BaseView
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.WinExplorer

    ''' <summary>
    ''' This stub's enum has no ExtraLarge or List member, unlike DevExpress, which has both;
    ''' ExtraLargeImageColumn below is therefore never read when picking an item's image.
    ''' </summary>
    Public Enum WinExplorerViewStyle
        [Default]
        Large
        Medium
        Small
        Tiles
        Content
    End Enum

    ''' <summary>
    ''' Which columns give an item its text, check box and images.
    ''' </summary>
    Public Class WinExplorerViewColumns
        Public Property TextColumn As GridColumn
        Public Property CheckBoxColumn As GridColumn
        Public Property SmallImageColumn As GridColumn
        Public Property MediumImageColumn As GridColumn
        Public Property LargeImageColumn As GridColumn
        Public Property ExtraLargeImageColumn As GridColumn
    End Class

    Public Class WinExplorerViewOptionsView
        Friend Owner As WinExplorerView
        Private _Style As WinExplorerViewStyle = WinExplorerViewStyle.Default
        Private _ShowCheckBoxes As Boolean

        Public Property Style As WinExplorerViewStyle
            Get
                Return _Style
            End Get
            Set(value As WinExplorerViewStyle)
                _Style = value
                Owner?.LayoutChanged()
            End Set
        End Property

        Public Property ShowCheckBoxes As Boolean
            Get
                Return _ShowCheckBoxes
            End Get
            Set(value As Boolean)
                _ShowCheckBoxes = value
                Owner?.LayoutChanged()
            End Set
        End Property
    End Class

    Public Class WinExplorerViewStyleOptions
        Public Property ItemWidth As Integer
    End Class

    Public Class WinExplorerViewOptionsViewStyles
        Public ReadOnly Property Content As New WinExplorerViewStyleOptions
    End Class

    Public Class WinExplorerViewAppearances
        Public ReadOnly Property ItemNormal As New AppearanceObject
        Public ReadOnly Property ItemHovered As New AppearanceObject
        Public ReadOnly Property ItemPressed As New AppearanceObject
    End Class

    ''' <summary>
    ''' What an item click reports about the item.
    ''' </summary>
    Public Class WinExplorerItemViewInfo
        Public Sub New(ByVal rowHandle As Integer, ByVal isChecked As Boolean)
            Me.RowHandle = rowHandle
            Me.IsChecked = isChecked
        End Sub

        Public ReadOnly Property RowHandle As Integer

        ''' <summary>
        ''' The item's check state before the click.
        ''' </summary>
        Public ReadOnly Property IsChecked As Boolean
    End Class

    Public Class WinExplorerViewItemClickEventArgs
        Inherits EventArgs

        Public Sub New(ByVal itemInfo As WinExplorerItemViewInfo)
            Me.ItemInfo = itemInfo
        End Sub

        Public ReadOnly Property ItemInfo As WinExplorerItemViewInfo
    End Class

    Public Delegate Sub WinExplorerViewItemClickEventHandler(ByVal sender As Object, ByVal e As WinExplorerViewItemClickEventArgs)

    ''' <summary>
    ''' Shows the rows of the grid's data source as items (image, text and check box) in the
    ''' chosen style; a click focuses the item and raises <see cref="ItemClick"/>, a click on the
    ''' check box also flips the check column. Row handles are positions in the shown rows.
    ''' </summary>
    Public Class WinExplorerView
        Inherits BaseView

        Private _Source As DataView
        Private _Rows As New List(Of DataRowView)
        Private _FocusedRowHandle As Integer = Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Private _FindFilterText As String = ""
        Private _PressedIndex As Integer = -1
        Private _PressedOnCheck As Boolean
        Private ReadOnly _Images As New Dictionary(Of DataRow, KeyValuePair(Of Object, Image))

        Public Event ItemClick As WinExplorerViewItemClickEventHandler

        Public Sub New()
            OptionsView.Owner = Me
        End Sub

        Public ReadOnly Property Columns As New GridColumnCollection
        Public ReadOnly Property ColumnSet As New WinExplorerViewColumns
        Public ReadOnly Property OptionsView As New WinExplorerViewOptionsView
        Public ReadOnly Property OptionsViewStyles As New WinExplorerViewOptionsViewStyles
        Public ReadOnly Property Appearance As New WinExplorerViewAppearances

        Public ReadOnly Property RowCount As Integer
            Get
                Return _Rows.Count
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                Return _FocusedRowHandle
            End Get
            Set(value As Integer)
                _FocusedRowHandle = If(value >= 0 AndAlso value < _Rows.Count, value, Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle)
                ScrollIntoView(_FocusedRowHandle)
                GridControl?.Invalidate()
            End Set
        End Property

        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            If rowHandle < 0 OrElse rowHandle >= _Rows.Count Then Return Nothing
            Return _Rows(rowHandle).Row
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(_FocusedRowHandle)
        End Function

        ''' <summary>
        ''' The focused row as the list holds it (a DataRowView).
        ''' </summary>
        Public Function GetFocusedRow() As Object
            If _FocusedRowHandle < 0 OrElse _FocusedRowHandle >= _Rows.Count Then Return Nothing
            Return _Rows(_FocusedRowHandle)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Dim row = GetDataRow(rowHandle)
            If row Is Nothing OrElse Not row.Table.Columns.Contains(fieldName) Then Return Nothing
            Return row(fieldName)
        End Function

        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String, ByVal value As Object)
            Dim row = GetDataRow(rowHandle)
            If row Is Nothing OrElse Not row.Table.Columns.Contains(fieldName) Then Return
            row(fieldName) = If(value, DBNull.Value)
        End Sub

        ''' <summary>
        ''' The search box's text; only rows with a shown text field containing it are shown.
        ''' </summary>
        Friend Property FindFilterText As String
            Get
                Return _FindFilterText
            End Get
            Set(value As String)
                If value = _FindFilterText Then Return
                _FindFilterText = value
                RebuildRows(False)
            End Set
        End Property

        Friend Overrides Sub Bind(ByVal source As DataView)
            If source Is _Source Then
                RebuildRows(False)
                Return
            End If
            If _Source IsNot Nothing Then RemoveHandler _Source.ListChanged, AddressOf SourceListChanged
            _Source = source
            If _Source IsNot Nothing Then AddHandler _Source.ListChanged, AddressOf SourceListChanged
            _Images.Clear()
            If GridControl IsNot Nothing Then GridControl.ScrollBar.Value = 0
            RebuildRows(True)
        End Sub

        Friend Overrides Sub RefreshData()
            RebuildRows(False)
        End Sub

        Private Sub SourceListChanged(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemChanged AndAlso _FindFilterText = "" Then
                GridControl?.Invalidate()
            Else
                RebuildRows(False)
            End If
        End Sub

        Private Sub RebuildRows(ByVal resetFocus As Boolean)
            Dim focused As DataRow = If(resetFocus, Nothing, GetFocusedDataRow())
            _Rows = New List(Of DataRowView)
            If _Source IsNot Nothing Then
                For Each drv As DataRowView In _Source
                    If drv.Row.RowState <> DataRowState.Deleted AndAlso drv.Row.RowState <> DataRowState.Detached AndAlso MatchesFind(drv) Then _Rows.Add(drv)
                Next
            End If
            ' The focused row keeps the focus while it is still shown; otherwise the first row gets it.
            Dim index As Integer = If(focused Is Nothing, -1, _Rows.FindIndex(Function(r) r.Row Is focused))
            _FocusedRowHandle = If(index >= 0, index, If(_Rows.Count > 0, 0, Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle))
            _PressedIndex = -1
            UpdateScroll()
            GridControl?.Invalidate()
        End Sub

        Private Function MatchesFind(ByVal drv As DataRowView) As Boolean
            If _FindFilterText = "" Then Return True
            Dim table = drv.Row.Table
            Dim fields As IEnumerable(Of String) = Columns.Where(Function(c) c.Visible).Select(Function(c) c.FieldName)
            If ColumnSet.TextColumn IsNot Nothing Then fields = fields.Concat({ColumnSet.TextColumn.FieldName})
            For Each f In fields.Distinct()
                If Not table.Columns.Contains(f) Then Continue For
                Dim col = table.Columns(f)
                If col.DataType Is GetType(Byte()) OrElse col.DataType Is GetType(Boolean) Then Continue For
                Dim v = drv.Row(col)
                If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso v.ToString().IndexOf(_FindFilterText, StringComparison.OrdinalIgnoreCase) >= 0 Then Return True
            Next
            Return False
        End Function

        Friend Sub LayoutChanged()
            UpdateScroll()
            GridControl?.Invalidate()
        End Sub

        ' ---- geometry ----

        Private ReadOnly Property ItemFont As Font
            Get
                Return If(Appearance.ItemNormal.Font, GridControl.Font)
            End Get
        End Property

        ''' <summary>
        ''' Image size, item size, and whether the text sits beside the image (else below it).
        ''' </summary>
        Private Sub GetMetrics(ByRef imageSize As Integer, ByRef itemSize As Size, ByRef textBeside As Boolean)
            Dim lineH As Integer = ItemFont.Height
            Dim check As Integer = If(ShowChecks, 18, 0)
            Select Case OptionsView.Style
                Case WinExplorerViewStyle.Small
                    imageSize = 16 : textBeside = True
                    itemSize = New Size(200, Math.Max(20, lineH + 6))
                Case WinExplorerViewStyle.Content
                    imageSize = 32 : textBeside = True
                    Dim w As Integer = If(OptionsViewStyles.Content.ItemWidth > 0, OptionsViewStyles.Content.ItemWidth, ClientWidth - 8)
                    itemSize = New Size(Math.Max(60, w), 42)
                Case WinExplorerViewStyle.Tiles
                    imageSize = 48 : textBeside = True
                    itemSize = New Size(250, 58)
                Case WinExplorerViewStyle.Large
                    imageSize = 96 : textBeside = False
                    itemSize = New Size(124, 96 + 12 + lineH * 2)
                Case Else
                    imageSize = 48 : textBeside = False
                    itemSize = New Size(96, 48 + 12 + lineH * 2)
            End Select
            If textBeside Then itemSize.Width += check
        End Sub

        Private ReadOnly Property ShowChecks As Boolean
            Get
                Return OptionsView.ShowCheckBoxes AndAlso ColumnSet.CheckBoxColumn IsNot Nothing
            End Get
        End Property

        Private ReadOnly Property ClientWidth As Integer
            Get
                If GridControl Is Nothing Then Return 0
                Return GridControl.ClientSize.Width - If(GridControl.ScrollBar.Visible, GridControl.ScrollBar.Width, 0)
            End Get
        End Property

        Private Const Gap As Integer = 4

        Private Function ColumnCount(ByVal itemSize As Size) As Integer
            Return Math.Max(1, (ClientWidth - Gap) \ (itemSize.Width + Gap))
        End Function

        Private Function ItemBounds(ByVal index As Integer) As Rectangle
            Dim imageSize As Integer, itemSize As Size, beside As Boolean
            GetMetrics(imageSize, itemSize, beside)
            Dim cols = ColumnCount(itemSize)
            Dim x As Integer = Gap + (index Mod cols) * (itemSize.Width + Gap)
            Dim y As Integer = Gap + (index \ cols) * (itemSize.Height + Gap) - GridControl.ScrollBar.Value
            Return New Rectangle(x, y, itemSize.Width, itemSize.Height)
        End Function

        Private Function CheckBounds(ByVal item As Rectangle) As Rectangle
            Dim imageSize As Integer, itemSize As Size, beside As Boolean
            GetMetrics(imageSize, itemSize, beside)
            If beside Then Return New Rectangle(item.X + 3, item.Y + (item.Height - 14) \ 2, 14, 14)
            Return New Rectangle(item.X + 3, item.Y + 3, 14, 14)
        End Function

        Friend Overrides Sub UpdateScroll()
            If GridControl Is Nothing Then Return
            Dim sb = GridControl.ScrollBar
            Dim imageSize As Integer, itemSize As Size, beside As Boolean
            For pass As Integer = 0 To 1
                GetMetrics(imageSize, itemSize, beside)
                Dim rows As Integer = CInt(Math.Ceiling(_Rows.Count / ColumnCount(itemSize)))
                Dim total As Integer = Gap + rows * (itemSize.Height + Gap)
                Dim page As Integer = Math.Max(1, GridControl.ClientSize.Height)
                Dim need As Boolean = total > page
                If need Then
                    sb.LargeChange = page
                    sb.SmallChange = Math.Max(1, itemSize.Height \ 2)
                    sb.Maximum = total - 1
                    If sb.Value > total - page Then sb.Value = Math.Max(0, total - page)
                Else
                    sb.Value = 0
                End If
                If sb.Visible = need Then Exit For
                sb.Visible = need
            Next
        End Sub

        Private Sub ScrollIntoView(ByVal index As Integer)
            If GridControl Is Nothing OrElse index < 0 OrElse Not GridControl.ScrollBar.Visible Then Return
            Dim r = ItemBounds(index)
            Dim sb = GridControl.ScrollBar
            Dim limit As Integer = sb.Maximum - sb.LargeChange + 1
            If r.Top < 0 Then
                sb.Value = Math.Max(0, Math.Min(limit, sb.Value + r.Top - Gap))
            ElseIf r.Bottom > GridControl.ClientSize.Height Then
                sb.Value = Math.Max(0, Math.Min(limit, sb.Value + r.Bottom - GridControl.ClientSize.Height + Gap))
            End If
        End Sub

        Private Function HitTest(ByVal p As Point) As Integer
            If GridControl Is Nothing Then Return -1
            For i As Integer = 0 To _Rows.Count - 1
                Dim r = ItemBounds(i)
                If r.Top > GridControl.ClientSize.Height Then Exit For
                If r.Contains(p) Then Return i
            Next
            Return -1
        End Function

        ' ---- values shown ----

        Private Function IsChecked(ByVal index As Integer) As Boolean
            If ColumnSet.CheckBoxColumn Is Nothing Then Return False
            Dim v = GetRowCellValue(index, ColumnSet.CheckBoxColumn.FieldName)
            Return v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v)
        End Function

        Private Function ImageColumn() As GridColumn
            Select Case OptionsView.Style
                Case WinExplorerViewStyle.Small : Return ColumnSet.SmallImageColumn
                Case WinExplorerViewStyle.Large : Return ColumnSet.LargeImageColumn
                Case Else : Return ColumnSet.MediumImageColumn
            End Select
        End Function

        ''' <summary>
        ''' The item's image: an Image as is, PNG (or other image file) bytes decoded once.
        ''' </summary>
        Private Function ItemImage(ByVal index As Integer) As Image
            Dim col = ImageColumn()
            If col Is Nothing Then Return Nothing
            Dim row = GetDataRow(index)
            Dim v = GetRowCellValue(index, col.FieldName)
            If TypeOf v Is Image Then Return CType(v, Image)
            If Not TypeOf v Is Byte() Then Return Nothing
            Dim cached As KeyValuePair(Of Object, Image) = Nothing
            If _Images.TryGetValue(row, cached) AndAlso cached.Key Is v Then Return cached.Value
            Dim img As Image = Nothing
            Try
                Using ms As New IO.MemoryStream(CType(v, Byte())), tmp = Image.FromStream(ms)
                    img = New Bitmap(tmp)
                End Using
            Catch
            End Try
            _Images(row) = New KeyValuePair(Of Object, Image)(v, img)
            Return img
        End Function

        Private Function ItemText(ByVal index As Integer) As String
            If ColumnSet.TextColumn Is Nothing Then Return ""
            Dim v = GetRowCellValue(index, ColumnSet.TextColumn.FieldName)
            Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
        End Function

        ' ---- painting and mouse ----

        Friend Overrides Sub Draw(ByVal g As Graphics)
            If GridControl Is Nothing Then Return
            Dim imageSize As Integer, itemSize As Size, beside As Boolean
            GetMetrics(imageSize, itemSize, beside)
            Dim font = ItemFont
            Dim foreColor = If(GridControl.Enabled, GridControl.ForeColor, SystemColors.GrayText)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            For i As Integer = 0 To _Rows.Count - 1
                Dim r = ItemBounds(i)
                If r.Bottom < 0 Then Continue For
                If r.Top > GridControl.ClientSize.Height Then Exit For
                If i = _FocusedRowHandle Then
                    Using b As New SolidBrush(Color.FromArgb(204, 232, 255))
                        g.FillRectangle(b, r)
                    End Using
                    Using p As New Pen(Color.FromArgb(153, 209, 255))
                        g.DrawRectangle(p, r.X, r.Y, r.Width - 1, r.Height - 1)
                    End Using
                End If
                Dim left As Integer = r.X + 4
                If ShowChecks Then
                    Dim cb = CheckBounds(r)
                    ControlPaint.DrawCheckBox(g, cb, If(IsChecked(i), ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                    If beside Then left = cb.Right + 4
                End If
                Dim imgRect, textRect As Rectangle
                Dim flags As TextFormatFlags = TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
                If beside Then
                    imgRect = New Rectangle(left, r.Y + (r.Height - imageSize) \ 2, imageSize, imageSize)
                    textRect = New Rectangle(imgRect.Right + 6, r.Y, r.Right - imgRect.Right - 8, r.Height)
                    flags = flags Or TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.SingleLine
                Else
                    imgRect = New Rectangle(r.X + (r.Width - imageSize) \ 2, r.Y + 6, imageSize, imageSize)
                    textRect = New Rectangle(r.X + 2, imgRect.Bottom + 4, r.Width - 4, r.Bottom - imgRect.Bottom - 6)
                    flags = flags Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.WordBreak
                End If
                Dim img = ItemImage(i)
                If img IsNot Nothing Then
                    Dim scale As Double = Math.Min(imageSize / Math.Max(1, img.Width), imageSize / Math.Max(1, img.Height))
                    Dim w As Integer = Math.Max(1, CInt(img.Width * scale)), h As Integer = Math.Max(1, CInt(img.Height * scale))
                    g.DrawImage(img, New Rectangle(imgRect.X + (imageSize - w) \ 2, imgRect.Y + (imageSize - h) \ 2, w, h))
                End If
                TextRenderer.DrawText(g, ItemText(i), font, textRect, foreColor, flags)
            Next
        End Sub

        Friend Overrides Sub MouseDown(ByVal e As MouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            _PressedIndex = HitTest(e.Location)
            _PressedOnCheck = _PressedIndex >= 0 AndAlso ShowChecks AndAlso CheckBounds(ItemBounds(_PressedIndex)).Contains(e.Location)
            If _PressedIndex >= 0 Then FocusedRowHandle = _PressedIndex
        End Sub

        Friend Overrides Sub MouseUp(ByVal e As MouseEventArgs)
            Dim index = _PressedIndex
            _PressedIndex = -1
            If e.Button <> MouseButtons.Left OrElse index < 0 OrElse HitTest(e.Location) <> index Then Return
            Dim wasChecked = IsChecked(index)
            If _PressedOnCheck Then SetRowCellValue(index, ColumnSet.CheckBoxColumn.FieldName, Not wasChecked)
            RaiseEvent ItemClick(Me, New WinExplorerViewItemClickEventArgs(New WinExplorerItemViewInfo(index, wasChecked)))
        End Sub
    End Class

End Namespace
