Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Module UpdatePage
#Region "Subs to get and process our sample web page"

    Public title As String
    Public body As String

    'get the specified page and return it as a string
    Function GetPage(ByVal pageUrl As String) As String
        Dim pageText As New StringBuilder

        Try
            Dim httpRequest As HttpWebRequest
            Dim httpResponse As HttpWebResponse

            'Send a request to the web site
            httpRequest = HttpWebRequest.Create(pageUrl)
            'wait for the response
            httpResponse = httpRequest.GetResponse()

            'Stream is only read through once, hence using
            Using sReader As New StreamReader(httpResponse.GetResponseStream)
                pageText.Append(sReader.ReadToEnd)
            End Using

        Catch ex As Exception
            MsgBox("Frissítési információk nem elérhetőek. Hiba oka:" + vbNewLine + ex.Message)
        End Try

        Return pageText.ToString
    End Function

    'strip out all the useless parts of the page
    Function ExtractBody(ByVal page As String) As String
        'Remove every character except letters, digits and the characters needed to find the tags
        page = Regex.Replace(page, "[^a-zA-Z0-9\.\>\<\:\/]", "", RegexOptions.Multiline)

        Return Regex.Replace(page, ".*<body[^>]*>(.*)</body>.*", "$1", RegexOptions.IgnoreCase)
    End Function

    'strip out all the useless parts of the page
    Function ExtractTitle(ByVal page As String) As String
        'Remove every character except letters, digits and the characters needed to find the tags
        page = Regex.Replace(page, "[^a-zA-Z0-9\.\>\<\/]", "", RegexOptions.Multiline)

        Return Regex.Replace(page, ".*<title[^>]*>(.*)</title>.*", "$1", RegexOptions.IgnoreCase)
    End Function

#End Region
    Sub Main()
        'load up the page
        Dim page As String = GetPage("http://updates.example/index.html")

        'get the sections we want
        body = ExtractBody(page)
        title = ExtractTitle(page)

    End Sub

End Module
