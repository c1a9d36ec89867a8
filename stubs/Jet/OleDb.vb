' Stand-in for the Jet OLE DB provider, which Mono cannot run (see README): the members of
' OleDbConnection and OleDbDataAdapter that Default.aspx.vb calls, handed to SQLite.
' consertando.mdb holds a SQLite database here.
Namespace OleDb

    Public Class OleDbConnection
        Friend ReadOnly Connection As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Connection = New SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Adapter As SqliteDataAdapter

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Adapter = New SqliteDataAdapter(New SqliteCommand(selectCommandText, selectConnection.Connection))
        End Sub

        Public ReadOnly Property SelectCommand() As SqliteCommand
            Get
                Return Adapter.SelectCommand
            End Get
        End Property

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Adapter.Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
