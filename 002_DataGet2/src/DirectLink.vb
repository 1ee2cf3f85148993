' Resolves a data.hu get-page URL to a direct download link by fetching the page and cutting out
' the text that lies between two markers. Main chains GetPage and ExtractBody and stores the
' result in the public field downloadlink, which callers read after Main returns. A failed fetch
' yields an empty string instead of an exception.
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module DirectLink

    Public downloadlink As String

    Public Function GetPage(ByVal pageUrl As String) As String
        Dim sb As New StringBuilder()
        Try
            Dim req As HttpWebRequest = WebRequest.Create(pageUrl)
            Dim resp As HttpWebResponse = req.GetResponse()
            Using sr As StreamReader = New StreamReader(resp.GetResponseStream())
                sb.Append(sr.ReadToEnd())
            End Using
        Catch ex As Exception
        End Try
        ' On any exception the builder is still empty, so the result is "".
        Return sb.ToString()
    End Function

    Public Function ExtractBody(ByVal page As String) As String

        Dim extract As String = "http://dlp"
        Dim extract2 As String = "functioninteract"
        Dim downloadlink As String = ""
        Dim counter As Integer
        ' Whitespace and quotes are stripped, so the markers must be written in stripped form; for
        ' example, "function interact" can only appear as "functioninteract".
        page = Regex.Replace(page, "[^a-zA-Z0-9\.\>\u005f\<\:\/\-]", "", RegexOptions.Multiline)
        Dim start As Integer = page.IndexOf(extract)
        Dim [end] As Integer = page.IndexOf(extract2)

        ' If a marker is missing, or the end marker comes first, the result is empty.
        If start <> -1 Then
            For counter = start To [end] - 1
                downloadlink = downloadlink & page(counter)
            Next
        End If

        Return downloadlink

    End Function

    Public Sub Main(ByVal page As String)
        page = GetPage(page)
        downloadlink = ExtractBody(page)
    End Sub

End Module
