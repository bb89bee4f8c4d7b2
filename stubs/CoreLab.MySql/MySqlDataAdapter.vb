' Stand-in for CoreLab.MySql.MySqlDataAdapter: hands the work on to MySqlConnector.
Public Class MySqlDataAdapter
    Private ReadOnly Adapter As MySqlConnector.MySqlDataAdapter

    Public Sub New(ByVal command As MySqlCommand)
        Adapter = New MySqlConnector.MySqlDataAdapter(command.Kommando)
    End Sub

    Public Function Fill(ByVal dataSet As System.Data.DataSet, ByVal srcTable As String) As Integer
        Return Adapter.Fill(dataSet, srcTable)
    End Function
End Class
