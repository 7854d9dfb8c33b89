Namespace TelmeTo
''' <summary>
''' Shows the address of the latest offers page (My.Settings.OffersUrl); a click on it opens the
''' page.
''' </summary>
Public Class frmLatestOffers

    Private Sub frmLatestOffers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.Icon
        lnkOffers.Text = My.Settings.OffersUrl
    End Sub

    Private Sub lnkOffers_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkOffers.LinkClicked
        ' Without a browser to open it, the page stays shown here and nothing else happens.
        Try : Process.Start(My.Settings.OffersUrl) : Catch : End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
