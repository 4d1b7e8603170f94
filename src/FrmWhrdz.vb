' Runs a five-letter word-guessing game on a Windows form. A random word is drawn from WordList
' and the player gets up to six guesses, each letter drawn as a picture tile coloured by whether
' it is in the right place, elsewhere in the word, or absent. Keys reach the game through
' ProcessCmdKey (Enter, Escape) and KeyDown into KeyPressed, which appends to guessword and
' advances _col. Enter on a full row runs CheckGuess, which validates the guess with CheckWord,
' fills _state, colours tiles and the alphabet, then advances _row or ends the game. StartNewWord
' resets the shared isStartedGuessing, _row, _col and guessword, and a named Player's totals are
' read from XML on load and written back on close.
Partial Public Class FrmWhrdz

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _player As String
    ''' <summary>
    ''' Answer for the current game, as stored in WordList; comparisons upper-case it, and DrawWord
    ''' reveals it in row 6 when a game ends.
    ''' </summary>
    Private currentWord As String
    ''' <summary>
    ''' Letters typed in the current row, always upper case; AddCharacter and RemoveCharacter keep
    ''' its length equal to _col.
    ''' </summary>
    Private guessword As String
    ''' <summary>
    ''' Board row of the current guess, 0 to 5; row 6 is reserved for revealing the answer.
    ''' </summary>
    Private _row As Integer
    Private _col As Integer
    ''' <summary>
    ''' One entry per letter of the last checked guess, rebuilt by CheckGuess before the two
    ''' matching passes.
    ''' </summary>
    Private _state As List(Of ModCommon.States)
    Const START_NEW_GAME = "Press Enter to pick a new word"
    Const WORD_SEL = "Word Selected"

    ''' <summary>
    ''' True from StartNewWord until the game is won, lost or abandoned; it gates typing, alphabet
    ''' clicks and what Enter and Escape do.
    ''' </summary>
    Private isStartedGuessing As Boolean
    Private isPlayer As Boolean
    Private statFile As String
    Private playerStats As New Stats
    ''' <summary>
    ''' Per-game score: set to 50 at start, reduced in CheckMatchOnly and for invalid words, and
    ''' added to totalScore only on a win.
    ''' </summary>
    Private score As Integer
    ''' <summary>
    ''' The 26 alphabet labels; index 0 holds LblABC's first character, which SetABC relies on to
    ''' find a letter's label.
    ''' </summary>
    Private ABC As New List(Of Label)

#Region "Form Events"

    Public Property Player() As String
        Get
            Return _player
        End Get
        Set(ByVal Value As String)
            _player = Value
        End Set
    End Property

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmWhrdz_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Must run first: it replaces playerStats and captures the tile geometry used by every
        ' draw.
        InitialiseApplication()

        If Not String.IsNullOrEmpty(_player) Then
            isPlayer = True
            LoadPlayerStats()
            ShowPlayerStats()
            GrpStats.Text = _player
            GrpStats.Visible = True
        Else
            ' Six zero counts give guessCt a slot for each possible winning row, 0 to 5.
            For i = 0 To 5
                playerStats.guessCt.Add(0)
            Next
            GrpStats.Visible = False
            isPlayer = False
        End If
    End Sub

    Private Sub MyBase_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        KeyPressed(e, Me)
    End Sub

    ''' <summary>
    ''' Enter and Escape are caught here, before the focused control sees them, so they drive the
    ''' game whichever control has focus; returning True stops further handling, while other keys
    ''' fall through and reach KeyDown.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean

        If msg.WParam.ToInt32 = CInt(Keys.Enter) Then
            EnterKeyPressed()
            Return True
        ElseIf msg.WParam.ToInt32 = CInt(Keys.Escape) Then
            EscapeKeyPressed()
            Return True
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    Private Sub BtnDefine_Click(sender As Object, e As EventArgs) Handles BtnDefine.Click

        If Not String.IsNullOrEmpty(currentWord) Then
            Using frmBrowser As New FrmBrowser
                ' CheckWord's result is used as HTML here; elsewhere a non-Nothing result is what
                ' marks a word as valid.
                frmBrowser.WebBrowser1.DocumentText = CheckWord(currentWord)
                frmBrowser.ShowDialog()
            End Using
        End If

    End Sub

    Private Sub BtnRemove_Click(sender As Object, e As EventArgs) Handles BtnRemove.Click
        ' Removes the answer from the in-memory list and persists it via SaveWordList, so
        ' FindNewWord cannot pick it again this session.
        WordList.Remove(currentWord)
        SaveWordList()
    End Sub
#End Region

#Region "Form Methods"
    Private Sub DisableButtons(ByVal isQuitVisible As Boolean)
        BtnDefine.Visible = False
        BtnRemove.Visible = False
    End Sub
    Private Sub EnableButtons()
        BtnDefine.Visible = True
        BtnRemove.Visible = True
    End Sub

    ''' <summary>
    ''' Draws the first five characters of pGuess, one tile per column, so blank rows are drawn with
    ''' five spaces; Nothing draws nothing.
    ''' </summary>
    Private Sub DrawWord(ByVal pGuess As String, ByVal pRow As Integer, Optional ByVal pBkColour As Colour = Colour.none, Optional ByVal pForeColour As Colour = Colour.black)

        If pGuess IsNot Nothing Then
            For i = 0 To 4
                DrawChar(pRow, i, pGuess(i), pBkColour, pForeColour)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Each call builds a new PictureBox; AddBoxToForm disposes any tile already at that cell
    ''' first, so redrawing replaces images rather than stacking them.
    ''' </summary>
    Private Sub DrawChar(ByVal pRow As Integer, ByVal pCol As Integer, ByVal _char As Char, Optional ByVal pBkColour As Colour = Colour.none, Optional ByVal pForeColour As Colour = Colour.black)

        Dim pbImage As New PictureBox

        AddBoxToForm(pRow, pCol, pbImage)

        pbImage.Image = SymbolMaker(_char, pBkColour, pForeColour)
        Me.Invalidate()

    End Sub

    ''' <summary>
    ''' _col is 0 on an empty row and 5 on a full one. Enter picks a new word when no game is running
    ''' or submits the guess, and does nothing on an empty row mid-game or with 1 to 4 letters typed.
    ''' </summary>
    Private Sub EnterKeyPressed()

        If _col = 0 AndAlso Not isStartedGuessing Then
            StartNewWord()
        ElseIf _col = 5 Then
            CheckGuess()
        End If

    End Sub

    Private Sub EscapeKeyPressed()

        ' Outside a game Escape closes the form; during one it reveals the answer, counts an
        ' abandoned game and resets _col so Enter can start a new word.
        If Not isStartedGuessing Then
            Me.Close()
        Else
            DrawWord(currentWord, 6, Colour.green, Colour.black)
            EnableButtons()
            isStartedGuessing = False
            SetTitle(True)
            GameAbandonedScore()
            LblQuit.Visible = False
            SetInstruction("Game Abandoned", Color.DarkRed, Color.White, True)
            _col = 0
        End If
    End Sub

    Public Sub KeyPressed(ByRef e As KeyEventArgs, ByRef _form As Form)
        If isStartedGuessing Then
            LblQuit.Visible = True
            ' The first keystroke of a row redraws it as blank grey tiles, which clears a rejected
            ' guess still shown in red.
            If _col = 0 Then
                DrawWord("     ", _row, Colour.grey, Colour.black)
            End If

            ' Backspace steps _col back first, so RemoveCharacter blanks the cell the last letter
            ' occupied.
            If _col > 0 AndAlso e.KeyCode = Keys.Back Then
                _col -= 1
                RemoveCharacter()
                e.Handled = True
            ElseIf _col <= 4 And e.KeyCode >= Keys.A And e.KeyCode <= Keys.Z Then
                AddCharacter(CStr(ChrW(e.KeyCode)).ToUpper)
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub AddCharacter(newChar As String)
        guessword += newChar
        DrawChar(_row, _col, CType(newChar, Char), Colour.white, Colour.black)
        _col += 1
    End Sub

    ''' <summary>
    ''' Called after _col was decremented, so Substring(0, _col) drops only the last letter: "HOUS"
    ''' with _col now 3 becomes "HOU".
    ''' </summary>
    Private Sub RemoveCharacter()
        DrawChar(_row, _col, " "c, Colour.grey, Colour.black)
        If _col > 0 Then
            guessword = guessword.Substring(0, _col)
        Else
            guessword = ""
        End If
    End Sub

    Private Sub RemoveImages(ByVal pRow As Integer, ByVal pCol As Integer)

        ' Walks Controls backwards so removing one does not shift those still to visit. A negative
        ' pRow removes every PictureBox directly on the form; otherwise only the cell's own, e.g.
        ' "PicBox23" for row 2, column 3.
        For i As Integer = Me.Controls.Count - 1 To 0 Step -1
            Dim ctrl As Control = Me.Controls(i)
            If ctrl.GetType Is GetType(PictureBox) Then
                If pRow < 0 Or ctrl.Name = ("PicBox" & pRow & pCol) Then
                    Me.Controls.Remove(ctrl)
                    CType(ctrl, PictureBox).Image?.Dispose()
                    ctrl.Dispose()
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' First pass: marks letters in the right place and removes one copy of each from _charlist, so
    ''' the second pass cannot count the same answer letter again.
    ''' </summary>
    Private Function CheckMatchAndPos(ByVal _charlist As List(Of Char)) As Integer

        Dim localMatchandpos As Integer = 0
        For i As Integer = 0 To 4
            If guessword(i) = currentWord(i).ToString.ToUpper Then
                _state(i) = States.matchandpos
                _charlist.Remove(guessword(i))
                localMatchandpos += 1
            End If
        Next

        Return localMatchandpos

    End Function

    ''' <summary>
    ''' Second pass over letters still nomatch: each takes the first remaining copy in _charlist, so
    ''' repeated guess letters score only as often as the answer has spare copies. Costs 1 per
    ''' misplaced and 2 per absent letter. Example: answer APPLE, guess PAPER: P at index 2 is
    ''' exact; P, A and E are misplaced, R absent, so 1+3 and a 5 point loss.
    ''' </summary>
    Private Function CheckMatchOnly(ByVal _charlist As List(Of Char)) As Integer

        Dim localMatchonly As Integer = 0

        For i As Integer = 0 To 4
            If _state(i) = States.nomatch Then
                Dim guesschar As Char = guessword(i)
                For Each testchar As Char In _charlist
                    If guesschar = testchar Then
                        _state(i) = States.matchonly
                        _charlist.Remove(testchar)
                        ' Leaving at once after removing keeps the loop from going on over the
                        ' list it just changed.
                        Exit For
                    End If
                Next
            End If
            If _state(i) = States.matchonly Then
                localMatchonly += 1
                AdjustScore(-1)
            ElseIf _state(i) = States.nomatch Then
                AdjustScore(-2)
            End If
        Next

        Return localMatchonly

    End Function

    Private Sub CheckGuess()

        ' The answer's letters upper-cased; the two passes consume them, exact matches first.
        Dim charlist As List(Of Char) = currentWord.ToUpper.ToList
        Dim isNewWord As Boolean

        SetInstruction("Checking...", ForeColor, BackColor)

        ' Is it a real word
        isNewWord = CheckWord(guessword.ToLower) IsNot Nothing

        If isNewWord Then

            Dim exactmatches, approxmatches As Integer

            ' Five nomatch entries that the passes upgrade; CheckMatchOnly looks only at entries
            ' still nomatch.
            _state = New List(Of States)
            For j As Integer = 0 To 4
                _state.Add(States.nomatch)
            Next

            exactmatches = CheckMatchAndPos(charlist)
            approxmatches = CheckMatchOnly(charlist)

            ' Update the ABC
            SetABC(guessword, _state)

            ' Blue for exact, yellow for misplaced, white for absent.
            For j As Integer = 0 To 4
                Dim bkColour As Colour = Colour.white
                If _state(j) = States.matchandpos Then
                    bkColour = Colour.blue
                End If
                If _state(j) = States.matchonly Then
                    bkColour = Colour.yellow
                End If
                DrawChar(_row, j, guessword(j), bkColour, Colour.black)
            Next

            If exactmatches = 5 Then
                DrawWord(currentWord, 6, Colour.green, Colour.black)
                EnableButtons()
                isStartedGuessing = False
                LblQuit.Visible = False
                SetInstruction("Success. You guessed the word!", Color.Navy, Color.White, True)
                GameWonScore(_row)
                SetTitle(True)
            Else
                ' Rows 0 to 5 give six guesses; a miss on row 5 ends the game. Str pads positive
                ' numbers with a space, so one exact and three misplaced reads " 1+ 3 correct."
                If _row < 5 Then
                    _row += 1
                    DrawWord("     ", _row, Colour.grey, Colour.black)
                    SetInstruction(Str(exactmatches) & (If(approxmatches > 0, "+" & Str(approxmatches), "")) & " correct. Try another word.", Color.DarkGreen, Color.LightGreen)
                Else
                    DrawWord(currentWord, 6, Colour.green, Colour.black)
                    SetInstruction("Sorry. You didn't guess the word.", Color.Red, Color.White, True)
                    EnableButtons()
                    isStartedGuessing = False
                    LblQuit.Visible = False
                    GameLostScore()
                    SetTitle(True)
                End If
            End If

        Else
            ' An unknown word costs 5 points and stays on the same row, drawn in red.
            SetInstruction("Not a valid word", Color.DarkRed, Color.Pink)
            DrawWord(guessword, _row, Colour.white, Colour.red)
            AdjustScore(-5)
        End If

        ' Reset in every branch, so the next keystroke starts a fresh row and, after a rejected
        ' word, redraws it blank.
        _col = 0
        guessword = ""

    End Sub

    Private Sub SetABC(ByVal guessword As String, ByVal state As List(Of States))

        ' Finds each letter's label by character-code offset from LblABC's first character: with
        ' that showing 'A', 'D' gives index 3. Colours are overwritten, so a letter repeated in
        ' one guess ends with its last position's state.
        For i As Integer = 0 To 4
            Dim ltr As Char = guessword(i)
            Dim _index As Integer = Asc(ltr) - Asc(LblABC.Text(0))
            Select Case state(i)
                Case States.matchandpos
                    ABC(_index).ForeColor = Color.White
                    ABC(_index).BackColor = Color.CornflowerBlue

                Case States.matchonly
                    ABC(_index).ForeColor = Color.Black
                    ABC(_index).BackColor = Color.Orange

                Case States.nomatch
                    ABC(_index).ForeColor = Color.Gray
                    ABC(_index).BackColor = Me.BackColor

            End Select
        Next

    End Sub

    Private Sub AdjustScore(ByVal value As Integer)
        score += value
        LblScore.Text = score
    End Sub

    Private Sub SetTitle(ByVal isNewGame As Boolean, Optional ByVal sText As String = Nothing)

        If isNewGame Then
            LblWord.Text = START_NEW_GAME
            LblWord.BackColor = Color.SteelBlue
            LblWord.ForeColor = Color.White
        Else
            LblWord.Text = WORD_SEL
            LblWord.BackColor = Me.BackColor
            LblWord.ForeColor = Me.ForeColor
        End If

        ' sText, if given, replaces the text chosen by isNewGame but keeps its colours.
        If sText IsNot Nothing Then
            LblWord.Text = sText
        End If

    End Sub

    Private Sub StartNewWord()

        ' BtnReset is hidden once any game starts.
        BtnReset.Visible = False

        guessword = ""
        currentWord = FindNewWord()
        _row = 0
        _col = 0

        SetTitle(False)

        SetInstruction("Type 5 letters then press Enter to guess", Color.White, Color.LightSteelBlue)

        ' Clears all tiles and, below, rebuilds the alphabet, so nothing from the last game stays
        ' coloured.
        RemoveImages(-1, -1)

        DrawWord("     ", 0, Colour.grey, Colour.black)

        AddAlphabetToForm()

        DisableButtons(False)
        LblQuit.Visible = False
        isStartedGuessing = True

        ' Games are counted as played at start; won, lost and abandoned are counted at the end.
        playerStats.gamesPlayed += 1

        ' Zeroed then raised through AdjustScore so the label shows the starting 50.
        score = 0
        AdjustScore(50)
        ' Lets the form's KeyDown see letter keys even when a child control has focus.
        Me.KeyPreview = True

    End Sub

    Private Function FindNewWord() As String

        Dim newword As String = ""
        Dim _foundword As Boolean = False
        While _foundword = False
            Randomize()
            ' Index runs from 0 to Count - 1; a word CheckWord rejects is removed from WordList
            ' and the draw repeats until one passes.
            Dim randomword As Int32 = CType(Int(WordList.Count * Rnd()), Int32)
            newword = WordList(randomword)
            _foundword = CheckWord(newword) IsNot Nothing
            If Not _foundword Then
                WordList.Remove(newword)
            End If
        End While

        Return newword

    End Function

    Private Sub LoadPlayerStats()

        ' The file is named after the player in lower case, so names differing only in case share
        ' one file. statFile is set only here, so SavePlayerStats writes nothing for anonymous
        ' play.
        statFile = IO.Path.Combine(oAppDataPath, IO.Path.Combine(My.Settings.statFilePath, Me.Player.ToLower & ".xml"))
        If My.Computer.FileSystem.FileExists(statFile) Then
            Dim _ser As New System.Xml.Serialization.XmlSerializer(GetType(Stats))
            Using sr As New System.IO.StreamReader(statFile)
                ' Replaces playerStats wholesale, guessCt included.
                playerStats = CType(_ser.Deserialize(sr), Stats)
                sr.Close()
            End Using
        Else
            For i = 0 To 5
                playerStats.guessCt.Add(0)
            Next
        End If
    End Sub

    Private Sub FrmWhrdz_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If isPlayer Then
            ' Save the stats
            If isStartedGuessing Then
                ' A game still running at close counts as abandoned before the save.
                GameAbandonedScore()
            End If
            SavePlayerStats()
        End If
    End Sub
    Private Sub SavePlayerStats()

        If Not String.IsNullOrEmpty(statFile) Then
            ' stats are persisted as xml
            Dim _xs As New System.Xml.Serialization.XmlSerializer(GetType(Stats))
            ' The StreamWriter replaces the file's previous contents.
            Using sw As New System.IO.StreamWriter(statFile)
                _xs.Serialize(sw, playerStats)
                sw.Close()
            End Using
        End If

    End Sub

    Private Sub ShowPlayerStats()

        LblTotScore.Text = playerStats.totalScore
        LblGames.Text = playerStats.gamesPlayed
        LblWon.Text = playerStats.gamesWon
        LblLost.Text = playerStats.gamesLost
        LblAbandoned.Text = playerStats.gamesAbandoned

    End Sub

    Private Sub GameAbandonedScore()
        playerStats.gamesAbandoned += 1
        ShowPlayerStats()
    End Sub

    Private Sub GameWonScore(ByVal pRow As Integer)
        playerStats.gamesWon += 1
        playerStats.totalScore += score
        ' guessCt is indexed by winning row, 0 for a first-guess win; the loop pads with zeros
        ' when the list is shorter, as after BtnReset empties it.
        While pRow >= playerStats.guessCt.Count
            playerStats.guessCt.Add(0)
        End While
        playerStats.guessCt.Item(pRow) += 1
        ShowPlayerStats()
    End Sub

    Private Sub GameLostScore()
        playerStats.gamesLost += 1
        ShowPlayerStats()
    End Sub

#End Region

#Region "General Methods"

    Private Sub InitialiseApplication()

        SetTitle(True)
        LblQuit.Visible = False
        SetInstruction(String.Empty, Me.BackColor, Me.BackColor)
        DisableButtons(False)
        isStartedGuessing = False

        playerStats = New Stats

        ' AddBoxToForm places every tile from these values, so this must run before any tile is
        ' drawn.
        IMG_TOP = PicSample.Top
        IMG_LEFT = PicSample.Left
        IMG_WIDTH = PicSample.Width
        IMG_HEIGHT = PicSample.Height

        ' One CheckWord lookup with IsChecking set, cleared straight after.
        IsChecking = True
        CheckWord("horse")
        IsChecking = False
    End Sub

    Private Sub AddAlphabetToForm()

        ' Old labels leave the form before 26 new ones are cloned from LblABC and laid side by
        ' side: with LblABC at X 20 and 18 wide, the label for i = 3 sits at X 74.
        For Each alpha As Label In ABC
            Me.Controls.Remove(alpha)
        Next

        ABC = New List(Of Label)
        For i As Integer = 0 To 25

            Dim _lbl As New Label With {
                .Size = LblABC.Size,
                .Font = LblABC.Font,
                .Margin = LblABC.Margin,
                .Location = New Point(LblABC.Location.X + LblABC.Size.Width * i, LblABC.Location.Y),
                .Text = ChrW(Asc(LblABC.Text) + i),
                .BorderStyle = LblABC.BorderStyle,
                .TextAlign = LblABC.TextAlign,
                .Visible = True
            }
            ABC.Add(_lbl)

        Next

        For Each alpha As Label In ABC
            AddHandler alpha.Click, AddressOf Alphabet_Click
            Me.Controls.Add(alpha)
        Next

    End Sub

    Private Sub Alphabet_Click(sender As Object, e As EventArgs)

        Dim _alpha As Label = CType(sender, Label)
        Dim _ltr As String = _alpha.Text

        ' Mirrors a typed letter, with the same five-letter cap.
        If isStartedGuessing AndAlso _col <= 4 Then
            AddCharacter(_ltr.ToUpper)
        End If

        If isStartedGuessing Then
            LblQuit.Visible = True
        End If

    End Sub

    Private Sub AddBoxToForm(pRow As Integer, pCol As Integer, _picBox As PictureBox)

        With _picBox
            ' Columns step right from PicSample by tile width plus 10, starting one step in; rows
            ' step up from its top, row 6 level with it: with height 40, row 0 sits 300 pixels
            ' higher.
            .Location = New Point(IMG_LEFT + (IMG_WIDTH + 10) * (pCol + 1), IMG_TOP - (6 - pRow) * (IMG_HEIGHT + 10))
            .Size = New Size(IMG_WIDTH, IMG_HEIGHT)
            ' Row and column are single digits here, so each cell gets a unique name for
            ' RemoveImages to match.
            .Name = "PicBox" & pRow & pCol
        End With

        RemoveImages(pRow, pCol)

        Me.Controls.Add(_picBox)
    End Sub

    Private Sub SetInstruction(ByVal pText As String, ByVal pForecolour As Color, ByVal pBackcolour As Color)
        SetInstruction(pText, pForecolour, pBackcolour, False)
    End Sub


    Private Sub SetInstruction(ByVal pText As String, ByVal pForecolour As Color, ByVal pBackcolour As Color, pIsBold As Boolean)

        With LblInstruction
            .Text = pText
            .ForeColor = pForecolour
            .BackColor = pBackcolour
            ' Centres using the width after the new text: a 400 wide panel and 120 wide label give
            ' Left 140.
            .Left = CInt((Panel1.Width - .Width) / 2)
            .Font = New Font(.Font, If(pIsBold, FontStyle.Bold, FontStyle.Regular))
            ' Paints at once, so "Checking..." shows while CheckGuess waits on CheckWord.
            .Refresh()
        End With

    End Sub


#End Region

    Private Sub BtnReturn_Click(sender As Object, e As EventArgs) Handles BtnReturn.Click
        EnterKeyPressed()
    End Sub

    Private Sub BtnReset_Click(sender As Object, e As EventArgs) Handles BtnReset.Click
        With playerStats
            ' Clears counts in memory only; they reach the file when the form closes.
            .totalScore = 0
            .gamesAbandoned = 0
            .gamesPlayed = 0
            .gamesLost = 0
            .gamesWon = 0
            .guessCt = New List(Of Integer)
        End With
        ShowPlayerStats()
    End Sub


    Private Sub BtnDonate_Click(sender As Object, e As EventArgs) Handles BtnDonate.Click
        System.Diagnostics.Process.Start(My.Settings.DonationPage)
    End Sub

    ''' <summary>
    ''' Its public fields are what XmlSerializer writes to and reads from the player's file.
    ''' </summary>
    Public Class Stats
        Public gamesPlayed As Integer
        Public gamesWon As Integer
        Public gamesLost As Integer
        Public gamesAbandoned As Integer
        Public totalScore As Integer
        Public guessCt As New List(Of Integer)
    End Class

End Class
