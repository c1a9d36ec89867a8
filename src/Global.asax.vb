Public Class Global_asax
    Inherits System.Web.HttpApplication

    ''' <summary>
    ''' Every handler in this class is empty, so startup, sessions, requests, authentication and
    ''' errors all keep the default ASP.NET behaviour.
    ''' </summary>
    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Chamado quando a aplicação é iniciada
    End Sub

    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Chamado quando a sessão é iniciada
    End Sub

    Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Chamado no começo de cada solicitação
    End Sub

    Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
        ' Chamado quando a segurança está sendo executada
    End Sub

    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        ' Chamado quando um erro ocorrer
    End Sub

    Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Chamado quando a sessão termina
    End Sub

    Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Chamado quando a aplicação termina
    End Sub

End Class
