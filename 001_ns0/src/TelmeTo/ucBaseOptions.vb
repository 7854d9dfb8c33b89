Namespace TelmeTo
''' <summary>
''' The template chooser a project editor can hand to frmLoadProject (its TemplateCenter).
''' </summary>
Public Class ucBaseOptions
    Inherits DevExpress.XtraEditors.XtraUserControl
End Class
End Namespace
