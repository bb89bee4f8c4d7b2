' Stand-in for CoreLab.MySql.MySqlCommand: hands the work on to MySqlConnector.
Public Class MySqlCommand
    Friend ReadOnly Kommando As MySqlConnector.MySqlCommand

    Public Sub New(ByVal commandText As String, ByVal connection As MySqlConnection)
        Kommando = New MySqlConnector.MySqlCommand(commandText, connection.Verbindung)
        Me.Connection = connection
    End Sub

    ''' <summary>
    ''' Read-only here, unlike the library, where Connection can be reassigned.
    ''' </summary>
    Public ReadOnly Property Connection As MySqlConnection

    Public ReadOnly Property Parameters As MySqlConnector.MySqlParameterCollection
        Get
            Return Kommando.Parameters
        End Get
    End Property

    Public Function ExecuteNonQuery() As Integer
        Return Kommando.ExecuteNonQuery()
    End Function
End Class
