' A dialog for creating or editing a pack, which is a name plus a logo image. The caller sets ID
' before showing the form. On load, an ID other than -1 loads that SingleItem_Pack into the logo
' and name fields; otherwise a blank pack is created. Apply needs both a logo and a non-blank
' name. It stores the logo resized to 128 by 128 and 16 by 16 as bytes, saves, and closes with OK.
Imports System.Drawing.Imaging

Namespace TelmeTo
Public Class frmNewPack

    ''' <summary>
    ''' -1 marks a new pack; any other value set through ID selects an existing pack to edit.
    ''' </summary>
    Private _id As Integer = -1
    Private _managePack As SingleItem_Pack
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property ID() As Integer
        Get
            Return Me._id
        End Get
        Set(ByVal value As Integer)
            Me._id = value
        End Set
    End Property

    Private Sub frmNewPack_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.Resources.Icon
        ' ID must be set before the form loads, because only Load reads it to choose between
        ' editing and creating.
        If Me._id <> -1 Then
            _managePack = New SingleItem_Pack(Me._id)
            pbLogo.Image = _managePack.clmLogo.ByteToImage()
            TextEdit1.Text = _managePack.clmPackName
        Else
            _managePack = New SingleItem_Pack()
        End If
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        pbLogo.LoadImage()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' The caller reads DialogResult to tell a cancelled dialog (Cancel) from a saved pack
        ' (OK).
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ' Trimming the name means a name made only of spaces counts as empty and shows msgData.
        If pbLogo.Image IsNot Nothing And TextEdit1.Text.Trim <> "" Then
            If Me._id > -1 Then 'Edit
                Dim large As Image = pbLogo.Image.ResizeImage(New Size(128, 128), True)
                Dim small As Image = pbLogo.Image.ResizeImage(New Size(16, 16), True)
                With _managePack
                    .clmIsSvg = False
                    .clmLogo = large.ToByte
                    .clmShell = small.ToByte
                    ' The resized images are disposed once their bytes have been taken.
                    large.Dispose()
                    small.Dispose()
                    .clmPackName = TextEdit1.Text
                    .clmSerial = ""
                    .clmTemplate = False
                    .clmColor = ""
                    .Save()
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End With
            Else
                ' Only a new pack is checked for a name that already exists; an edited pack is
                ' saved without this check.
                If Transactions.IsPackExists(TextEdit1.Text) Then
                    msgPackName.Show()
                Else
                    Dim large As Image = pbLogo.Image.ResizeImage(New Size(128, 128), True)
                    Dim small As Image = pbLogo.Image.ResizeImage(New Size(16, 16), True)
                    With _managePack
                        .clmIsSvg = False
                        .clmLogo = large.ToByte
                        .clmShell = small.ToByte
                        large.Dispose()
                        small.Dispose()
                        .clmPackName = TextEdit1.Text
                        .clmSerial = ""
                        .clmTemplate = False
                        .clmColor = ""
                        .ID = -1
                        .Save()
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End With

                End If
            End If
        Else
            msgData.Show()
        End If

    End Sub
End Class
End Namespace
