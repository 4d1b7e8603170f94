<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test for each job of the game, through the window that the start opens.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Game.Start clears WordList before the start runs, so matching the word file line for line
    ''' shows the start reloaded it. With no command-line arguments no player is named, and the
    ''' stats group is expected to stay hidden.
    ''' </summary>
    <Fact>
    Public Sub StartReadsTheWordFileAndOpensTheWindow()
        Using form As FrmWhrdz = Game.Start()
            Assert.Equal(File.ReadAllLines(Game.WordFile), WordList)
            Assert.Equal("Press Enter to pick a new word", form.LblWord.Text)
            Assert.False(form.GrpStats.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' The dictionary answers 404 for "qzxvw", and the test expects such a pick to be dropped from
    ''' WordList, leaving "apple". Which word Enter draws is not fixed, so the loop tries up to 30
    ''' times and presses Escape to give up each round that still has two words.
    ''' </summary>
    <Fact>
    Public Sub EnterPicksAWordTheDictionaryKnows()
        Using form As FrmWhrdz = Game.Start()
            WordList.Clear()
            WordList.AddRange({"qzxvw", "apple"})
            For i As Integer = 1 To 30
                form.BtnReturn.PerformClick()
                If WordList.Count = 1 Then Exit For
                Game.Press(form, Keys.Escape)
            Next
            Assert.Equal({"apple"}, WordList)
            ' After the pick the score starts at 50, and row 0 is drawn as blank light-gray tiles.
            Assert.Equal("50", form.LblScore.Text)
            Assert.Equal("Word Selected", form.LblWord.Text)
            Assert.Equal(Color.LightGray.ToArgb(), Game.Tile(form, 0, 4).ToArgb())
            Assert.NotNull(Game.Letter(form, "Z"))
        End Using
    End Sub

    <Fact>
    Public Sub TypingTakesKeysClicksAndBackspace()
        Using form As FrmWhrdz = Game.Play("apple")
            ' Backspace drops the X, so "APP" plus the clicked L is four letters. Enter on four
            ' letters is expected to leave the typing instruction, and a typed E then completes
            ' APPLE.
            Game.Type(form, "APPX" & vbBack)
            Game.Click(form, "L")
            Game.Press(form, Keys.Enter)
            Assert.Equal("Type 5 letters then press Enter to guess", form.LblInstruction.Text)
            Game.Guess(form, "E")
            Assert.Equal("Success. You guessed the word!", form.LblInstruction.Text)
            Assert.True(form.BtnDefine.Visible)
            ' A click after the win must not change row 0, whose first tile keeps the exact-match
            ' colour.
            Game.Click(form, "L")
            Assert.Equal(Color.CornflowerBlue.ToArgb(), Game.Tile(form, 0, 0).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub EscGivesUpAGameAndClosesAnIdleWindow()
        Using form As FrmWhrdz = Game.Play("apple")
            Game.Type(form, "AP")
            ' Esc during a game counts it as abandoned and draws row 6, below the six guess rows,
            ' in PaleGreen. A second Esc, with no game running, closes the window.
            Game.Press(form, Keys.Escape)
            Assert.Equal("Game Abandoned", form.LblInstruction.Text)
            Assert.Equal("1", form.LblAbandoned.Text)
            Assert.Equal(Color.PaleGreen.ToArgb(), Game.Tile(form, 6, 0).ToArgb())
            Game.Press(form, Keys.Escape)
            Assert.True(form.IsDisposed)
        End Using
        Using form As FrmWhrdz = Game.Start()
            Game.Press(form, Keys.Escape)
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub DefineOpensTheDictionarysPageForTheWord()
        ' CheckWord builds HTML from the dictionary's JSON: the word as h2, each part of speech as
        ' h3, its language as h5 and the glosses as list items. DictionaryStub capitalises
        ' WordNet's "noun" into "Noun".
        Dim page As String = CheckWord("apple")
        Assert.StartsWith("<HTML><body><div style='font-family:verdana'><h2>apple</h2><h3>Noun</h3><h5>English</h5><ul><li>fruit with red", page)
        Using form As FrmWhrdz = Game.Play("apple"), closer As New Timer With {.Interval = 200}
            Game.Guess(form, "APPLE")
            Dim shown As Boolean = False
            ' The test expects Tick to fire during the click below. It records that the browser is
            ' visible and closes it, so the click can return.
            AddHandler closer.Tick, Sub()
                                        closer.Stop()
                                        Dim browser As FrmBrowser = Application.OpenForms.OfType(Of FrmBrowser)().Single()
                                        shown = browser.Visible
                                        browser.Close()
                                    End Sub
            closer.Start()
            form.BtnDefine.PerformClick()
            Assert.True(shown)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveDropsTheWordFromTheWordFile()
        ' The installed word file is written back in Finally, so a failing run leaves the game's
        ' list as it was.
        Dim installed As String = File.ReadAllText(Game.WordFile)
        Try
            File.WriteAllLines(Game.WordFile, {"apple", "horse"})
            Using form As FrmWhrdz = Game.Start()
                form.BtnReturn.PerformClick()
                Game.Guess(form, "APPLE")
                Dim word As String = "apple"
                ' Which word Enter picked is not fixed. Remove is expected only once a game ends,
                ' and a wrong APPLE leaves the game running, so a hidden button means the word was
                ' horse.
                If Not form.BtnRemove.Visible Then
                    word = "horse"
                    Game.Guess(form, "HORSE")
                End If
                form.BtnRemove.PerformClick()
                Assert.Equal(If(word = "apple", {"horse"}, {"apple"}), File.ReadAllLines(Game.WordFile))
            End Using
        Finally
            File.WriteAllText(Game.WordFile, installed)
        End Try
    End Sub

    <Fact>
    Public Sub PlayersStatsAreReadShownResetAndSaved()
        Dim statFile As String = Game.StatFile("XUnit Stats")
        ' The stats are written by hand in the XML the game reads. The test expects a win on the
        ' second guess to raise guessCt's second entry from 2 to 3.
        File.WriteAllText(statFile, "<?xml version=""1.0""?><Stats><gamesPlayed>4</gamesPlayed><gamesWon>2</gamesWon>" &
            "<gamesLost>1</gamesLost><gamesAbandoned>1</gamesAbandoned><totalScore>77</totalScore><guessCt><int>0</int><int>2</int></guessCt></Stats>")
        Try
            Using form As FrmWhrdz = Game.Play("apple", "XUnit Stats")
                Assert.True(form.GrpStats.Visible)
                Assert.Equal("XUnit Stats", form.GrpStats.Text)
                Assert.Equal({"4", "2", "1", "1", "77"}, {form.LblGames.Text, form.LblWon.Text, form.LblLost.Text, form.LblAbandoned.Text, form.LblTotScore.Text})
                Game.Guess(form, "AMPLE")
                Game.Guess(form, "APPLE")
                ' The second-row win adds one game and one win and takes the total from 77 to 125,
                ' which is 48 points.
                Assert.Equal({"5", "3", "125"}, {form.LblGames.Text, form.LblWon.Text, form.LblTotScore.Text})
                form.Close()
            End Using
            Dim saved As String = File.ReadAllText(statFile)
            Assert.Contains("<gamesWon>3</gamesWon>", saved)
            Assert.Matches("<guessCt>\s*<int>0</int>\s*<int>3</int>", saved)
            ' StatFile lower-cases the name, so "xunit stats" is expected to reach the same file.
            ' Reset zeros each counter, and Close saves them.
            Using form As FrmWhrdz = Game.Start("xunit stats")
                form.BtnReset.PerformClick()
                Assert.Equal({"0", "0", "0", "0", "0"}, {form.LblGames.Text, form.LblWon.Text, form.LblLost.Text, form.LblAbandoned.Text, form.LblTotScore.Text})
                form.Close()
            End Using
            Assert.Contains("<gamesPlayed>0</gamesPlayed>", File.ReadAllText(statFile))
        Finally
            File.Delete(statFile)
        End Try
    End Sub

    <Fact>
    Public Sub CloseButtonClosesTheWindowAndSavesThePlayersStats()
        ' No stats file exists for this player beforehand. Closing mid-game is expected to create
        ' it and count the game as both played and abandoned.
        Dim statFile As String = Game.StatFile("xunit close")
        Try
            Using form As FrmWhrdz = Game.Play("apple", "xunit close")
                form.BtnClose.PerformClick()
                Assert.True(form.IsDisposed)
            End Using
            Dim saved As String = File.ReadAllText(statFile)
            Assert.Contains("<gamesPlayed>1</gamesPlayed>", saved)
            Assert.Contains("<gamesAbandoned>1</gamesAbandoned>", saved)
        Finally
            File.Delete(statFile)
        End Try
    End Sub

End Class
