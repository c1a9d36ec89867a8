' Stand-in for AccessDataSource on Jet, which Mono cannot run (see README): the same DataFile and
' SelectCommand, read through SQLite. Web.config's tagMapping puts it in place of <asp:AccessDataSource>.
Namespace Jet

    Public Class AccessDataSource
        Inherits System.Web.UI.WebControls.AccessDataSource

        Protected Overrides Function GetDbProviderFactory() As DbProviderFactory
            Return SqliteFactory.Instance
        End Function

        Protected Overrides Function CreateDataSourceView(ByVal viewName As String) As SqlDataSourceView
            Return New SqlDataSourceView(Me, viewName, Context)
        End Function
    End Class

End Namespace
