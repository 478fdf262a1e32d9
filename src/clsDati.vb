Imports System.Data.SQLite

Public Class clsDati
    Private ConnString As String
    Private Cn As New SQLiteConnection

    Public Property ConnectionString() As String
        Get
            ConnectionString = ConnString
        End Get
        Set(ByVal Value As String)
            ConnString = Value
        End Set
    End Property


    Public Function ExecuteQuery(ByVal StringaSQL As String) As SQLiteDataAdapter
        Try
            ' Each call uses the current ConnectionString.
            Cn = New SQLiteConnection(ConnString)
            Cn.Open()

            Dim Adp As New SQLiteDataAdapter(StringaSQL, Cn)
            Return Adp
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Errore di accesso ai dati")
            ' On failure callers get Nothing and must check before filling.
            Return Nothing
        Finally
            ' The adapter is returned with its connection closed; Fill opens and closes it again
            ' itself.
            Cn.Close()
        End Try
    End Function

    ' Serve per eseguire query che non restituiscono Record da mostrare,
    ' ad esempio INSERT, DELETE e UPDATE
    Public Sub ExecuteNonQuery(ByVal StringaSQL As String)
        Try
            Cn = New SQLiteConnection(ConnString)
            Cn.Open()

            Dim Cmd As SQLiteCommand = Cn.CreateCommand
            Cmd.CommandText = StringaSQL
            Cmd.ExecuteNonQuery()
            Return
        Catch ex As Exception
            ' The error is shown, then raised again so the caller can tell the statement failed.
            MessageBox.Show(ex.ToString, "Errore di accesso ai dati")
            Throw
        Finally
            Cn.Close()
        End Try
    End Sub

    Public Function App_Path() As String
        App_Path = AppDomain.CurrentDomain.BaseDirectory
    End Function
End Class
