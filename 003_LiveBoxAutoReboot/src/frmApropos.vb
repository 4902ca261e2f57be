''' <summary>
''' Fills the about box on load with an author label and the application's product version, closes
''' on OK, and opens a fixed web address when the link is clicked.
''' </summary>
Public Class frmApropos

    Private Sub frmApropos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_auteur.Text = "Auteur : Zenmeren Welraren"
        lbl_version.Text = "Version : " & Application.ProductVersion
    End Sub


    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub


    Private Sub lkl_site_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkl_site.LinkClicked
        Process.Start("http://www.jalteren.com")
    End Sub

End Class
