' Declares the DevExpress XtraForm `frmColorPalettes`, its child controls and a
' `SelectedColorChanged` event. The controls include an image combo box, a navigation frame with
' two pages, colour picker, table, list and eyedropper controls, buttons, layout items and message
' components. The constructor must run `InitializeComponent` before any of these fields is used.
' `Dispose` releases the components container and then the base form.
Imports TelvaLin.ColorPicker
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports TelvaLin.GlobalResources
Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmColorPalettes
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is declared `WithEvents`, so methods can attach to its events with
    ''' `Handles` clauses, and assigning a new instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents cbPalettes As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents NavigationFrame1 As DevExpress.XtraBars.Navigation.NavigationFrame
    Friend WithEvents NavigationPage2 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents cpcColors As TelvaLin.ColorPicker.ColorPickerCtrl
    Friend WithEvents NavigationPage1 As DevExpress.XtraBars.Navigation.NavigationPage
    Friend WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents ctCustomTable As TelvaLin.ColorPicker.ColorTable
    Friend WithEvents clbColors As TelvaLin.ColorPicker.ColorListBox
    Friend WithEvents cpeColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents btnAddColor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveIcon As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ecpColor As TelvaLin.ColorPicker.EyedropColorPicker
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    ''' <summary>
    ''' These message components are held as fields like the visible controls, so the form can use
    ''' them wherever it needs them.
    ''' </summary>
    Friend WithEvents msgListFull As TelvaLin.Message.Message
    Friend WithEvents msgDelete As TelvaLin.Message.Message
    Friend WithEvents msgTelvaLinPack As TelvaLin.Message.Message
    Friend WithEvents msgColorLimit As TelvaLin.Message.Message
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgEdit As TelvaLin.Message.Message

    ''' <summary>
    ''' Listeners subscribe through a `SelectedColorChangedEventHandler` delegate; nothing in this
    ''' class raises the event.
    ''' </summary>
    Public Event SelectedColorChanged As SelectedColorChangedEventHandler

    ''' <summary>
    ''' `InitializeComponent` has to run first: until it does, every control field above is Nothing
    ''' and any access throws.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit `Dispose` call (disposing True), not from
        ' the finalizer. The Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call runs on both paths, so the base form still releases its own resources when
        ' `components` is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
