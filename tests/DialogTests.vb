''' <summary>The new-game dialog and the Help menu.</summary>
Public Class DialogTests

    ''' <summary>
    ''' The game is first left mid-play (a piece on c8, a score of 4, Purple to move, Idle) so that
    ''' the asserts after SetUpNewgame can see each of these values replaced.
    ''' </summary>
    <Fact>
    Sub NewGameWithTheChosenPlayersStartsFromHome()
        Ui.Run(Sub()
                   Dim Frm As MainFrm = Ui.Forms.MainFrm
                   Ui.NewGame()
                   Ui.Place(0, Frm.c8)
                   Score = 4
                   CurrentPlayer = 1
                   GameStage = "Idle"
                   ' OnDialog must be armed before ShowDialog, because ShowDialog blocks; its
                   ' timer fires inside the dialog's modal loop, where the names are typed and OK
                   ' is clicked.
                   Ui.OnDialog(Sub()
                                   With Ui.Forms.ChoosePlayers
                                       .txt_red_name.Text = "Ann"
                                       .txt_purple_name.Text = "Bob"
                                       .btn_ok.PerformClick()
                                   End With
                               End Sub)
                   Ui.Forms.ChoosePlayers.ShowDialog()
                   ' A false CancelWasPressed shows that the dialog was left through OK, which is
                   ' the condition for SetUpNewgame to be called.
                   Assert.False(CancelWasPressed)
                   SetUpNewgame()

                   Assert.Equal("Ann", PlayerSequence(0).myAlias)
                   Assert.Equal("Bob", PlayerSequence(1).myAlias)
                   ' Nothing else in the dialog is touched, so Purple is expected to stay a human
                   ' player.
                   Assert.Equal(Init.HumanOpponent, PlayerSequence(1).myTypeOfPlayer)
                   Assert.All(Pawns, Sub(P) Assert.Same(P.MyBaseLocation, P.MyCurrentLocation))
                   ' The log holds exactly one entry, so the new game also clears what earlier
                   ' play wrote.
                   Assert.Equal({"Game on"}, Frm.lst_log.Items.Cast(Of String)())
                   Assert.Equal(0, CurrentPlayer)
                   Assert.Equal("Running", GameStage)
                   Assert.True(Frm.btn_spinner.Enabled)
                   ' The prompt is built from Red's alias as typed in the dialog.
                   Assert.Equal("Ann, cast the dice.", Frm.txt_info.Text)
               End Sub)
    End Sub

    <Fact>
    Sub HelpFilesShipBesideTheProgram()
        ' BaseDirectory is the test output folder, so the help files must be copied there with the
        ' build.
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "Rules.chm")))
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "senet-ur.pdf")))
    End Sub

    <Fact>
    Sub AboutShowsTheVersion()
        Ui.Run(Sub()
                   Ui.Forms.frmAbout.Show()
                   ' The expected text is read from MainFrm's assembly, the same version that
                   ' frmAbout_Load reads through My.Application.Info.
                   Assert.Equal("Version " & GetType(MainFrm).Assembly.GetName().Version.ToString, Ui.Forms.frmAbout.lbl_version.Text)
                   Ui.Forms.frmAbout.Close()
               End Sub)
    End Sub

    <Fact>
    Sub FinkelShowsItsText()
        Ui.Run(Sub()
                   Ui.Forms.Finkel.Show()
                   Assert.Contains("British Museum", Ui.Forms.Finkel.lbl_text.Text)
                   Ui.Forms.Finkel.Close()
               End Sub)
    End Sub
End Class
