''' <summary>
''' The rules that checking a guess and defining a word rest on.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub ExactLettersAreClaimedBeforeMisplacedOnes()
        Using form As FrmWhrdz = Game.Play("apple")
            ' PAPER's P in column 2 is exact and is claimed first. The P in column 0 then takes
            ' APPLE's other P, and A and E are misplaced, giving 1+3. R is absent. The guess costs
            ' 5, so the score goes from 50 to 45.
            Game.Guess(form, "PAPER")
            Assert.Equal("45", form.LblScore.Text)
            Assert.Matches("^ 1\+ ?3 correct\. Try another word\.$", form.LblInstruction.Text)
            Assert.Equal({Color.Orange, Color.Orange, Color.CornflowerBlue, Color.Orange, Color.White}.Select(Function(c) c.ToArgb()),
                         Enumerable.Range(0, 5).Select(Function(col) Game.Tile(form, 0, col).ToArgb()))
            Assert.Equal(Color.CornflowerBlue, Game.Letter(form, "P").BackColor)
            Assert.Equal(Color.Orange, Game.Letter(form, "A").BackColor)
            Assert.Equal(Color.Gray, Game.Letter(form, "R").ForeColor)
            Assert.Equal(Color.LightGray.ToArgb(), Game.Tile(form, 1, 0).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub AnUnknownWordCostsFiveAndKeepsTheRow()
        Using form As FrmWhrdz = Game.Play("apple")
            ' An unknown word costs 5 but draws no new row. A second Enter on it is expected to
            ' cost nothing more.
            Game.Guess(form, "QZXVW")
            Assert.Equal("Not a valid word", form.LblInstruction.Text)
            Assert.Equal("45", form.LblScore.Text)
            Assert.Null(form.Controls("PicBox10"))
            Game.Press(form, Keys.Enter)
            Assert.Equal("45", form.LblScore.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AMissOnTheSixthRowLosesTheGame()
        Using form As FrmWhrdz = Game.Play("apple")
            ' Five misses fill rows 0 to 4 with no result row. The sixth miss loses the game,
            ' counts a loss, draws row 6 and shows Remove.
            For row As Integer = 0 To 4
                Game.Guess(form, "HORSE")
            Next
            Assert.Null(form.Controls("PicBox60"))
            Game.Guess(form, "HORSE")
            Assert.Equal("Sorry. You didn't guess the word.", form.LblInstruction.Text)
            Assert.Equal("1", form.LblLost.Text)
            Assert.Equal(Color.PaleGreen.ToArgb(), Game.Tile(form, 6, 0).ToArgb())
            Assert.True(form.BtnRemove.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub APluralIsDefinedWithItsSingular()
        ' For a plural, CheckWord is expected to add a section for its singular.
        Dim page As String = CheckWord("pears")
        Assert.Contains("<h2>pears</h2>", page)
        Assert.Contains("<h2>pear</h2>", page)
    End Sub

End Class
