Imports CoreLab.MySql
Class cl_Datenbank
    '====================================================================================
    'VARIABLEN==========================================================================
    Private cl_Datei As New cl_Datei
    Private cl_String As New cl_String
    Private strMandant As String = cl_Datei.LeseXML("Mandant")
    '====================================================================================
    'FUNKTIONEN=========================================================================
    Public Function GetDataSet(ByVal strSelectCommand As String) As DataSet
        Dim strConnString As String = cl_Datei.LeseXML("connString")
        '================================================================================
        '====Daten abrufen==============================================================
        '================================================================================
        'MS SQL Server
        If cl_Datei.LeseXML("sql") = "mssql" Then
            Try
                Dim connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(strConnString)
                Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSelectCommand, connection)
                Dim adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(command)
                Dim dataSet As DataSet = New DataSet()
                adapter.Fill(dataSet, "table")

                Return dataSet
            Catch ex As Exception
                MsgBox("GetDataSet" & ex.Message & vbCr & If(ex.InnerException Is Nothing, "", ex.InnerException.Message))
                Return Nothing
            End Try
            'MySQL
        ElseIf cl_Datei.LeseXML("sql") = "mysql" Then
            strSelectCommand = cl_String.MSSQLtoMysql(strSelectCommand)
            Try
                Dim connection As MySqlConnection = New MySqlConnection(strConnString)
                Dim command As MySqlCommand = New MySqlCommand(strSelectCommand, connection)
                Dim adapter As MySqlDataAdapter = New MySqlDataAdapter(command)
                Dim dataSet As DataSet = New DataSet()
                command.Connection.Open()
                command.Connection.Close()
                adapter.Fill(dataSet, "table")
                Return dataSet
            Catch ex As Exception
                MsgBox("GetDataSet" & ex.Message & vbCr & If(ex.InnerException Is Nothing, "", ex.InnerException.Message))
                Return Nothing
            End Try
        End If
        Return Nothing 'Wenn der SQL-Server nicht angegeben wurde
    End Function
    Public Function SQLCommando(ByVal strCommando As String) As Boolean
        Dim strConnString As String = cl_Datei.LeseXML("connString")
        'MY SQL
        If cl_Datei.LeseXML("sql") = "mysql" Then
            Try
                Using connection As MySqlConnection = New MySqlConnection(strConnString)
                    Dim command As MySqlCommand = New MySqlCommand(strCommando, connection)
                    command.Connection.Open()
                    command.Connection.Close()
                    command.Connection.Open()
                    command.ExecuteNonQuery()
                    command.Connection.Close()
                End Using
                Return True
            Catch ex As Exception
                MsgBox("SQLCommando" & ex.Message & vbCr & If(ex.InnerException Is Nothing, "", ex.InnerException.Message))
                Return False
            End Try
            'MS SQL SERVER
        ElseIf cl_Datei.LeseXML("sql") = "mssql" Then
            Try
                Using connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(strConnString)
                    Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand(strCommando, connection)
                    command.Connection.Open()
                    command.ExecuteNonQuery()
                    command.Connection.Close()
                End Using
                Return True
            Catch ex As Exception
                MsgBox("SQLCommando" & ex.Message & vbCr & If(ex.InnerException Is Nothing, "", ex.InnerException.Message))
                Return False
            End Try
        End If
    End Function
    Public Function SQLConnection(ByVal strConnString As String, ByVal strType As String) As Boolean
        'SQL Verbindung testen
        If strType = "mysql" Then
            Try
                Dim connection As MySqlConnection = New MySqlConnection(strConnString)
                connection.Open()
                connection.Close()
                Return True
            Catch ex As Exception
                MsgBox("SQLConnection" & ex.Message & vbCr & If(ex.InnerException Is Nothing, "", ex.InnerException.Message))
                Return False
            End Try
            'MSsql initialisieren
        ElseIf strType = "mssql" Then
            Try
                Dim connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(strConnString)
                connection.Open()
                connection.Close()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End If
    End Function
    '====================================================================================
    Public Function HoleMitarbeiterID(ByVal strMitarbeiter As String, ByVal strPasswort As String) As Integer
        Try
            'MS SQL Server
            If cl_Datei.LeseXML("sql") = "mssql" Then
                Using connection As SqlClient.SqlConnection = New SqlClient.SqlConnection(cl_Datei.LeseXML("connString"))
                    Dim command As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT Mitarbeiter FROM Mitarbeiter WHERE Mandant = " & strMandant & " AND Anmeldename = @Anmeldename AND CAST(Passwort AS VARCHAR) = @Passwort AND Art < 200;", connection)
                    command.Parameters.AddWithValue("@Anmeldename", strMitarbeiter)
                    command.Parameters.AddWithValue("@Passwort", strPasswort)
                    Dim adapter As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(command)
                    Dim dataSet As DataSet = New DataSet()
                    adapter.Fill(dataSet, "table")
                    Return dataSet.Tables("table").Rows(0).Item(0)
                End Using
            ElseIf cl_Datei.LeseXML("sql") = "mysql" Then
                Using connection As MySqlConnection = New MySqlConnection(cl_Datei.LeseXML("connString"))
                    Dim command As MySqlCommand = New MySqlCommand("SELECT Mitarbeiter FROM Mitarbeiter WHERE Mandant = " & strMandant & " AND Anmeldename = @Anmeldename AND Passwort = @Passwort AND Art < 200;", connection)
                    command.Parameters.AddWithValue("@Anmeldename", strMitarbeiter)
                    command.Parameters.AddWithValue("@Passwort", strPasswort)
                    Dim adapter As MySqlDataAdapter = New MySqlDataAdapter(command)
                    Dim dataSet As DataSet = New DataSet()
                    adapter.Fill(dataSet, "table")
                    Return dataSet.Tables("table").Rows(0).Item(0)
                End Using
            End If
            Return Nothing
        Catch ex As Exception
            MsgBox("HoleMitarbeiterID" & ex.Message & vbCr & If(ex.InnerException Is Nothing, "", ex.InnerException.Message))
            Return Nothing
        End Try
    End Function
    Public Function HoleMitarbeiter() As DataSet
        Try
            Return GetDataSet("SELECT Mitarbeiter, Anmeldename FROM Mitarbeiter WHERE Mandant = " & strMandant & " AND (Art = 0 OR Art = 1) ORDER BY Anmeldename ASC;")
        Catch ex As Exception
            MsgBox("HoleMitarbeiter" & ex.Message & vbCr & If(ex.InnerException Is Nothing, "", ex.InnerException.Message))
            Return Nothing
        End Try
    End Function
End Class
