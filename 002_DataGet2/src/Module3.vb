' Fetches a web page as text and cuts one link out of it. Main runs GetPage and then ExtractBody,
' and stores the result in the shared downloadlink field. If the fetch fails, a message box
' appears and the page text is empty, so the link is empty too.
Imports System.Net
Imports System.Text.RegularExpressions


Module module3

    Public downloadlink As String

    Public Function GetPage(ByVal pageUrl As String) As String
        Dim pageContents As New System.Text.StringBuilder
        Try
            Dim pageRequest As HttpWebRequest
            pageRequest = WebRequest.Create(pageUrl)

            Dim pageResponse As HttpWebResponse = pageRequest.GetResponse

            Using responseStream As New IO.StreamReader(pageResponse.GetResponseStream)


                pageContents.Append(responseStream.ReadToEnd)

            End Using
        Catch ex As Exception
            MsgBox("Információk nem elérhetőek. Hiba oka:" + ControlChars.NewLine + ex.Message)
        End Try

        Return pageContents.ToString
    End Function

    Public Function ExtractBody(ByVal page As String) As String

        Dim i, result As Integer
        Dim pageContent, link1, funct As String


        link1 = "http://dlp"
        funct = "functioninteract"

        pageContent = ""

        ' Removes every character except letters, digits, '.', '>', '_', '<', ':', '/' and '-'.
        ' Spaces and quotes are gone, and both searches below run on this stripped text.
        page = Regex.Replace(page, "[^a-zA-Z0-9\.\>\u005f\<\:\/\-]", "", RegexOptions.Multiline)

        result = page.IndexOf(link1)
        i = page.IndexOf(funct)
        ' Copies from link1 up to, not including, funct. If a marker is missing or funct comes
        ' first, the result is empty.
        If result <> -1 Then
            For v = result To i - 1
                pageContent = pageContent + page(v)
            Next v
        End If

        ExtractBody = pageContent

    End Function

    ''' <summary>
    ''' The page argument comes in as a URL and is then reused to hold the fetched text.
    ''' </summary>
    Sub Main(ByVal page As String)


        page = GetPage(page)
        downloadlink = ExtractBody(page)


    End Sub

End Module
