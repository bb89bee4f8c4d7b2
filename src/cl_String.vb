Class cl_String
    Public Function MSSQLtoMysql(ByVal strCommand As String) As String
        strCommand = strCommand.Replace("ISNULL", "IFNULL")
        Return strCommand
    End Function
    Public Function MySQL_DateTime(ByVal strTime As String) As String
        Dim strTag As String = strTime.Substring(0, 2)
        Dim strMonat As String = strTime.Substring(3, 2)
        Dim strYear As String = strTime.Substring(6, 2)
        Dim strH As String = strTime.Substring(9, 2)
        Dim strM As String = strTime.Substring(12, 2)
        Dim strS As String = strTime.Substring(15, 2)
        strTime = "20" & strYear & "-" & strMonat & "-" & strTag & " " & strH & ":" & strM & ":" & strS

        Return strTime
    End Function
    Public Function MySQL_Date(ByVal strTime As String) As String
        Dim strTag As String = strTime.Substring(0, 2)
        Dim strMonat As String = strTime.Substring(3, 2)
        Dim strYear As String = strTime.Substring(6, 2)
        strTime = "20" & strYear & "-" & strMonat & "-" & strTag

        Return strTime
    End Function
    Public Function MySQL_Time(ByVal strTime As String) As String
        Dim strH As String = strTime.Substring(0, 2)
        Dim strM As String = strTime.Substring(3, 2)
        Dim strS As String = strTime.Substring(6, 2)
        strTime = "0000-00-00 " & strH & ":" & strM & ":" & strS

        Return strTime
    End Function
End Class
