' Stand-in for CoreLab.MySql.MySqlConnection: hands the work on to MySqlConnector.
Public Class MySqlConnection
    Implements IDisposable

    Friend ReadOnly Verbindung As MySqlConnector.MySqlConnection

    ''' <summary>
    ''' Unlike the library, this stub offers no ConnectionString property to set after this
    ''' constructor.
    ''' </summary>
    Public Sub New()
        Verbindung = New MySqlConnector.MySqlConnection()
    End Sub

    Public Sub New(ByVal connectionString As String)
        Verbindung = New MySqlConnector.MySqlConnection(connectionString)
    End Sub

    Public Sub Open()
        Verbindung.Open()
    End Sub

    Public Sub Close()
        Verbindung.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Verbindung.Dispose()
    End Sub
End Class
