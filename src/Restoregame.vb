Public Class Restoregame

    Private Sub Restoregame_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitControls()
    End Sub

    Private Sub btn_restore_Click(sender As Object, e As EventArgs) Handles btn_restore.Click
        If lv.SelectedItems.Count = 0 Then
            MsgBox("Please select the game to restore first.", MsgBoxStyle.Exclamation, "Senet-Ur says:")
            Exit Sub
        End If
        Dim GameID As Integer = CInt(lv.SelectedItems(0).Text)
        Meld("Restoring game " & GameID)
        If RestoreGame(GameID) Then
            Me.Close()
        Else
            Meld("Could not restore game " & GameID & ".")
        End If
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        If Init.Connect.State = Data.ConnectionState.Open Then Init.Connect.Close()
        Init.CancelWasPressed = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Puts saved game GameID back on MainFrm as the moving code keeps a game: the pieces with their
    ''' cells and Tags, the players, the current player, the score and the spinner. The turn then
    ''' goes on where it was saved.
    ''' </summary>
    Function RestoreGame(GameID As Integer) As Boolean
        Dim Succes As Boolean = False
        Try
            Dim Saved As SavegamesRecord = SQL.Get_SaveGames("select * from SaveGames where ID = @ID", Succes, GameID)
            If Not Succes Then Return False

            ' ResetBoard puts every piece home, so the players and pawns are read after it.
            ResetBoard()
            If Not SQL.Get_player("select * from Player where GME_ID = @ID", GameID) Then Return False
            If Not SQL.Get_Pawns("select * from Pawns where GME_ID = @ID", GameID) Then Return False

            ' A piece away from home empties its home cell; on the board its cell carries the name of
            ' its home cell, while a finish cell only shows it.
            For Each Pawn As PawnRecord In Pawns
                If Pawn.MyCurrentLocation IsNot Pawn.MyBaseLocation Then
                    Pawn.MyBaseLocation.Image = Nothing
                    Pawn.MyBaseLocation.Tag = ""
                    If Pawn.MyColor = "Red" Then
                        Pawn.MyCurrentLocation.Image = graphics.red_40.Image
                    Else
                        Pawn.MyCurrentLocation.Image = graphics.purple_40.Image
                    End If
                    If Not Pawn.Finished Then Pawn.MyCurrentLocation.Tag = Pawn.MyBaseLocation.Name
                End If
            Next Pawn

            CurrentPlayer = Saved.CURRENT_PLAYER
            If CurrentPlayer = 0 Then
                MainFrm.pctCurrPlayer.Image = graphics.red_40.Image
            Else
                MainFrm.pctCurrPlayer.Image = graphics.purple_40.Image
            End If
            Score = Saved.Score
            GameStage = Saved.GAMESTAGE
            MainFrm.txt_info.Text = Saved.TXT_INFO
            UserBreaksOffGame = False
            DiceClickBeingProcessed = False
            MovingForWards = True
            PossibleMoves = Nothing
            PossibleBackWardsMoves = Nothing
            MainFrm.moves.Enabled = False
            MainFrm.moves.Image = graphics.moves_disabled.Image

            ' SpinnerState tells whether the saved turn still awaited its throw.
            Waiting4Dice = Saved.SpinnerState
            MainFrm.btn_spinner.Enabled = Saved.SpinnerState
            If Saved.SpinnerState Then
                MainFrm.btn_spinner.Image = graphics.spinner_enabled.Image
            Else
                MainFrm.btn_spinner.Image = graphics.spinner_disabled.Image
            End If
            MainFrm.btn_stop.Enabled = True
            MainFrm.btn_stop.Image = graphics.pb_stop_enabled.Image

            MainFrm.lst_log.Items.Clear()
            Log("Game " & GameID & " restored")

            ' A turn saved after the spin gets its moves back; a computer's turn plays on.
            If Not Saved.SpinnerState Then
                ProcessThisTurn()
            ElseIf PlayerSequence(CurrentPlayer).myTypeOfPlayer = Init.ComputerOpponent Then
                MainFrm.btn_spinner_Click(vbNull, Nothing)
            End If
            Return True

        Catch ex As Exception
            If Debugrun Then WriteLog("[RestoreGame] error: " & ex.Message)
            MsgBox("[RestoreGame] error: " & ex.Message, MsgBoxStyle.Exclamation, "Senet-Ur says:")
            Return False
        End Try
    End Function

    Private Sub Meld(ByVal txt As String)
        lbl_status.Items("status").Text = txt
        Application.DoEvents()
    End Sub

    Private Sub InitControls()
        ' The flag is reset on every Load, so it only reflects the current opening of the dialog.
        Init.CancelWasPressed = False
        Meld("")
        SQL.Get_SaveGameList(lv)
    End Sub
End Class
