' Stands in for DevExpress (XtraEditors, XtraEditors.Controls, XtraEditors.Repository): forms, editors, buttons and the message box.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum FormBorderEffect
        [Default]
        Shadow
    End Enum

    Public Enum ImageLocation
        MiddleCenter
    End Enum

    Public Enum LabelAutoSizeMode
        [Default]
        Vertical
    End Enum

    ''' <summary>
    ''' A plain Form with the skin settings the designers set.
    ''' </summary>
    Public Class XtraForm
        Inherits Form

        ''' <summary>
        ''' LookAndFeel and FormBorderEffect are only held here, and the form is drawn as a plain
        ''' WinForms form; DevExpress skins an XtraForm and draws the chosen border effect.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public Property FormBorderEffect As FormBorderEffect
    End Class

    ''' <summary>
    ''' A plain UserControl.
    ''' </summary>
    Public Class XtraUserControl
        Inherits UserControl
    End Class

    ''' <summary>
    ''' Shows a standard message box.
    ''' </summary>
    Public NotInheritable Class XtraMessageBox
        Private Sub New()
        End Sub

        Public Shared Function Show(ByVal text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function
    End Class

    ''' <summary>
    ''' A Button that shows its image left of its caption.
    ''' </summary>
    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            ImageAlign = ContentAlignment.MiddleLeft
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        Public Property StyleController As Object
        ''' <summary>
        ''' ToolTip and ToolTipTitle are only held in this stub and are never shown on hover, unlike
        ''' DevExpress, which shows them as the button's tooltip.
        ''' </summary>
        Public Property ToolTip As String = ""
        Public Property ToolTipTitle As String = ""
    End Class

    ''' <summary>
    ''' A Label whose font and colours come from <see cref="Appearance"/>.
    ''' </summary>
    Public Class LabelControl
        Inherits Label

        Private _AutoSizeMode As LabelAutoSizeMode = LabelAutoSizeMode.Default

        Public Sub New()
            AddHandler Appearance.Changed, Sub() ApplyAppearance(Me, Appearance)
            AutoSize = True
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property StyleController As Object
        Public Property LineVisible As Boolean

        ''' <summary>
        ''' Default lets the label grow with its text; Vertical keeps the designed size (the text
        ''' wraps).
        ''' </summary>
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _AutoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _AutoSizeMode = value
                AutoSize = (value = LabelAutoSizeMode.Default)
            End Set
        End Property

        ''' <summary>
        ''' With <see cref="LineVisible"/>, a line runs from the end of the text to the right edge.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not LineVisible Then Return
            Dim textSize = TextRenderer.MeasureText(Text, Font)
            Dim y As Integer = Math.Min(Height - 1, textSize.Height \ 2)
            If textSize.Width + 6 < Width Then e.Graphics.DrawLine(SystemPens.ControlDark, textSize.Width + 4, y, Width - 1, y)
        End Sub

        ''' <summary>
        ''' Applies the font and colours an appearance holds to a control.
        ''' </summary>
        Friend Shared Sub ApplyAppearance(ByVal target As Control, ByVal appearance As AppearanceObject)
            ' Only the font and the back colour are copied here; the fore colour and text options
            ' that a DevExpress appearance applies never reach the control in this stub.
            If appearance.Font IsNot Nothing Then target.Font = appearance.Font
            If Not appearance.BackColor.IsEmpty Then target.BackColor = appearance.BackColor
        End Sub
    End Class

    ''' <summary>
    ''' A Panel.
    ''' </summary>
    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A TextBox that raises <see cref="EditValueChanged"/> when its text changes.
    ''' </summary>
    Public Class TextEdit
        Inherits TextBox

        Private ReadOnly _Properties As RepositoryItemTextEdit

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _Properties = CreateProperties()
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit(Me)
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _Properties
            End Get
        End Property

        Public Property StyleController As Object

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A <see cref="TextEdit"/> with buttons at its right edge; a click on one raises
    ''' <see cref="ButtonClick"/> with that button.
    ''' </summary>
    Public Class ButtonEdit
        Inherits TextEdit

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            EditorButtonHost.Attach(Me, Properties.Buttons, 0, AddressOf OnButtonClick)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit(Me)
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overridable Sub OnButtonClick(ByVal button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub
    End Class

    ''' <summary>
    ''' A search box: the text typed filters the grid set as its <see cref="Client"/>; the clear
    ''' button empties it.
    ''' </summary>
    Public Class SearchControl
        Inherits ButtonEdit

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemSearchControl(Me)
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSearchControl
            Get
                Return CType(MyBase.Properties, RepositoryItemSearchControl)
            End Get
        End Property

        Public Property Client As Object
            Get
                Return Properties.Client
            End Get
            Set(value As Object)
                Properties.Client = value
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            ' This stub filters at once on every text change, and only when the client is a
            ' GridControl; DevExpress waits for the search control's find delay and works with any
            ' search client.
            ApplyFilter()
        End Sub

        Protected Overrides Sub OnButtonClick(button As EditorButton)
            If button.Kind = ButtonPredefines.Clear Then Text = "" Else ApplyFilter()
            MyBase.OnButtonClick(button)
        End Sub

        Private Sub ApplyFilter()
            Dim grid = TryCast(Properties.Client, XtraGrid.GridControl)
            If grid IsNot Nothing Then grid.ApplyFindFilter(Text)
        End Sub
    End Class

    ''' <summary>
    ''' A ComboBox whose list is <c>Properties.Items</c>.
    ''' </summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Private ReadOnly _Properties As RepositoryItemComboBox

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            _Properties = CreateProperties()
            EditorButtonHost.Attach(Me, _Properties.Buttons, SystemInformation.VerticalScrollBarWidth + 2, AddressOf OnButtonClick)
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemComboBox
            Return New RepositoryItemComboBox(Me)
        End Function

        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _Properties
            End Get
        End Property

        Public Property StyleController As Object

        Protected Overridable Sub OnButtonClick(ByVal button As EditorButton)
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(button))
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down list of <see cref="ImageComboBoxItem"/>s, each drawn with its image from
    ''' <c>Properties.SmallImages</c> and its description.
    ''' </summary>
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            DrawMode = DrawMode.OwnerDrawFixed
            ItemHeight = 20
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItemComboBox
            Return New RepositoryItemImageComboBox(Me)
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim item = Items(e.Index)
                Dim x As Integer = e.Bounds.X + 2
                Dim imgItem = TryCast(item, ImageComboBoxItem)
                Dim images = TryCast(Properties.SmallImages, ImageCollection)
                If imgItem IsNot Nothing AndAlso images IsNot Nothing AndAlso imgItem.ImageIndex >= 0 AndAlso imgItem.ImageIndex < images.Images.Count AndAlso images.Images(imgItem.ImageIndex) IsNot Nothing Then
                    Dim img = images.Images(imgItem.ImageIndex)
                    Dim h As Integer = e.Bounds.Height - 2
                    Dim w As Integer = Math.Min(CInt(img.Width * h / Math.Max(1, img.Height)), e.Bounds.Width \ 2)
                    e.Graphics.DrawImage(img, New Rectangle(x, e.Bounds.Y + 1, w, h))
                    x += w + 4
                End If
                TextRenderer.DrawText(e.Graphics, item.ToString(), e.Font, New Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
            e.DrawFocusRectangle()
        End Sub
    End Class

    ''' <summary>
    ''' A NumericUpDown; its edit value is the number, and every change of the text raises
    ''' <see cref="EditValueChanged"/>.
    ''' </summary>
    Public Class SpinEdit
        Inherits NumericUpDown

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties = New RepositoryItemSpinEdit(Me)
            ' The range is fixed at ±1,000,000, and an EditValue beyond it throws from
            ' NumericUpDown; a DevExpress SpinEdit has no limit while its MinValue and MaxValue
            ' are both zero.
            Minimum = -1000000
            Maximum = 1000000
        End Sub

        Public ReadOnly Property Properties As RepositoryItemSpinEdit
        Public Property StyleController As Object

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = CDec(value)
            End Set
        End Property

        ''' <summary>
        ''' True while the user edits the control (it has the focus).
        ''' </summary>
        Public ReadOnly Property IsEditorActive As Boolean
            Get
                Return ContainsFocus
            End Get
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A CheckBox; with <c>Properties.CheckStyle = Radio</c> it acts as a radio button among the
    ''' check edits of its parent with the same <c>RadioGroupIndex</c>.
    ''' </summary>
    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New RepositoryItemCheckEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
        Public Property StyleController As Object

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property

        Private ReadOnly Property IsRadio As Boolean
            Get
                Return Properties.CheckStyle = CheckStyles.Radio
            End Get
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If IsRadio Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If IsRadio AndAlso Checked AndAlso Parent IsNot Nothing Then
                For Each other In Parent.Controls.OfType(Of CheckEdit)()
                    If other IsNot Me AndAlso other.IsRadio AndAlso other.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then other.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Friend Sub UpdateStyle()
            AutoCheck = Not IsRadio
        End Sub
    End Class

    ''' <summary>
    ''' A Button that shows a colour; a click opens a colour dialog to pick another.
    ''' </summary>
    Public Class ColorPickEdit
        Inherits Button

        Private _Color As Color = Color.Black

        Public Property StyleController As Object

        Public Property Color As Color
            Get
                Return _Color
            End Get
            Set(value As Color)
                _Color = value
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' A click opens the standard colour dialog and raises no change event for the picked
        ''' colour; the DevExpress ColorPickEdit drops down its own palette and raises
        ''' EditValueChanged.
        ''' </summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            Using dlg As New ColorDialog With {.Color = _Color, .FullOpen = True}
                If dlg.ShowDialog(FindForm()) = DialogResult.OK Then Color = dlg.Color
            End Using
        End Sub

        Protected Overrides Sub OnPaint(pevent As PaintEventArgs)
            MyBase.OnPaint(pevent)
            Dim r As New Rectangle(4, 4, Math.Max(1, Width - 9), Math.Max(1, Height - 9))
            Using b As New SolidBrush(_Color)
                pevent.Graphics.FillRectangle(b, r)
            End Using
            pevent.Graphics.DrawRectangle(Pens.Gray, r)
        End Sub
    End Class

    ''' <summary>
    ''' A PictureBox that raises <see cref="ImageChanged"/> and can load an image file.
    ''' </summary>
    Public Class PictureEdit
        Inherits PictureBox
        Implements ISupportInitialize

        Public Event ImageChanged As EventHandler

        Public Sub New()
            Properties = New RepositoryItemPictureEdit(Me)
            BorderStyle = BorderStyle.FixedSingle
        End Sub

        Public ReadOnly Property Properties As RepositoryItemPictureEdit
        Public Property StyleController As Object

        Public Shadows Property Image As Image
            Get
                Return MyBase.Image
            End Get
            Set(value As Image)
                MyBase.Image = value
                RaiseEvent ImageChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Asks for an image file and shows it (read into memory, so the file stays free).
        ''' </summary>
        Public Sub LoadImage()
            Using dlg As New OpenFileDialog With {.Filter = "Image Files|*.png;*.jpg;*.jpeg;*.bmp;*.gif;*.ico;*.tif;*.tiff|All Files|*.*", .Title = "Open"}
                If dlg.ShowDialog(FindForm()) <> DialogResult.OK Then Return
                Dim bytes = IO.File.ReadAllBytes(dlg.FileName)
                Image = New Bitmap(New IO.MemoryStream(bytes))
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' A ProgressBar whose value is <see cref="Position"/>.
    ''' </summary>
    Public Class ProgressBarControl
        Inherits ProgressBar

        Public Sub New()
            Properties = New RepositoryItemProgressBar(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemProgressBar
        Public Property StyleController As Object

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(value As Integer)
                Me.Value = Math.Max(Minimum, Math.Min(Maximum, value))
                Update()
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A ListBox whose font comes from <see cref="Appearance"/>.
    ''' </summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub New()
            AddHandler Appearance.Changed, Sub() LabelControl.ApplyAppearance(Me, Appearance)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property StyleController As Object

        Public ReadOnly Property ItemCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Property SortOrder As SortOrder
            Get
                Return If(Sorted, SortOrder.Ascending, SortOrder.None)
            End Get
            Set(value As SortOrder)
                Sorted = value <> SortOrder.None
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Shows the buttons of an <see cref="EditorButtonCollection"/> as child buttons at the right
    ''' edge of an editor (left of <c>reserve</c> pixels); drop-down buttons are the editor's own.
    ''' </summary>
    Friend Class EditorButtonHost
        Private ReadOnly _Editor As Control
        Private ReadOnly _Buttons As EditorButtonCollection
        Private ReadOnly _Reserve As Integer
        Private ReadOnly _Click As Action(Of EditorButton)
        Private ReadOnly _Shown As New List(Of Button)

        Private Sub New(editor As Control, buttons As EditorButtonCollection, reserve As Integer, click As Action(Of EditorButton))
            _Editor = editor
            _Buttons = buttons
            _Reserve = reserve
            _Click = click
            AddHandler buttons.Changed, Sub() Rebuild()
            AddHandler editor.Resize, Sub() Arrange()
            AddHandler editor.Layout, Sub() Arrange()
        End Sub

        Friend Shared Sub Attach(editor As Control, buttons As EditorButtonCollection, reserve As Integer, click As Action(Of EditorButton))
            Dim host As New EditorButtonHost(editor, buttons, reserve, click)
        End Sub

        Private Sub Rebuild()
            For Each b In _Shown
                _Editor.Controls.Remove(b)
                b.Dispose()
            Next
            _Shown.Clear()
            For Each eb In _Buttons
                If eb.Kind = ButtonPredefines.Combo OrElse Not eb.Visible Then Continue For
                ' A framed button in the control colour, so that it shows even with a blank image.
                Dim b As New Button With {.Cursor = Cursors.Default, .Enabled = eb.Enabled, .TabStop = False, .Tag = eb,
                                          .BackColor = SystemColors.Control, .Padding = Padding.Empty, .Margin = Padding.Empty}
                Dim label As String = ""
                If eb.Image IsNot Nothing Then
                    b.Image = eb.Image
                    If eb.Caption <> "" Then b.Text = eb.Caption : b.TextImageRelation = TextImageRelation.ImageBeforeText
                ElseIf eb.Kind = ButtonPredefines.Clear Then
                    label = "×"
                ElseIf eb.Kind = ButtonPredefines.Search Then
                    b.Image = SearchGlyph()
                Else
                    label = If(eb.Caption <> "", eb.Caption, "…")
                End If
                ' Mono leaves out the text of a button as low as the editor: a caption or glyph
                ' without an image is drawn here, centred.
                If label <> "" Then AddHandler b.Paint, Sub(s, e) TextRenderer.DrawText(e.Graphics, label, b.Font, b.ClientRectangle, If(b.Enabled, b.ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoPadding)
                AddHandler b.Click, Sub() _Click(eb)
                _Shown.Add(b)
                _Editor.Controls.Add(b)
            Next
            Arrange()
        End Sub

        Private Sub Arrange()
            Dim h As Integer = Math.Max(1, _Editor.ClientSize.Height)
            Dim right As Integer = _Editor.ClientSize.Width - _Reserve
            ' The first button sits leftmost, as in the designer's order.
            For i As Integer = _Shown.Count - 1 To 0 Step -1
                Dim b = _Shown(i)
                Dim eb = CType(b.Tag, EditorButton)
                Dim w As Integer = If(eb.Width > 0, eb.Width, Math.Max(h, If(b.Text <> "" AndAlso b.Image IsNot Nothing, TextRenderer.MeasureText(b.Text, b.Font).Width + b.Image.Width + 10, h)))
                right -= w
                b.SetBounds(right, 0, w, h)
            Next
        End Sub

        Private Shared Function SearchGlyph() As Image
            Dim bmp As New Bitmap(14, 14)
            Using g = Graphics.FromImage(bmp), p As New Pen(Color.DimGray, 2)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.DrawEllipse(p, 1, 1, 8, 8)
                g.DrawLine(p, 8, 8, 13, 13)
            End Using
            Return bmp
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Combo
        Clear
        Search
    End Enum

    Public Enum CheckStyles
        Standard
        Radio
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

    Public Enum PictureSizeMode
        Clip
        Zoom
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
    End Enum

    ''' <summary>
    ''' A button of a button editor; <see cref="Index"/> is its position in the editor's buttons.
    ''' </summary>
    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Glyph)
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        ''' <summary>
        ''' The arguments isLeft, imageLocation, shortcut, appearance, toolTip, tag, superTip and
        ''' enableImageTransparency are ignored by this stub, so a left button still sits at the
        ''' right edge; DevExpress keeps and uses them.
        ''' </summary>
        Public Sub New(ByVal kind As ButtonPredefines, ByVal caption As String, ByVal width As Integer, ByVal enabled As Boolean,
                       ByVal visible As Boolean, ByVal isLeft As Boolean, ByVal imageLocation As XtraEditors.ImageLocation,
                       ByVal image As Image, ByVal shortcut As KeyShortcut, ByVal appearance As AppearanceObject,
                       ByVal toolTip As String, ByVal tag As Object, ByVal superTip As SuperToolTip, ByVal enableImageTransparency As Boolean)
            Me.Kind = kind
            Me.Caption = If(caption, "")
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            Me.Image = image
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property Image As Image

        Private _Index As Integer = -1

        Public Property Index As Integer
            Get
                Return _Index
            End Get
            Friend Set(value As Integer)
                _Index = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The buttons of an editor, numbered in order.
    ''' </summary>
    Public Class EditorButtonCollection
        Inherits ObjectModel.Collection(Of EditorButton)

        Friend Event Changed As EventHandler

        Public Sub AddRange(ByVal buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub

        ''' <summary>
        ''' Only insertion renumbers Index and raises Changed in this stub; removing or replacing a
        ''' button leaves the indexes and the shown buttons as they were, whereas DevExpress updates
        ''' both.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            For i As Integer = 0 To Count - 1
                Me(i).Index = i
            Next
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    ''' <summary>
    ''' An entry of an image combo box: its text, its image index and the value it stands for.
    ''' </summary>
    Public Class ImageComboBoxItem
        Public Property Description As String = ""
        Public Property ImageIndex As Integer = -1
        Public Property Value As Object

        Public Overrides Function ToString() As String
            Return If(Description, "")
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Mask

    ''' <summary>
    ''' The input mask of an editor; it is only held.
    ''' </summary>
    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>
    ''' The settings of an editor (its <c>Properties</c>); they act on the editor they belong to.
    ''' </summary>
    Public Class RepositoryItem
        Implements ISupportInitialize

        Protected ReadOnly Owner As Control

        Public Sub New(ByVal owner As Control)
            Me.Owner = owner
            AddHandler Appearance.Changed, Sub() LabelControl.ApplyAppearance(owner, Appearance)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property AutoHeight As Boolean = True

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Mask As New Mask.MaskProperties
        ''' <summary>
        ''' NullValuePrompt is only held here, so an empty editor shows no prompt text, unlike
        ''' DevExpress, which shows it grey while the editor is empty.
        ''' </summary>
        Public Property NullValuePrompt As String = ""

        Public Property [ReadOnly] As Boolean
            Get
                Return CType(Owner, TextBox).ReadOnly
            End Get
            Set(value As Boolean)
                CType(Owner, TextBox).ReadOnly = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection
    End Class

    Public Class RepositoryItemSearchControl
        Inherits RepositoryItemButtonEdit

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        ''' <summary>
        ''' The grid the search text filters.
        ''' </summary>
        Public Property Client As Object
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItem

        Private _TextEditStyle As TextEditStyles = TextEditStyles.Standard

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return CType(Owner, ComboBox).Items
            End Get
        End Property

        Public Property Sorted As Boolean
            Get
                Return CType(Owner, ComboBox).Sorted
            End Get
            Set(value As Boolean)
                CType(Owner, ComboBox).Sorted = value
            End Set
        End Property

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _TextEditStyle
            End Get
            Set(value As TextEditStyles)
                _TextEditStyle = value
                CType(Owner, ComboBox).DropDownStyle = If(value = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            End Set
        End Property
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox

        Private _SmallImages As Object

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        ''' <summary>
        ''' The <see cref="ImageCollection"/> the items' ImageIndex points into.
        ''' </summary>
        Public Property SmallImages As Object
            Get
                Return _SmallImages
            End Get
            Set(value As Object)
                _SmallImages = value
                Owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItem

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public ReadOnly Property Mask As New Mask.MaskProperties
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _CheckStyle As CheckStyles = CheckStyles.Standard

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property RadioGroupIndex As Integer = -1

        Public Property Caption As String
            Get
                Return Owner.Text
            End Get
            Set(value As String)
                Owner.Text = value
            End Set
        End Property

        Public Property CheckStyle As CheckStyles
            Get
                Return _CheckStyle
            End Get
            Set(value As CheckStyles)
                _CheckStyle = value
                CType(Owner, CheckEdit).UpdateStyle()
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Private _SizeMode As PictureSizeMode = PictureSizeMode.Clip

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        ''' <summary>
        ''' ShowMenu and ShowCameraMenuItem are only held, and no context menu appears; a DevExpress
        ''' PictureEdit offers one to load, cut, copy and paste the image.
        ''' </summary>
        Public Property ShowMenu As Boolean = True
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility

        Public Property SizeMode As PictureSizeMode
            Get
                Return _SizeMode
            End Get
            Set(value As PictureSizeMode)
                _SizeMode = value
                CType(Owner, PictureBox).SizeMode = If(value = PictureSizeMode.Zoom, PictureBoxSizeMode.Zoom, PictureBoxSizeMode.Normal)
            End Set
        End Property
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Sub New(ByVal owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property Maximum As Integer
            Get
                Return CType(Owner, ProgressBar).Maximum
            End Get
            Set(value As Integer)
                CType(Owner, ProgressBar).Maximum = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The clear button of a search box.
    ''' </summary>
    Public Class ClearButton
        Inherits EditorButton

        Public Sub New()
            MyBase.New(ButtonPredefines.Clear)
        End Sub

        Public Sub New(ByVal width As Integer, ByVal imageLocation As XtraEditors.ImageLocation, ByVal image As Image, ByVal enabled As Boolean, ByVal visible As Boolean)
            MyBase.New(ButtonPredefines.Clear, "", width, enabled, visible, False, imageLocation, image, Nothing, Nothing, "", Nothing, Nothing, True)
        End Sub
    End Class

    ''' <summary>
    ''' The search button of a search box.
    ''' </summary>
    Public Class SearchButton
        Inherits EditorButton

        Public Sub New()
            MyBase.New(ButtonPredefines.Search)
        End Sub

        Public Sub New(ByVal width As Integer, ByVal imageLocation As XtraEditors.ImageLocation, ByVal image As Image, ByVal enabled As Boolean, ByVal visible As Boolean)
            MyBase.New(ButtonPredefines.Search, "", width, enabled, visible, False, imageLocation, image, Nothing, Nothing, "", Nothing, Nothing, True)
        End Sub
    End Class

End Namespace
