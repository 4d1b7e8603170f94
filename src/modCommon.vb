' Keeps a word list in a shared application-data folder, looks words up through a web service that
' answers in JSON, and turns that answer into an HTML page of definitions. CheckWord fetches the
' response with NavigateToUrl, parses it with GetExtractFromResponse and hands the result to
' BuildDefinitionHtml, whose helpers all append to one StringBuilder. oAppDataPath is set only in
' LoadWordList, so LoadWordList must run before SaveWordList. SymbolMaker separately draws a
' coloured tile holding one letter as a bitmap.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization

Module ModCommon

    ''' <summary>
    ''' Picks the tile colours; SymbolMaker passes one value to GetBackBrush and one to
    ''' GetForeBrush.
    ''' </summary>
    Public Enum Colour
        grey
        blue
        red
        green
        yellow
        black
        white
        none
    End Enum

    Public Enum States
        matchandpos
        matchonly
        nomatch
    End Enum

    ''' <summary>
    ''' LoadWordList appends to this list without clearing it, so loading twice duplicates every
    ''' entry.
    ''' </summary>
    Public WordList As New List(Of String)
    Public oAppDataPath As String

    Private _language As String
    ''' <summary>
    ''' The order sets priority, because the first of these keys found in the response is the one
    ''' rendered.
    ''' </summary>
    Private _languages() As String = {"en", "sco"}

    Public Sub LoadWordList()

        ' Resolves to CommonApplicationData\CompanyName\AssemblyName, which is shared by all users
        ' of the machine.
        oAppDataPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData),
            Path.Combine(My.Application.Info.CompanyName, My.Application.Info.AssemblyName))

        ' Each line becomes one entry, blank lines included, until ReadLine returns Nothing at end
        ' of file.
        Using reader As New StreamReader(Path.Combine(oAppDataPath, My.Settings.wordfile))
            Dim word As String = reader.ReadLine()
            While word IsNot Nothing
                WordList.Add(word)
                word = reader.ReadLine()
            End While
        End Using

    End Sub

    Public Sub SaveWordList()
        ' Overwrites the file with one word per line, the same layout LoadWordList reads back.
        Using writer As New StreamWriter(Path.Combine(oAppDataPath, My.Settings.wordfile))
            For Each word As String In WordList
                writer.WriteLine(word)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Any failure is caught and yields String.Empty, which CheckWord treats as a failed
    ''' connection.
    ''' </summary>
    Private Function NavigateToUrl(ByVal pSearchString As String) As String
        Dim myResponse As String = String.Empty
        Try
            Dim myClient As New WebClient With {.Encoding = Encoding.GetEncoding("utf-8")}
            myClient.Headers.Add(HttpRequestHeader.UserAgent, "Mozilla/5.0 (Windows NT 10.0; Win64; x64)")
            myResponse = myClient.DownloadString(pSearchString)
        Catch ex As System.Exception
        End Try
        Return myResponse
    End Function

    ''' <summary>
    ''' In the shown code this flag only decides whether a failed fetch raises the connection
    ''' message.
    ''' </summary>
    Public IsChecking As Boolean

    ''' <summary>
    ''' Returns the HTML page, or Nothing when the fetch or parse fails or when no listed language
    ''' key is present.
    ''' </summary>
    Public Function CheckWord(ByVal sWord As String) As String
        Dim bNotInLanguage As Boolean
        Dim sDefinitionHtml As String = Nothing
        Dim sSingularHtml As String = Nothing
        Dim sWikiPage As String = NavigateToUrl(My.Settings.wikiExtractSearch & sWord)
        If Not String.IsNullOrEmpty(sWikiPage) Then
            Dim extractDictionary As Dictionary(Of String, Object) = GetExtractFromResponse(sWikiPage)
            If extractDictionary IsNot Nothing Then
                ' build html from extract dictionary
                Dim tmp = BuildDefinitionHtml(extractDictionary, sWord, bNotInLanguage)
                ' When no listed language matched, the page that was built is discarded and the
                ' result stays Nothing.
                If bNotInLanguage = False Then
                    sDefinitionHtml = tmp.ToString
                    If sWord.EndsWith("s") AndAlso Not sWord.EndsWith("ss") Then
                        ' A word ending in "ss" is no plural. Otherwise TrimEnd strips the one
                        ' trailing "s", so the shorter word never ends in "s" and the recursion
                        ' stops after one extra lookup. The singular's page is appended only when
                        ' it is found in a listed language.
                        sSingularHtml = CheckWord(sWord.TrimEnd("s"))
                        If sSingularHtml IsNot Nothing Then sDefinitionHtml += sSingularHtml
                    End If
                End If
            End If
        ElseIf IsChecking Then
            MsgBox("Check internet connection", MsgBoxStyle.Exclamation Or vbOKOnly, "Error")
        End If
        Return sDefinitionHtml
    End Function

    ''' <summary>
    ''' Returns an empty dictionary when nothing was downloaded, otherwise the parse result, which
    ''' is Nothing if the JSON fails.
    ''' </summary>
    Private Function SearchWebForWord(ByVal sWord As String) As Dictionary(Of String, Object)
        Dim extractDictionary As New Dictionary(Of String, Object)
        Dim sWikiPage As String = NavigateToUrl(My.Settings.wikiExtractSearch & sWord)
        If sWikiPage IsNot Nothing Then
            If Not String.IsNullOrWhiteSpace(sWikiPage) Then extractDictionary = GetExtractFromResponse(sWikiPage)
        End If
        Return extractDictionary
    End Function

    Private Function BuildDefinitionHtml(ByVal extractDictionary As Dictionary(Of String, Object), ByVal _word As String, ByRef isNotInLanguage As Boolean) As StringBuilder
        Dim html As New StringBuilder
        Dim definitionsDictionary As Object = Nothing
        ' Reset first so that the caller's flag never keeps a value from an earlier word.
        isNotInLanguage = False
        Try
            html.Append("<HTML><body><div style='font-family:verdana'>")
            html.Append("<h2>").Append(_word).Append("</h2>")
            ' TryGetValue sets definitionsDictionary to Nothing on a miss, so a non-Nothing value
            ' after the loop means a hit; if a response holds only "sco", then "en" misses and
            ' "sco" is used.
            For Each lang As String In _languages
                _language = lang
                extractDictionary.TryGetValue(_language, definitionsDictionary)
                If definitionsDictionary IsNot Nothing Then Exit For
            Next
            If definitionsDictionary IsNot Nothing Then
                ' Each entry must be a dictionary, and each one gives a part-of-speech heading, a
                ' language heading and a definition list, in that order.
                For Each parts As Dictionary(Of String, Object) In definitionsDictionary
                    'each part of speach
                    GetPartOfSpeech(html, parts)
                    GetLanguage(html, parts)
                    GetDefinitions(html, parts)
                Next
            Else
                html.Append("<h5>").Append("Not found in selected languages").Append("</h5>")
                isNotInLanguage = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Exception")
        End Try
        html.Append("</div></body></HTML>")
        Return html
    End Function

    Private Sub GetDefinitions(ByVal _html As StringBuilder, ByVal parts As Dictionary(Of String, Object))
        Dim definitionsExtract As Object = Nothing
        parts.TryGetValue("definitions", definitionsExtract)
        If definitionsExtract IsNot Nothing Then BuildDefinitionList(_html, definitionsExtract)
    End Sub

    Private Sub GetLanguage(ByVal _html As StringBuilder, ByVal parts As Dictionary(Of String, Object))
        Dim language As String = ""
        ' On a missing key TryGetValue yields Nothing, so the heading is skipped rather than left
        ' empty.
        parts.TryGetValue("language", language)
        If language IsNot Nothing Then _html.Append("<h5>").Append(language).Append("</h5>")
    End Sub

    Private Function GetPartOfSpeech(ByVal _html As StringBuilder, ByVal parts As Dictionary(Of String, Object)) As String
        Dim partOfSpeech As String = ""
        parts.TryGetValue("partOfSpeech", partOfSpeech)
        If partOfSpeech IsNot Nothing Then _html.Append("<h3>").Append(partOfSpeech).Append("</h3>")
        Return partOfSpeech
    End Function

    Private Sub BuildDefinitionList(ByVal _html As StringBuilder, ByVal _definitionsExtract As Object)
        _html.Append("<ul>")
        ' The definitions value must be enumerable as dictionaries, otherwise the cast throws and
        ' BuildDefinitionHtml's handler catches it.
        For Each definition As Dictionary(Of String, Object) In _definitionsExtract
            AddDefinitionToList(_html, definition)
        Next
        _html.Append("</ul>")
    End Sub

    Private Sub AddDefinitionToList(ByVal _html As StringBuilder, ByVal definition As Dictionary(Of String, Object))
        Dim meanings As String = ""
        definition.TryGetValue("definition", meanings)
        ' The lazy pattern removes each tag separately, so "a <i>small</i> cat" becomes "a small
        ' cat".
        If meanings IsNot Nothing Then _html.Append("<li>").Append(Regex.Replace(meanings.ToString, "<.*?>", "")).Append("</li>")
    End Sub

    ''' <summary>
    ''' Shows the parse error and returns Nothing when the text is not a JSON object.
    ''' </summary>
    Public Function GetExtractFromResponse(wikipage As String) As Dictionary(Of String, Object)
        Dim extract As Dictionary(Of String, Object) = Nothing

        Try
            Dim serializer As New JavaScriptSerializer
            extract = serializer.Deserialize(Of Dictionary(Of String, Object))(wikipage)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "Exception")
        End Try

        Return extract
    End Function

    Private ReadOnly SquareColour As ModCommon.Colour


    Public Function SymbolMaker(ByVal pLetter As String, ByVal pBackColour As Colour, ByVal pForeColour As Colour) As Image
        ' Only the top-left area of about 53 pixels is painted; the rest of the 82 by 82 bitmap
        ' stays transparent.
        Dim b As Image = New Bitmap(82, 82)
        Dim g As Graphics = Graphics.FromImage(b)
        ' Graphics includes the width of the pen
        Dim workspace As New Rectangle(1, 1, 50, 50)
        ' Covers the outlined square, so that the centred letter lands in the middle of the tile.
        Dim oLetterArea As New Rectangle(0, 0, 52, 52)
        Dim p As New Pen(System.Drawing.Color.Black, 4)
        Dim backBrush As Brush = GetBackBrush(pBackColour)
        g.FillRectangle(backBrush, workspace)
        g.DrawRectangle(p, workspace)
        Dim sf As New StringFormat() With {
            .Alignment = StringAlignment.Center,
            .LineAlignment = StringAlignment.Center
            }

        Dim letterFont As New Font("Consolas", 36)
        g.DrawString(pLetter.ToUpper, letterFont, GetForeBrush(pForeColour), oLetterArea, sf)
        ' Only objects created here are disposed; the brushes come from the shared Brushes class.
        letterFont.Dispose()
        sf.Dispose()
        p.Dispose()
        g.Dispose()
        Return b
    End Function

    ''' <summary>
    ''' Red is the only colour that changes the letter; every other value draws black.
    ''' </summary>
    Private Function GetForeBrush(ByVal _colour As Colour) As Brush
        Select Case _colour
            Case Colour.black : Return Brushes.Black
            Case Colour.red : Return Brushes.Red
            Case Else : Return Brushes.Black
        End Select
    End Function

    ''' <summary>
    ''' Some colours map to other shades, for example red gives SeaShell and yellow gives Orange,
    ''' and none or any value not listed gives white.
    ''' </summary>
    Private Function GetBackBrush(ByVal _colour As Colour) As Brush
        Select Case _colour
            Case Colour.blue : Return Brushes.CornflowerBlue
            Case Colour.red : Return Brushes.SeaShell
            Case Colour.green : Return Brushes.PaleGreen
            Case Colour.yellow : Return Brushes.Orange
            Case Colour.white : Return Brushes.White
            Case Colour.grey : Return Brushes.LightGray
            Case Colour.black : Return Brushes.Black
            Case Else : Return Brushes.White
        End Select
    End Function

    Public IMG_TOP As Integer
    Public IMG_LEFT As Integer
    Public IMG_WIDTH As Integer
    Public IMG_HEIGHT As Integer

End Module
