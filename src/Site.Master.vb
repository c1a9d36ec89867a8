''' <summary>
''' Sets the title "Consertando" on pages using this master page during load.
''' </summary>
Public Class Site
    Inherits System.Web.UI.MasterPage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Page.Header.Title = "Consertando"
    End Sub

End Class
