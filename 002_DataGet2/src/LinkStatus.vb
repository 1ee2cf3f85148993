' Fetches a page and stores in isAlive where a fixed marker appears in its filtered text, or -1
' when the marker is absent. Main runs the fetch and then the search.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Module LinkStatus
    Public isAlive As Integer
    Public Function GetPage(ByVal pageUrl As String) As String
        Dim sb As New StringBuilder

        Try
            Dim req As HttpWebRequest = CType(WebRequest.Create(pageUrl), HttpWebRequest)
            Dim resp As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
            Using rdr As New StreamReader(resp.GetResponseStream())

                sb.Append(rdr.ReadToEnd())
            End Using
        Catch ex As Exception
        End Try
        Return sb.ToString()
    End Function
    Public Function ExtractBody(ByVal page As String) As String
        Dim test As String
        test = "Letltsindtsa"
        ' Keeps only ASCII letters, digits and the characters . > < : /. For example, "a b-c"
        ' becomes "abc".
        page = Regex.Replace(page, "[^a-zA-Z0-9\.\>\<\:\/]", "", RegexOptions.Multiline)
        isAlive = page.IndexOf(test)
        Return isAlive
    End Function

    Sub Main(ByVal page As String)

        page = GetPage(page)

        ExtractBody(page)
    End Sub

End Module
