Module LinkExtractor

    ' Each download thread and the maintenance worker read the link right after their own call to
    ' Main, so every thread keeps its own copy.
    <ThreadStatic()> Public downloadlink As String

    ''' <summary>
    ''' Any failure, whether a bad URL, a network error or an HTTP error, returns an empty string,
    ''' because the exception is swallowed.
    ''' </summary>
    Public Function GetPage(ByVal pageUrl As String) As String
        Dim builder As New System.Text.StringBuilder()
        Try

            ' create the request
            Dim request As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(pageUrl), System.Net.HttpWebRequest)


            ' response to the request
            Dim response As System.Net.HttpWebResponse = CType(request.GetResponse(), System.Net.HttpWebResponse)


            ' get response stream
            Using reader As New System.IO.StreamReader(response.GetResponseStream())
                builder.Append(reader.ReadToEnd())
            End Using
        Catch ex As Exception
            ' catch any exceptions thrown
        End Try
        Return builder.ToString()
    End Function

    Public Function ExtractBody(ByVal page As String) As String
        Dim i As Integer
        Dim execstartstring As String = "ahrefhttp://dlp"
        Dim execendstring As String = "onmousedown"
        Dim body As String = ""
        page = System.Text.RegularExpressions.Regex.Replace(page, "[^a-zA-Z0-9\.\>\u005f\<\:\/\-]", _
                                                            "", Text.RegularExpressions.RegexOptions.Multiline)
        Dim index As Integer = page.IndexOf(execstartstring)
        Dim index2 As Integer = page.IndexOf(execendstring)


        If index <> -1 AndAlso index2 > index Then
            For i = index + 5 To index2 - 1
                body &= page(i)
            Next
        Else
            ' "|" marks that a marker was not found, or not in order, which also covers an empty
            ' page.
            body = "|"
        End If
        Return body
    End Function


    Sub Main(ByVal page As String)
        page = GetPage(page)
        downloadlink = ExtractBody(page)
    End Sub

End Module
