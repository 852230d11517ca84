' Adjusts the mobile master page's shared controls on each request. The URL decides whether the
' external links and the full-site link appear. The logout link shows only to signed-in users, and
' clicking it ends the forms-auth session and returns to the mobile login page.
Imports Microsoft.VisualBasic
Imports System.Web.Configuration

Partial Class mobile_obsalia_mobile
    Inherits System.Web.UI.MasterPage

    Protected Sub mobile_obsalia_mobile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblFullSite.Text = "| <a href='/obsalia/login.aspx?mobile=0' style='color: #0169b2;'>Full Site</a>"


        ' The match is a substring test on the full URL, so the text appearing in a query string
        ' also counts.
        If Not Request.Url.AbsoluteUri.Contains("rewardstatus.aspx") Then
            tblExternalLinks.Style.Item("display") = "none"
        End If

        If Not Request.Url.AbsoluteUri.Contains("login.aspx") Then
            lblFullSite.Visible = False
        End If

        lblCopyYear.Text = DateTime.Now.Year.ToString()

        If Not Request.IsAuthenticated Then
            lbtnLogout.Visible = False
        End If

    End Sub

    Protected Sub lbtnLogout_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        System.Web.Security.FormsAuthentication.SignOut()
        Response.Clear()
        Response.Redirect("/mobile/obsalia/login.aspx")

    End Sub


End Class
