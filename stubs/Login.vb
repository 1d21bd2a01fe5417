' Stand-in for the record system's sign-in page, served at ~/Login.aspx: a plain form with no password.
' It stores the user, doctor and hospital codes in the session, as the real sign-in does, and opens the favourites page.
Namespace ASP
    Public Class login_aspx
        Inherits System.Web.UI.Page
        Implements System.Web.SessionState.IRequiresSessionState

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            If Request.HttpMethod = "POST" Then
                Session("UserCode") = Request.Form("UserCode")
                Session("DoCode") = Request.Form("DoCode")
                Session("HoCode") = Request.Form("HoCode")
                Response.Redirect("~/EMR/DocInvestigationFav.aspx")
            End If
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write("<!DOCTYPE html>" & vbCrLf & "<html><head><title>Sign in</title></head><body><h3>Sign in</h3><form method=""post"" action=""Login.aspx"">" &
                         "<p><label>User code <input name=""UserCode"" value=""U001"" /></label></p>" &
                         "<p><label>Doctor code <input name=""DoCode"" value=""D001"" /></label></p>" &
                         "<p><label>Hospital code <input name=""HoCode"" value=""H01"" /></label></p>" &
                         "<p><input type=""submit"" id=""btnSignIn"" value=""Sign in"" /></p></form></body></html>")
        End Sub
    End Class
End Namespace
