''' <summary>
''' Playing a game: the spinner, moving by drag and drop and through the moves dialog, the rules of
''' ValidateMoveForward, ValidateMoveBackWards and DoBoardDragDrop, the computer opponent and Stop.
''' </summary>
Public Class PlayTests

    ''' <summary>
    ''' Ui.Forms shows MainFrm on first use, so every test works on the one default instance that
    ''' the game code refers to as MainFrm.
    ''' </summary>
    Private Shared Function Frm() As MainFrm
        Return Ui.Forms.MainFrm
    End Function

    <Fact>
    Sub SpinDrawsAScoreAndListsTheMoves()
        Ui.Run(Sub()
                   Ui.NewGame()
                   ' Spin returns when Waiting4Dice turns false or after ten seconds, so the
                   ' asserts read the score drawn by the spinner's timer.
                   Ui.Spin()
                   Assert.False(Waiting4Dice)
                   Assert.InRange(Score, 1, 5)
                   Assert.NotNull(PossibleMoves)
                   Assert.True(Frm.moves.Enabled)
                   Assert.False(Frm.btn_spinner.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub DraggedPieceDropsOnlyOnItsDestination()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Ui.Spin()
                   ' A left press on red_home1 picks Red's first piece and marks its destination
                   ' for the current score; a throw of 3, for example, gives r3.
                   DoBoardMouseDown(Frm.red_home1, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Dim Destination As PictureBox = Pawns(0).Destination
                   Assert.Equal("r" & Score, Destination.Name)
                   Assert.True(Destination.AllowDrop)
                   ' Only the destination cell accepts a drop; c12 stands for any other cell.
                   Assert.False(Frm.c12.AllowDrop)

                   ' The drop is made by calling DoBoardDragDrop directly with the target cell, no
                   ' event data, the source cell and the target cell again.
                   DoBoardDragDrop(Destination, Nothing, Frm.red_home1, Destination)
                   Assert.Same(Destination, Pawns(0).MyCurrentLocation)
                   ' The moved piece's cell carries its home cell's name, and the home cell's Tag
                   ' is emptied.
                   Assert.Equal("red_home1", Destination.Tag)
                   Assert.Equal("", Frm.red_home1.Tag)
                   ' A throw of 5 keeps the turn with Red (0); any other throw passes it to
                   ' Purple, for example 3 lands on r3 and CurrentPlayer becomes 1.
                   Assert.Equal(If(Score = 5, 0, 1), CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub MovesDialogPlaysTheSelectedMove()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Ui.Spin()
                   Ui.OnDialog(Sub()
                                   Ui.Forms.MovesFrm.lv.Items(0).Selected = True
                                   Ui.Forms.MovesFrm.btn_move.PerformClick()
                               End Sub)
                   Ui.Click(Frm.moves)
                   ' Selecting the first row and clicking Move sets MoveIndex to 0, and the list
                   ' of moves is dropped afterwards.
                   Assert.Equal(0, MoveIndex)
                   Assert.Null(PossibleMoves)
                   ' Exactly one red piece ends on the cell that the score names.
                   Assert.Equal(1, Pawns.Count(Function(P) P.MyCurrentLocation.Name = "r" & Score))
               End Sub)
    End Sub

    <Fact>
    Sub ForwardRules()
        Ui.Run(Sub()
                   ' The validators fill Steps, Target and Kills, which is why Target can be
                   ' checked after each call.
                   Dim Steps As Integer, Target As PictureBox = Nothing, Kills As Boolean
                   Ui.NewGame()
                   Score = 4
                   ' From home, a throw of 4 reaches r4.
                   Assert.True(ValidateMoveForward(0, Frm.red_home1, Steps, Target, Kills))
                   Assert.Same(Frm.r4, Target)
                   Ui.Place(1, Frm.r4)
                   ' Red's own piece on r4 blocks the same move.
                   Assert.False(ValidateMoveForward(0, Frm.red_home1, Steps, Target, Kills))

                   ' An opponent is struck, except on a rosette.
                   Ui.Place(0, Frm.c6)
                   ' Pawn 7 is Purple's first piece; c6 plus 2 lands on it at c8.
                   Ui.Place(7, Frm.c8)
                   Score = 2
                   Assert.True(ValidateMoveForward(0, Frm.c6, Steps, Target, Kills))
                   Assert.True(Kills)
                   Assert.Same(Frm.c8, Target)
                   ' Place empties c8's Tag as it moves the purple piece, so c8 is free again; c6
                   ' plus 3 now hits it on the rosette c9.
                   Ui.Place(7, Frm.c9)
                   Score = 3
                   Assert.False(ValidateMoveForward(0, Frm.c6, Steps, Target, Kills))

                   ' No throw beyond 23, and beyond 18 only after the House of Happiness.
                   Ui.Place(0, Frm.r22)
                   ' r22 plus 2 would be 24, beyond cell 23.
                   Score = 2
                   Assert.False(ValidateMoveForward(0, Frm.r22, Steps, Target, Kills))
                   Ui.Place(0, Frm.c16)
                   ' c16 plus 3 is 19, past 18, refused while the piece has not entered the House
                   ' of Happiness.
                   Score = 3
                   Assert.False(ValidateMoveForward(0, Frm.c16, Steps, Target, Kills))
                   Pawns(0).EnteredTheHouseOfHappiness = True
                   ' With the flag set the same throw reaches r19.
                   Assert.True(ValidateMoveForward(0, Frm.c16, Steps, Target, Kills))
                   Assert.Same(Frm.r19, Target)
               End Sub)
    End Sub

    <Fact>
    Sub BackwardRules()
        Ui.Run(Sub()
                   Dim Steps As Integer, Target As PictureBox = Nothing
                   Ui.NewGame()
                   ' A backward move ends on cell 1 at the lowest.
                   Ui.Place(0, Frm.r3)
                   ' r3 minus 3 would be 0, below cell 1, so only a throw of 2 is allowed, ending
                   ' on r1.
                   Score = 3
                   Assert.False(ValidateMoveBackWards(0, Frm.r3, Steps, Target))
                   Score = 2
                   Assert.True(ValidateMoveBackWards(0, Frm.r3, Steps, Target))
                   Assert.Same(Frm.r1, Target)
                   ' No backward move from the Houses of Truth.
                   Ui.Place(0, Frm.r21)
                   ' r21 is one of the Houses of Truth, so even a throw of 1 gives no backward
                   ' move.
                   Score = 1
                   Assert.False(ValidateMoveBackWards(0, Frm.r21, Steps, Target))
               End Sub)
    End Sub

    <Fact>
    Sub BackwardMoveOntoAnOpponentSwapsAndUsesTheThrow()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Ui.Place(0, Frm.c10)
                   Ui.Place(7, Frm.c8)
                   Score = 2
                   ' MovingForWards False selects backward play; the moves button is enabled by
                   ' hand so that the end of the test can see the drop disable it.
                   MovingForWards = False
                   GetPossibleBackWardsMoves()
                   Frm.moves.Enabled = True
                   Assert.Same(Frm.c8, PossibleBackWardsMoves(0).Destination)

                   ' c10 minus 2 is c8, where the purple piece stands: the two pieces change
                   ' places and each cell's Tag follows its piece.
                   DoBoardDragDrop(Frm.c8, Nothing, Frm.c10, Frm.c8)
                   Assert.Same(Frm.c8, Pawns(0).MyCurrentLocation)
                   Assert.Same(Frm.c10, Pawns(7).MyCurrentLocation)
                   Assert.Equal("red_home1", Frm.c8.Tag)
                   Assert.Equal("purple_home1", Frm.c10.Tag)
                   Assert.Equal(1, CurrentPlayer)
                   ' The next player cannot play the move just made.
                   Assert.Null(PossibleBackWardsMoves)
                   Assert.False(Frm.moves.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub DropStrikesAndRosetteKeepsTheTurn()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Ui.Place(0, Frm.c6)
                   Ui.Place(7, Frm.c8)
                   ' Red on c6 drops onto Purple on c8; the struck piece goes back to purple_home1
                   ' and that cell gets its own name as Tag again.
                   DoBoardDragDrop(Frm.c8, Nothing, Frm.c6, Frm.c8)
                   Assert.Same(Frm.purple_home1, Pawns(7).MyCurrentLocation)
                   Assert.Equal("purple_home1", Frm.purple_home1.Tag)
                   Assert.Same(Frm.c8, Pawns(0).MyCurrentLocation)
                   Assert.Equal("red_home1", Frm.c8.Tag)
                   Assert.Equal(1, CurrentPlayer)

                   ' The strike passed the turn, so Red is made current again by hand before the
                   ' next drop.
                   CurrentPlayer = 0
                   ' c9 is a rosette, so Red keeps the turn and waits for a new throw.
                   DoBoardDragDrop(Frm.c9, Nothing, Frm.c8, Frm.c9)
                   Assert.Same(Frm.c9, Pawns(0).MyCurrentLocation)
                   Assert.Equal(0, CurrentPlayer)
                   Assert.True(Waiting4Dice)
               End Sub)
    End Sub

    <Fact>
    Sub HouseOfWaterSendsThePieceToRebirth()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Ui.Place(0, Frm.r18)
                   Pawns(0).EnteredTheHouseOfHappiness = True
                   Ui.Place(1, Frm.r1)
                   ' r19 is the House of Water: the piece is sent back to r1, and Red's piece
                   ' already on r1 returns to red_home2.
                   DoBoardDragDrop(Frm.r19, Nothing, Frm.r18, Frm.r19)
                   Assert.Same(Frm.r1, Pawns(0).MyCurrentLocation)
                   Assert.Equal("red_home1", Frm.r1.Tag)
                   ' The piece does not stay on r19, so that cell keeps no Tag.
                   Assert.Equal("", Frm.r19.Tag)
                   Assert.Same(Frm.red_home2, Pawns(1).MyCurrentLocation)
                   Assert.Equal("red_home2", Frm.red_home2.Tag)
                   Assert.Equal(1, CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub BearingOffFinishesThePieceAndTheSeventhWins()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Ui.Place(0, Frm.r21)
                   Pawns(0).EnteredTheHouseOfHappiness = True
                   ' r21 to r23 bears the piece off onto its finish cell z1, and the turn passes
                   ' to Purple.
                   DoBoardDragDrop(Frm.r23, Nothing, Frm.r21, Frm.r23)
                   Assert.True(Pawns(0).Finished)
                   Assert.Same(Frm.z1, Pawns(0).MyCurrentLocation)
                   Assert.Equal("", Frm.r23.Tag)
                   Assert.Equal(1, CurrentPlayer)

                   CurrentPlayer = 0
                   ' Together with pawn 0, Finish(1) to Finish(5) leaves six pieces finished, one
                   ' short of the seventh.
                   For I As Integer = 1 To 5
                       Ui.Finish(I)
                   Next
                   Assert.False(Check4Win())
                   ' Pawn 6 is the seventh finished red piece, and Check4Win ends the game.
                   Ui.Finish(6)
                   Assert.True(Check4Win())
                   Assert.Equal("Idle", GameStage)
                   Assert.False(Frm.btn_stop.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub TurnPassesWhenNoMoveExists()
        Ui.Run(Sub()
                   Ui.NewGame()
                   ' Pawns 0 to 5 are finished, so pawn 6 on r21 is Red's only piece off home.
                   For I As Integer = 0 To 5
                       Ui.Finish(I)
                   Next
                   Ui.Place(6, Frm.r21)
                   ' r21 plus 3 would be 24, beyond cell 23, so Red has no move and the turn
                   ' passes without moving the piece.
                   Score = 3
                   ProcessThisTurn()
                   Assert.Equal(1, CurrentPlayer)
                   Assert.Same(Frm.r21, Pawns(6).MyCurrentLocation)
               End Sub)
    End Sub

    <Fact>
    Sub ComputerPlaysTheMoveOfHighestProfit()
        Ui.Run(Sub()
                   Ui.NewGame()
                   PlayerSequence(0).myTypeOfPlayer = Init.ComputerOpponent
                   ' c16 plus 2 reaches r18 and enters the House of Happiness; the computer
                   ' chooses this over bringing a piece in from home.
                   Ui.Place(0, Frm.c16)
                   Score = 2
                   ProcessThisTurn()
                   Assert.Same(Frm.r18, Pawns(0).MyCurrentLocation)
                   Assert.True(Pawns(0).EnteredTheHouseOfHappiness)
                   Assert.Equal(1, CurrentPlayer)
               End Sub)
    End Sub

    <Fact>
    Sub NewGameLeavesNoTagOfAGoneGame()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Ui.Place(0, Frm.c8)
                   SetUpNewgame()
                   ' SetUpNewgame empties c8's Tag, and GetPawnInx returns -1 for a cell that
                   ' holds no piece.
                   Assert.Equal("", Frm.c8.Tag)
                   Assert.Equal(-1, GetPawnInx(Frm.c8))
               End Sub)
    End Sub

    <Fact>
    Sub StopEndsTheGame()
        Ui.Run(Sub()
                   Ui.NewGame()
                   ' Ui.Click raises Click through Control.OnClick, as the mouse would, rather
                   ' than through PerformClick.
                   Ui.Click(Frm.btn_stop)
                   Assert.Equal("Idle", GameStage)
                   Assert.Equal("Game Idle", Frm.txt_info.Text)
                   Assert.False(Frm.btn_spinner.Enabled)
                   Assert.False(Frm.btn_stop.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub ClearButtonEmptiesTheGameInfo()
        Ui.Run(Sub()
                   Ui.NewGame()
                   Log("an entry")
                   ' PerformClick is used here because btn_clear is a Button.
                   Frm.btn_clear.PerformClick()
                   Assert.Empty(Frm.lst_log.Items)
               End Sub)
    End Sub
End Class
