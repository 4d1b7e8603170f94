' Stand-in for the online dictionary (Wiktionary's REST definition endpoint) that ModCommon.CheckWord
' asks: an HTTP server on localhost that answers GET <any path>/<word> in the same JSON shape, from
' the local WordNet (`wn WORD -over`), and with 404 for a word that WordNet doesn't know.
' Usage: mono DictionaryStub.exe [port]   (default 8089, the port that wikiExtractSearch names)
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization

Module DictionaryStub

    Sub Main(args As String())
        Dim port As String = If(args.Length > 0, args(0), "8089")
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        Console.WriteLine("Dictionary stand-in listening on http://localhost:" & port & "/")
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            Try
                Answer(context)
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                context.Response.StatusCode = 500
            End Try
            context.Response.Close()
        End While
    End Sub

    Private Sub Answer(context As HttpListenerContext)
        Dim word As String = WebUtility.UrlDecode(context.Request.Url.Segments.Last()).ToLower()
        Dim entries As List(Of Dictionary(Of String, Object)) = Nothing
        ' Only letters reach wn, so the word can't be read as one of its options.
        If word.Length > 0 AndAlso word.All(AddressOf Char.IsLetter) Then entries = LookUp(word)
        If entries Is Nothing OrElse entries.Count = 0 Then
            context.Response.StatusCode = 404
            Return
        End If
        Dim answer As New Dictionary(Of String, Object) From {{"en", entries}}
        Dim body As Byte() = Encoding.UTF8.GetBytes(New JavaScriptSerializer().Serialize(answer))
        context.Response.ContentType = "application/json; charset=utf-8"
        context.Response.OutputStream.Write(body, 0, body.Length)
    End Sub

    ''' <summary>
    ''' One entry per part of speech in WordNet's overview, with the glosses of its senses as the
    ''' definitions.
    ''' </summary>
    Private Function LookUp(word As String) As List(Of Dictionary(Of String, Object))
        Dim entries As New List(Of Dictionary(Of String, Object))
        Dim definitions As List(Of Dictionary(Of String, Object)) = Nothing
        Dim wn As New ProcessStartInfo("wn", word & " -over") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using process As Process = Process.Start(wn)
            Dim line As String = process.StandardOutput.ReadLine()
            While line IsNot Nothing
                Dim overview As Match = Regex.Match(line, "^Overview of (\w+) ")
                Dim sense As Match = Regex.Match(line, "^\d+\. .*? -- \((.*)\)$")
                If overview.Success Then
                    Dim partOfSpeech As String = overview.Groups(1).Value
                    definitions = New List(Of Dictionary(Of String, Object))
                    entries.Add(New Dictionary(Of String, Object) From {
                        {"partOfSpeech", Char.ToUpper(partOfSpeech(0)) & partOfSpeech.Substring(1)},
                        {"language", "English"},
                        {"definitions", definitions}})
                ElseIf sense.Success AndAlso definitions IsNot Nothing Then
                    definitions.Add(New Dictionary(Of String, Object) From {{"definition", sense.Groups(1).Value}})
                End If
                line = process.StandardOutput.ReadLine()
            End While
            process.WaitForExit()
        End Using
        Return entries
    End Function

End Module
