' Downloads an update page and extracts its body and title text into the shared fields body and
' titlev, which hold values only after Main has run. Unlike DirectLink, a fetch error is reported
' in a message box. The empty page that follows makes both fields "". Each extractor strips the
' page first, and each uses its own set of kept characters.
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module module5

    Public titlev As String
    Public body As String

    Public Function GetPage(ByVal pageUrl As String) As String
        Dim sb As New StringBuilder()
        Try
            Dim req As HttpWebRequest = WebRequest.Create(pageUrl)
            Dim resp As HttpWebResponse = req.GetResponse()
            Using sr As StreamReader = New StreamReader(resp.GetResponseStream())
                sb.Append(sr.ReadToEnd())
            End Using
        Catch ex As Exception
            MsgBox("Frissítési információk nem elérhetőek. Hiba oka:" & Chr(13) & Chr(10) & ex.Message, MsgBoxStyle.OkOnly)
        End Try
        Return sb.ToString()
    End Function

    Public Function ExtractBody(ByVal page As String) As String
        ' Underscores and hyphens are removed here too, unlike in DirectLink.
        page = Regex.Replace(page, "[^a-zA-Z0-9\.\>\<\:\/]", "", RegexOptions.Multiline)
        ' Line breaks are already stripped, so "." can span the whole page without Singleline. The
        ' greedy group ends at the last "</body>". If no body tag is found, the stripped page
        ' comes back unchanged.
        Return Regex.Replace(page, ".*<body[^>]*>(.*)</body>.*", "$1", RegexOptions.IgnoreCase)
    End Function
    Public Function ExtractTitle(ByVal page As String) As String
        ' Colons and spaces are also dropped, so the words of a title run together.
        page = Regex.Replace(page, "[^a-zA-Z0-9\.\>\<\/]", "", RegexOptions.Multiline)
        Return Regex.Replace(page, ".*<title[^>]*>(.*)</title>.*", "$1", RegexOptions.IgnoreCase)
    End Function


    Public Sub Main()
        Dim page As String
        page = GetPage("http://updates.example/index.html")
        body = ExtractBody(page)
        titlev = ExtractTitle(page)
    End Sub

End Module
