''' <summary>
''' Lets a visitor pick a device category, type a symptom and read back the stored repair for it.
''' Each of the three category buttons puts its own Text into TextBox2, which keeps the chosen
''' category across postbacks. Each one also shows the symptom box and the search button, hides both
''' list views and both labels, and highlights its own div. ImageButton1_Click then reads TextBox2
''' to choose which table of consertando.mdb to search, and shows the solucao of a row whose defeito
''' contains the typed text in Label2.
''' </summary>
Public Class _Default
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Button3, Button1 and Button2 run identical steps and differ only in which div gets
    ''' letraBranca (Button3 to Div1, Button1 to Div2, Button2 to Div3), so keep the three handlers
    ''' in step when editing one.
    ''' </summary>
    Protected Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        TextBox1.Visible = True
        TextBox2.Text = Button3.Text
        ImageButton1.Visible = True
        ListView1.Visible = False
        ListView2.Visible = False
        Label1.Visible = False
        Label2.Visible = False
        ' Assigning the class attribute replaces any class set in markup, so after any of these
        ' clicks exactly one of the three divs carries letraBranca.
        Div1.Attributes("class") = "letraBranca"
        Div2.Attributes("class") = "letraAzul"
        Div3.Attributes("class") = "letraAzul"
    End Sub

    Protected Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        TextBox1.Visible = True
        TextBox2.Text = Button1.Text
        ImageButton1.Visible = True
        ListView1.Visible = False
        ListView2.Visible = False
        Label1.Visible = False
        Label2.Visible = False
        Div1.Attributes("class") = "letraAzul"
        Div2.Attributes("class") = "letraBranca"
        Div3.Attributes("class") = "letraAzul"
    End Sub

    Protected Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        TextBox1.Visible = True
        TextBox2.Text = Button2.Text
        ImageButton1.Visible = True
        ListView1.Visible = False
        ListView2.Visible = False
        Label1.Visible = False
        Label2.Visible = False
        Div1.Attributes("class") = "letraAzul"
        Div2.Attributes("class") = "letraAzul"
        Div3.Attributes("class") = "letraBranca"
    End Sub

    ''' <summary>
    ''' Only the branch whose literal equals TextBox2.Text runs, and any other value leaves the page
    ''' unchanged. The three branches differ only in the table name and in the trailing period of
    ''' the error message.
    ''' </summary>
    Protected Sub ImageButton1_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles ImageButton1.Click
        If TextBox2.Text = "COMPUTADOR" Then
            Try
                ListView1.Visible = False
                ListView2.Visible = False
                Label1.Visible = True
                Label2.Visible = True
                ' Server.MapPath resolves consertando.mdb relative to this page's virtual folder.
                Dim Conexao As New OleDb.OleDbConnection("Provider=Microsoft.JET.OLEDB.4.0; Data Source=" & Server.MapPath("consertando.mdb"))
                Dim posicao As Integer = 0
                Dim adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM  COMPUTADOR WHERE defeito LIKE ?", Conexao)
                ' OleDb binds the ? placeholder by position, so the parameter name is only a
                ' label. Wrapping the input in % makes this a substring match: typing "liga" sends
                ' "%liga%". An empty box sends "%%", which matches every non-null defeito.
                adaptador.SelectCommand.Parameters.AddWithValue("defeito", "%" & TextBox1.Text & "%")
                Conexao.Open()
                Dim conjuntodedados As New DataSet
                adaptador.Fill(conjuntodedados, "COMPUTADOR")
                Conexao.Close()
                ' Rows(0) is the first row returned, and with no ORDER BY the database decides
                ' which row that is. When nothing matches, Rows(0) throws
                ' IndexOutOfRangeException, and the Catch below turns that into the retry message.
                ' Other exceptions are not caught here.
                Label2.Text = conjuntodedados.Tables(0).Rows(posicao).Item("solucao").ToString
            Catch ex As IndexOutOfRangeException
                ' The symptom box is cleared, while Label1 and Label2 stay visible to show the
                ' message.
                TextBox1.Text = ""
                Label2.Text = "Informe corretamente o defeito."
            End Try
        End If
        If TextBox2.Text = "TV" Then
            Try
                ListView2.Visible = False
                ListView1.Visible = False
                Label1.Visible = True
                Label2.Visible = True
                Dim Conexao As New OleDb.OleDbConnection("Provider=Microsoft.JET.OLEDB.4.0; Data Source=" & Server.MapPath("consertando.mdb"))
                Dim posicao As Integer = 0
                Dim adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM  TV WHERE defeito LIKE ?", Conexao)
                adaptador.SelectCommand.Parameters.AddWithValue("defeito", "%" & TextBox1.Text & "%")
                Conexao.Open()
                Dim conjuntodedados As New DataSet
                adaptador.Fill(conjuntodedados, "TV")
                Conexao.Close()
                Label2.Text = conjuntodedados.Tables(0).Rows(posicao).Item("solucao").ToString
            Catch ex As IndexOutOfRangeException
                TextBox1.Text = ""
                Label2.Text = "Informe corretamente o defeito"
            End Try
        End If
        If TextBox2.Text = "RADIO" Then
            Try
                ListView2.Visible = False
                ListView1.Visible = False
                Label1.Visible = True
                Label2.Visible = True
                Dim Conexao As New OleDb.OleDbConnection("Provider=Microsoft.JET.OLEDB.4.0; Data Source=" & Server.MapPath("consertando.mdb"))
                Dim posicao As Integer = 0
                Dim adaptador As New OleDb.OleDbDataAdapter("SELECT * FROM RADIO WHERE defeito LIKE ?", Conexao)
                adaptador.SelectCommand.Parameters.AddWithValue("defeito", "%" & TextBox1.Text & "%")
                Conexao.Open()
                Dim conjuntodedados As New DataSet
                adaptador.Fill(conjuntodedados, "RADIO")
                Conexao.Close()
                Label2.Text = conjuntodedados.Tables(0).Rows(posicao).Item("solucao").ToString
            Catch ex As IndexOutOfRangeException
                TextBox1.Text = ""
                Label2.Text = "Informe corretamente o defeito"
            End Try
        End If
    End Sub
End Class
