''' <summary>
''' Checks the start position that MainFrm's Load sets up: Red's seven pieces with their finish
''' cells z1 to z7, Purple's with x1 to x7, two human players named by colour, and an idle game.
''' </summary>
Public Class StartTests

    <Fact>
    Sub LoadSetsUpPlayersAndPawnsAtHome()
        Ui.Run(Sub()
                   ' A new main window, whose Load runs as the program's start runs it.
                   Ui.Forms.MainFrm.Close()
                   Dim Frm As MainFrm = Ui.Forms.MainFrm
                   ' Pawns 0 to 6 are Red's and 7 to 13 Purple's, both numbered from 1 by home
                   ' cell.
                   For I As Integer = 0 To 6
                       Assert.Equal("red_home" & (I + 1), Pawns(I).MyCurrentLocation.Name)
                       Assert.Same(Pawns(I).MyBaseLocation, Pawns(I).MyCurrentLocation)
                       Assert.Equal("z" & (I + 1), Pawns(I).MyFinishLocation.Name)
                       Assert.Equal("purple_home" & (I + 1), Pawns(I + 7).MyCurrentLocation.Name)
                       Assert.Equal("x" & (I + 1), Pawns(I + 7).MyFinishLocation.Name)
                   Next
                   Assert.Equal("Player Red", PlayerSequence(0).myAlias)
                   Assert.Equal("Player Purple", PlayerSequence(1).myAlias)
                   Assert.Equal(Init.HumanOpponent, PlayerSequence(0).myTypeOfPlayer)
                   Assert.Equal(Init.HumanOpponent, PlayerSequence(1).myTypeOfPlayer)
                   Assert.Equal("Game Idle", Frm.txt_info.Text)
               End Sub)
    End Sub
End Class
