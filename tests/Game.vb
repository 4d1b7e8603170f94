Imports System.Collections.ObjectModel

''' <summary>
''' Starts Whrdz as its start does (My.MyApplication.OnCreateMainForm) and plays it through the
''' window's own keys and buttons.
''' </summary>
Friend Class Game
    Inherits Whrdz.My.MyApplication

    Private Const WM_KEYDOWN As Integer = &H100

    ' Sets oAppDataPath, where the word file and the stats are, for tests that look there first.
    Shared Sub New()
        LoadWordList()
    End Sub

    ''' <summary>
    ''' Shows the main window that the start makes from these command-line arguments.
    ''' </summary>
    Friend Shared Function Start(ParamArray args As String()) As FrmWhrdz
        WordList.Clear()
        Dim app As New Game()
        app.InternalCommandLine = New ReadOnlyCollection(Of String)(args)
        app.OnCreateMainForm()
        Dim form As FrmWhrdz = CType(app.MainForm, FrmWhrdz)
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Starts a game whose word is the given one.
    ''' </summary>
    Friend Shared Function Play(word As String, ParamArray args As String()) As FrmWhrdz
        Dim form As FrmWhrdz = Start(args)
        WordList.Clear()
        WordList.Add(word)
        form.BtnReturn.PerformClick()
        Return form
    End Function

    Friend Shared ReadOnly Property WordFile As String
        Get
            Return Path.Combine(oAppDataPath, Whrdz.My.Settings.wordfile)
        End Get
    End Property

    Friend Shared Function StatFile(player As String) As String
        Return Path.Combine(oAppDataPath, Whrdz.My.Settings.statFilePath, player.ToLower & ".xml")
    End Function

    ''' <summary>
    ''' Letters, or vbBack for Backspace, typed on the keyboard.
    ''' </summary>
    Friend Shared Sub Type(form As FrmWhrdz, keys As String)
        For Each key As Char In keys
            Dim e As New KeyEventArgs(If(key = vbBack, Windows.Forms.Keys.Back, CType(Asc(key), Keys)))
            form.KeyPressed(e, form)
        Next
    End Sub

    ''' <summary>
    ''' Types a word and presses Enter.
    ''' </summary>
    Friend Shared Sub Guess(form As FrmWhrdz, word As String)
        Type(form, word)
        Press(form, Keys.Enter)
    End Sub

    ''' <summary>
    ''' A key down that goes through the window's ProcessCmdKey, as Enter and Esc do.
    ''' </summary>
    Friend Shared Sub Press(form As FrmWhrdz, key As Keys)
        Dim msg As Message = Message.Create(form.Handle, WM_KEYDOWN, New IntPtr(key), IntPtr.Zero)
        form.PreProcessMessage(msg)
    End Sub

    ''' <summary>
    ''' The letter's label in the alphabet strip.
    ''' </summary>
    Friend Shared Function Letter(form As FrmWhrdz, ltr As String) As Label
        Return form.Controls.OfType(Of Label)().Single(Function(l) l.Text = ltr AndAlso l.Top = form.LblABC.Top AndAlso l IsNot form.LblABC)
    End Function

    ''' <summary>
    ''' Clicks a letter of the alphabet strip.
    ''' </summary>
    Friend Shared Sub Click(form As FrmWhrdz, ltr As String)
        Dim onClick As Reflection.MethodInfo = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onClick.Invoke(Letter(form, ltr), {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The background colour of a drawn tile.
    ''' </summary>
    Friend Shared Function Tile(form As FrmWhrdz, row As Integer, col As Integer) As Color
        Dim box As PictureBox = CType(form.Controls("PicBox" & row & col), PictureBox)
        Return CType(box.Image, Bitmap).GetPixel(5, 5)
    End Function

End Class
