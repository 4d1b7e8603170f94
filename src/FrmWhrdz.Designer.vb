<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmWhrdz
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWhrdz))
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnDefine = New System.Windows.Forms.Button()
        Me.BtnRemove = New System.Windows.Forms.Button()
        Me.PicSample = New System.Windows.Forms.PictureBox()
        Me.LblWord = New System.Windows.Forms.Label()
        Me.LblQuit = New System.Windows.Forms.Label()
        Me.GrpStats = New System.Windows.Forms.GroupBox()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.LblGames = New System.Windows.Forms.Label()
        Me.LblWon = New System.Windows.Forms.Label()
        Me.LblLost = New System.Windows.Forms.Label()
        Me.LblAbandoned = New System.Windows.Forms.Label()
        Me.LblTotScore = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblScore = New System.Windows.Forms.Label()
        Me.LblABC = New System.Windows.Forms.Label()
        Me.LblInstruction = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.BtnDonate = New System.Windows.Forms.Button()
        CType(Me.PicSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpStats.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.ForeColor = System.Drawing.Color.White
        Me.BtnClose.Location = New System.Drawing.Point(469, 606)
        Me.BtnClose.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(97, 31)
        Me.BtnClose.TabIndex = 0
        Me.BtnClose.TabStop = False
        Me.BtnClose.Text = "Close"
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'BtnDefine
        '
        Me.BtnDefine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDefine.Location = New System.Drawing.Point(473, 359)
        Me.BtnDefine.Name = "BtnDefine"
        Me.BtnDefine.Size = New System.Drawing.Size(97, 50)
        Me.BtnDefine.TabIndex = 2
        Me.BtnDefine.TabStop = False
        Me.BtnDefine.Text = "Define"
        Me.BtnDefine.UseVisualStyleBackColor = True
        '
        'BtnRemove
        '
        Me.BtnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRemove.Location = New System.Drawing.Point(473, 426)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(97, 50)
        Me.BtnRemove.TabIndex = 3
        Me.BtnRemove.TabStop = False
        Me.BtnRemove.Text = "Remove"
        Me.BtnRemove.UseVisualStyleBackColor = True
        '
        'PicSample
        '
        Me.PicSample.Location = New System.Drawing.Point(12, 479)
        Me.PicSample.Name = "PicSample"
        Me.PicSample.Size = New System.Drawing.Size(52, 52)
        Me.PicSample.TabIndex = 7
        Me.PicSample.TabStop = False
        '
        'LblWord
        '
        Me.LblWord.AutoSize = True
        Me.LblWord.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.LblWord.Location = New System.Drawing.Point(47, 31)
        Me.LblWord.Name = "LblWord"
        Me.LblWord.Size = New System.Drawing.Size(346, 29)
        Me.LblWord.TabIndex = 1
        Me.LblWord.Text = "Press Enter to pick a new word"
        '
        'LblQuit
        '
        Me.LblQuit.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblQuit.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LblQuit.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblQuit.Location = New System.Drawing.Point(57, 606)
        Me.LblQuit.Name = "LblQuit"
        Me.LblQuit.Size = New System.Drawing.Size(346, 28)
        Me.LblQuit.TabIndex = 8
        Me.LblQuit.Text = "Press Esc to give up"
        Me.LblQuit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GrpStats
        '
        Me.GrpStats.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpStats.Controls.Add(Me.BtnReset)
        Me.GrpStats.Controls.Add(Me.LblGames)
        Me.GrpStats.Controls.Add(Me.LblWon)
        Me.GrpStats.Controls.Add(Me.LblLost)
        Me.GrpStats.Controls.Add(Me.LblAbandoned)
        Me.GrpStats.Controls.Add(Me.LblTotScore)
        Me.GrpStats.Controls.Add(Me.Label5)
        Me.GrpStats.Controls.Add(Me.Label4)
        Me.GrpStats.Controls.Add(Me.Label3)
        Me.GrpStats.Controls.Add(Me.Label2)
        Me.GrpStats.Controls.Add(Me.Label1)
        Me.GrpStats.Location = New System.Drawing.Point(469, 76)
        Me.GrpStats.Name = "GrpStats"
        Me.GrpStats.Size = New System.Drawing.Size(97, 261)
        Me.GrpStats.TabIndex = 9
        Me.GrpStats.TabStop = False
        Me.GrpStats.Text = "Player"
        '
        'BtnReset
        '
        Me.BtnReset.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.BtnReset.Location = New System.Drawing.Point(11, 232)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(75, 22)
        Me.BtnReset.TabIndex = 10
        Me.BtnReset.Text = "Reset"
        Me.BtnReset.UseVisualStyleBackColor = True
        '
        'LblGames
        '
        Me.LblGames.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LblGames.Location = New System.Drawing.Point(18, 49)
        Me.LblGames.Name = "LblGames"
        Me.LblGames.Size = New System.Drawing.Size(65, 18)
        Me.LblGames.TabIndex = 9
        Me.LblGames.Text = "0"
        Me.LblGames.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblWon
        '
        Me.LblWon.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LblWon.Location = New System.Drawing.Point(18, 89)
        Me.LblWon.Name = "LblWon"
        Me.LblWon.Size = New System.Drawing.Size(65, 18)
        Me.LblWon.TabIndex = 8
        Me.LblWon.Text = "0"
        Me.LblWon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblLost
        '
        Me.LblLost.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LblLost.Location = New System.Drawing.Point(18, 129)
        Me.LblLost.Name = "LblLost"
        Me.LblLost.Size = New System.Drawing.Size(65, 18)
        Me.LblLost.TabIndex = 7
        Me.LblLost.Text = "0"
        Me.LblLost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblAbandoned
        '
        Me.LblAbandoned.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LblAbandoned.Location = New System.Drawing.Point(18, 169)
        Me.LblAbandoned.Name = "LblAbandoned"
        Me.LblAbandoned.Size = New System.Drawing.Size(65, 18)
        Me.LblAbandoned.TabIndex = 6
        Me.LblAbandoned.Text = "0"
        Me.LblAbandoned.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblTotScore
        '
        Me.LblTotScore.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LblTotScore.Location = New System.Drawing.Point(18, 209)
        Me.LblTotScore.Name = "LblTotScore"
        Me.LblTotScore.Size = New System.Drawing.Size(65, 18)
        Me.LblTotScore.TabIndex = 5
        Me.LblTotScore.Text = "0"
        Me.LblTotScore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label5.Location = New System.Drawing.Point(1, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 14)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Games played"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(15, 190)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 14)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Total score"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(13, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Abandoned"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(53, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Lost"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(50, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Won"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblScore
        '
        Me.LblScore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblScore.BackColor = System.Drawing.Color.Black
        Me.LblScore.Font = New System.Drawing.Font("Consolas", 30.0!)
        Me.LblScore.ForeColor = System.Drawing.Color.White
        Me.LblScore.Location = New System.Drawing.Point(469, 15)
        Me.LblScore.Margin = New System.Windows.Forms.Padding(0)
        Me.LblScore.Name = "LblScore"
        Me.LblScore.Size = New System.Drawing.Size(97, 56)
        Me.LblScore.TabIndex = 10
        Me.LblScore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblABC
        '
        Me.LblABC.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LblABC.Location = New System.Drawing.Point(59, 561)
        Me.LblABC.Margin = New System.Windows.Forms.Padding(0)
        Me.LblABC.Name = "LblABC"
        Me.LblABC.Size = New System.Drawing.Size(17, 22)
        Me.LblABC.TabIndex = 11
        Me.LblABC.Text = "A"
        Me.LblABC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblABC.Visible = False
        '
        'LblInstruction
        '
        Me.LblInstruction.AutoSize = True
        Me.LblInstruction.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblInstruction.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LblInstruction.ForeColor = System.Drawing.Color.White
        Me.LblInstruction.Location = New System.Drawing.Point(36, 5)
        Me.LblInstruction.Name = "LblInstruction"
        Me.LblInstruction.Padding = New System.Windows.Forms.Padding(3)
        Me.LblInstruction.Size = New System.Drawing.Size(295, 25)
        Me.LblInstruction.TabIndex = 12
        Me.LblInstruction.Text = "Type 5 letters then press enter to guess"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblInstruction)
        Me.Panel1.Location = New System.Drawing.Point(38, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(365, 35)
        Me.Panel1.TabIndex = 13
        '
        'BtnReturn
        '
        Me.BtnReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnReturn.Font = New System.Drawing.Font("Wingdings 3", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.BtnReturn.Location = New System.Drawing.Point(540, 561)
        Me.BtnReturn.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(26, 23)
        Me.BtnReturn.TabIndex = 23
        Me.BtnReturn.Text = "8"
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'BtnDonate
        '
        Me.BtnDonate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnDonate.BackColor = System.Drawing.Color.Gold
        Me.BtnDonate.FlatAppearance.BorderColor = System.Drawing.Color.MidnightBlue
        Me.BtnDonate.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDonate.ForeColor = System.Drawing.Color.Blue
        Me.BtnDonate.Location = New System.Drawing.Point(487, 505)
        Me.BtnDonate.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnDonate.Name = "BtnDonate"
        Me.BtnDonate.Size = New System.Drawing.Size(71, 26)
        Me.BtnDonate.TabIndex = 25
        Me.BtnDonate.Text = "Donate"
        Me.BtnDonate.UseVisualStyleBackColor = False
        '
        'FrmWhrdz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 650)
        Me.Controls.Add(Me.BtnDonate)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LblABC)
        Me.Controls.Add(Me.LblScore)
        Me.Controls.Add(Me.GrpStats)
        Me.Controls.Add(Me.LblQuit)
        Me.Controls.Add(Me.PicSample)
        Me.Controls.Add(Me.BtnRemove)
        Me.Controls.Add(Me.BtnDefine)
        Me.Controls.Add(Me.LblWord)
        Me.Controls.Add(Me.BtnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmWhrdz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Whrdz"
        CType(Me.PicSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpStats.ResumeLayout(False)
        Me.GrpStats.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnDefine As System.Windows.Forms.Button
    Friend WithEvents BtnRemove As System.Windows.Forms.Button
    Friend WithEvents PicSample As System.Windows.Forms.PictureBox
    Friend WithEvents LblWord As System.Windows.Forms.Label
    Friend WithEvents LblQuit As System.Windows.Forms.Label
    Friend WithEvents GrpStats As System.Windows.Forms.GroupBox
    Friend WithEvents LblScore As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblGames As System.Windows.Forms.Label
    Friend WithEvents LblWon As System.Windows.Forms.Label
    Friend WithEvents LblLost As System.Windows.Forms.Label
    Friend WithEvents LblAbandoned As System.Windows.Forms.Label
    Friend WithEvents LblTotScore As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblABC As System.Windows.Forms.Label
    Friend WithEvents LblInstruction As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents BtnReset As System.Windows.Forms.Button
    Friend WithEvents BtnDonate As System.Windows.Forms.Button
End Class
