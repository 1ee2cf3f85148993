Imports System.Text.RegularExpressions
Imports System.Net
Imports System.IO

''' <summary>
''' Fetches a page over HTTP and stores the text of its title tag in the shared title field: Main
''' passes a fixed address to GetPage and hands the result to ExtractTitle.
''' </summary>
Module UpdatePage
    Public title, body As String

    Function GetPage(ByVal pageUrl As String) As String
        Dim pageText As String = ""

        Try
            Dim request As HttpWebRequest = _
                 DirectCast(WebRequest.Create(pageUrl), HttpWebRequest)
            Dim response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
            Using reader As New IO.StreamReader(response.GetResponseStream())
                pageText = reader.ReadToEnd()
            End Using
        Catch ex As Exception
            MsgBox("Frissítési információk nem elérhetőek. Hiba oka:" & vbCrLf & ex.Message)
        End Try
        Return pageText
    End Function

    Function ExtractTitle(ByVal page As String) As String
        page = Regex.Replace(page, "[^a-zA-Z0-9\.\>\<\/\|]", _
          String.Empty, RegexOptions.Multiline)
        ' Line breaks were stripped above, so .* spans the whole page; for example "<title>Ver
        ' 2</title>" yields "Ver2", and a page without a title tag comes back stripped but
        ' otherwise unchanged.
        Return Regex.Replace(page, ".*<title[^>]*>(.*)</title>.*", "$1", _
            RegexOptions.IgnoreCase)
    End Function

    Sub Main()
        Dim pageContents As String = GetPage("http://update.example/updater.html")
        title = ExtractTitle(pageContents)
    End Sub

End Module
