''' <summary>
''' Checks the running site through Browser, with each test building its own Browser so no page
''' state carries between tests. Open must run before Post, Tag or Text, since all of them read the
''' page that Open or the last Post left behind. Search chains Open, the device button post and the
''' fault post, so its tests see the answer page.
''' </summary>
Public Class HomePageTests

    <Fact>
    Public Sub HomePageOpensWithTheMastersTitleAndMenu()
        Dim site As New Browser
        site.Open()
        Assert.Matches("<title>\s*Consertando\s*</title>", site.Page)
        Assert.Matches("<div id=""ctl00_NavigationMenu"">\s*<ul[^>]*>\s*<li><a [^>]*href=""Default.aspx""", site.Page)
    End Sub

    <Theory>
    <InlineData("Button3", "COMPUTADOR", "Div1")>
    <InlineData("Button1", "TV", "Div2")>
    <InlineData("Button2", "RADIO", "Div3")>
    Public Sub ChoosingADeviceShowsTheSearchAndMarksThatDevice(ByVal button As String, ByVal caption As String, ByVal chosen As String)
        Dim site As New Browser
        site.Open()
        ' Before any device is chosen, TextBox1 is not rendered, so Tag returns Nothing.
        Assert.Null(site.Tag("TextBox1"))
        site.Post(button, caption)
        Assert.NotNull(site.Tag("TextBox1"))
        Assert.Contains("type=""image""", site.Tag("ImageButton1"))
        Assert.Contains("value=""" & caption & """", site.Tag("TextBox2"))
        For Each div In {"Div1", "Div2", "Div3"}
            ' Only the chosen device's div is white: Button1 "TV" gives Div2 letraBranca, while
            ' Div1 and Div3 stay letraAzul.
            Assert.Contains(If(div = chosen, "class=""letraBranca""", "class=""letraAzul"""), site.Tag(div))
        Next
    End Sub

    <Theory>
    <InlineData("Button3", "COMPUTADOR", "azul", "Teste a memória RAM e atualize os drivers.")>
    <InlineData("Button1", "TV", "controle", "Troque as pilhas do controle e limpe o sensor infravermelho.")>
    <InlineData("Button2", "RADIO", "sintoniza", "Verifique a antena e ajuste o capacitor variável de sintonia.")>
    Public Sub SearchShowsTheSolutionOfTheMatchingFault(ByVal button As String, ByVal caption As String, ByVal fault As String, ByVal solution As String)
        Dim site As New Browser
        site.Search(button, caption, fault)
        ' Text stops at the first "<", so these compare only a label's text before any child
        ' element.
        Assert.Equal("Solução:", site.Text("Label1"))
        Assert.Equal(solution, site.Text("Label2"))
    End Sub

    <Fact>
    Public Sub UnknownFaultAsksAgainAndEmptiesTheFaultBox()
        Dim site As New Browser
        site.Search("Button3", "COMPUTADOR", "fumaça roxa")
        Assert.Equal("Informe corretamente o defeito.", site.Text("Label2"))
        ' An emptied box renders with no value attribute at all, hence checking that "value=" is
        ' absent.
        Assert.DoesNotContain("value=", site.Tag("TextBox1"))
    End Sub

    <Fact>
    Public Sub HomePageListsTheFaultsOfAllThreeTables()
        Dim site As New Browser
        site.Open()
        ' Without Singleline, ".*" stops at a line break, so the ID and its three items must sit
        ' in this order on one line.
        Assert.Matches("id=""ctl00_MainContent_ListView1"">.*<li>Não liga</li><li>Tela azul ao iniciar</li><li>Desliga sozinho</li>", site.Page)
        Assert.Matches("id=""ctl00_MainContent_ListView2"">.*<li>Sem imagem com som</li><li>Não responde ao controle remoto</li><li>Imagem com chuvisco</li>", site.Page)
        Assert.Matches("id=""ctl00_MainContent_ListView3"">.*<li>Chiado no som</li><li>Não sintoniza estações</li><li>Sem som no alto-falante</li>", site.Page)
    End Sub

End Class
