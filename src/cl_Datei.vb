Imports System.IO
Imports System.Reflection
Class cl_Datei
    Public Function LeseXML(ByVal Element As String) As String
        Dim x As Integer = 0
        Dim Anfang, Ende As String
        Dim intAnfangsTagAnfang, intEndsTagAnfang As Integer
        Dim intWertAnfang, intWertEnde As Integer
        Anfang = "<" & Element & ">"
        Ende = "</" & Element & ">"
        intAnfangsTagAnfang = 0
        intEndsTagAnfang = 0
        Dim bufferstring As String = ""
        ' XML Dokument einlesen und das DocumentElement abrufen
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.Load(Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location) & "\Einstellungen.xml")
        Dim root As Xml.XmlElement = xmlDoc.DocumentElement
        ' gefragten Wert auslesen
        intAnfangsTagAnfang = InStr(root.InnerXml, Anfang)
        intEndsTagAnfang = InStr(root.InnerXml, Ende)
        intWertAnfang = intAnfangsTagAnfang - 1 + Anfang.Length
        intWertEnde = intEndsTagAnfang - 2
        For x = intWertAnfang To intWertEnde
            bufferstring = bufferstring & root.InnerXml.Chars(x)
        Next
        Return System.Net.WebUtility.HtmlDecode(bufferstring)
    End Function
    Public Function SchreibeXML(ByVal strElement As String, ByVal strWert As String) As Boolean
        Dim x As Integer = 0
        Dim Anfang, Ende As String
        Dim intAnfangsTagAnfang, intEndsTagAnfang As Integer
        Dim strAnfang As String = ""
        Dim strEnde As String = ""
        Dim strNew As String = ""
        Anfang = "<" & strElement & ">"
        Ende = "</" & strElement & ">"
        intAnfangsTagAnfang = 0
        intEndsTagAnfang = 0
        ' XML Dokument einlesen und das DocumentElement abrufen
        Dim xmlDoc As New Xml.XmlDocument
        xmlDoc.Load(Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location) & "\Einstellungen.xml")
        Dim root As Xml.XmlElement = xmlDoc.DocumentElement
        intAnfangsTagAnfang = InStr(root.InnerXml, Anfang)
        intEndsTagAnfang = InStr(root.InnerXml, Ende)
        intAnfangsTagAnfang = intAnfangsTagAnfang + strElement.Length

        For x = 0 To intAnfangsTagAnfang
            strAnfang = strAnfang & root.InnerXml.Chars(x)
        Next
        For x = intEndsTagAnfang - 1 To root.InnerXml.Length - 1
            strEnde = strEnde & root.InnerXml.Chars(x)
        Next
        strNew = strAnfang & System.Security.SecurityElement.Escape(strWert) & strEnde
        root.InnerXml = strNew

        Try
            xmlDoc.Save(Path.GetDirectoryName([Assembly].GetExecutingAssembly().Location) & "\Einstellungen.xml")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
