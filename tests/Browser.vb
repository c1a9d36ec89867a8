''' <summary>
''' Drives the running site over HTTP as a browser does: opens the home page and posts its form back
''' with the clicked control. The site's address comes from CONSERTANDO_URL (test.sh sets it).
''' </summary>
Public Class Browser
    Private Shared ReadOnly Client As New HttpClient With {.BaseAddress = New Uri(If(Environment.GetEnvironmentVariable("CONSERTANDO_URL"), "http://127.0.0.1:8080/")), .Timeout = TimeSpan.FromMinutes(2)}

    Public Property Page As String

    Public Sub Open()
        Page = Client.GetStringAsync("").Result
    End Sub

    ''' <summary>Posts back every hidden and text field of the page, as changed by fields.</summary>
    Public Sub Post(ByVal ParamArray fields() As String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Page, "<input type=""(?:hidden|text)""[^>]*>")
            Dim name = Regex.Match(input.Value, "name=""([^""]+)""").Groups(1).Value
            form(name) = Net.WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
        Next
        For i = 0 To fields.Length - 1 Step 2
            form("ctl00$MainContent$" & fields(i)) = fields(i + 1)
        Next
        Dim answer = Client.PostAsync("Default.aspx", New FormUrlEncodedContent(form)).Result
        answer.EnsureSuccessStatusCode()
        Page = answer.Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>Chooses a device, types the fault and clicks the search image.</summary>
    Public Sub Search(ByVal button As String, ByVal caption As String, ByVal fault As String)
        Open()
        Post(button, caption)
        Post("TextBox1", fault, "ImageButton1.x", "5", "ImageButton1.y", "5")
    End Sub

    ''' <summary>The opening tag of the control with that ID, or Nothing when it is not rendered.</summary>
    Public Function Tag(ByVal id As String) As String
        Dim found = Regex.Match(Page, "<[^<>]*id=""ctl00_MainContent_" & id & """[^<>]*>")
        Return If(found.Success, found.Value, Nothing)
    End Function

    ''' <summary>The text inside the element with that ID, up to its first child or end tag.</summary>
    Public Function Text(ByVal id As String) As String
        Return Net.WebUtility.HtmlDecode(Regex.Match(Page, "id=""ctl00_MainContent_" & id & """[^>]*>(?<text>[^<]*)<").Groups("text").Value)
    End Function
End Class
