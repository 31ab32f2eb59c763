''' <summary>
''' A form that saves the current game under a game number fetched when the form loads. The save
''' click first requires a description, then writes meta data, player data and pawn data in that
''' order through SQL, and shows each step in the status strip. If the player or pawn write fails,
''' SQL.doRollBack is called. Exit and Cancel both close the shared Init.Connect if it is open, and
''' Cancel also sets Init.CancelWasPressed, which InitControls resets on every load.
''' </summary>
Public Class Savegame

    Private Sub Savegame_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitControls()
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click

        ' An empty description stops the save before any write and puts the cursor back in the
        ' box.
        If Len(txt_description.Text) = 0 Then
            MsgBox("Please give this save game a description first.", MsgBoxStyle.Exclamation, "Backgammon says:")
            txt_description.Select()
            Exit Sub
        Else
            Me.Cursor = Cursors.AppStarting
            ' Save is off while the steps run, so a click let through by a status update cannot
            ' write the same game ID again.
            btn_save.Enabled = False
            btn_cancel.Enabled = False
            btn_exit.Enabled = False
            Dim SavingError As Boolean = False
            Meld("Step1: Save Meta Game Data")
            ' A failure here returns at once with all three buttons enabled again, before any
            ' later step and before the rollback branch below.
            If SQL.WriteToSaveGames(CInt(txt_game_id.Text), txt_description.Text) Then
                Meld("Step 1 complete")
            Else
                SavingError = True
                Me.Cursor = Cursors.Default
                MsgBox("Could not save Meta Game Data")
                Meld("Cannot continue save without correctly Stored Meta Game data.")
                btn_save.Enabled = True
                btn_cancel.Enabled = True
                btn_exit.Enabled = True
                Exit Sub
            End If

            Meld("Step2: Saving Player Information")
            ' A failed player write only sets SavingError, so the pawn step still runs and the
            ' rollback below covers both failures.
            If SQL.WritePlayer(CInt(txt_game_id.Text)) Then
                Meld("Step 2 complete")
            Else
                Me.Cursor = Cursors.Default
                SavingError = True
                MsgBox("Could not save Player Information")
                Meld("")
            End If

            Meld("Step3: Saving Pawn Information")
            If SQL.WritePawns(CInt(txt_game_id.Text)) Then
                Meld("Step 3 complete")
            Else
                Me.Cursor = Cursors.Default
                SavingError = True
                MsgBox("Could not save Pawn Information")
                Meld("")
                btn_cancel.Enabled = True
                btn_exit.Enabled = True
                btn_save.Enabled = False
            End If

            ' Save stays disabled after both outcomes here, so a single load of the form cannot
            ' write this game ID a second time.
            If SavingError Then
                Me.Cursor = Cursors.Default
                SQL.doRollBack()
                btn_save.Enabled = False
                btn_exit.Enabled = True
                btn_cancel.Enabled = True
            Else
                Meld("Game succesfully saved with ID " & txt_game_id.Text & ". Press Exit to return to the game.")
                btn_save.Enabled = False
                btn_exit.Enabled = True
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        ' Close is called only on an open connection, so Exit still works when no connection was
        ' opened.
        If Init.Connect.State = Data.ConnectionState.Open Then Init.Connect.Close()
        txt_description.Text = ""
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        If Init.Connect.State = Data.ConnectionState.Open Then Init.Connect.Close()
        ' The flag is set only here and is reset to False by InitControls on each load.
        Init.CancelWasPressed = True
        txt_description.Text = ""
        Me.Close()
    End Sub

    Private Sub Meld(ByVal txt As String)
        ' DoEvents lets the label repaint between the blocking SQL steps.
        lbl_status.Items("status").Text = txt
        Application.DoEvents()
    End Sub

    Private Sub InitControls()
        btn_cancel.Enabled = True
        btn_exit.Enabled = True
        btn_save.Enabled = True
        Init.CancelWasPressed = False
        ' A new game ID is fetched from GME_SEQ1_NEXTVAL on every load and shown read from this
        ' box by each save step.
        txt_game_id.Text = SQL.GME_SEQ1_NEXTVAL
        ' -1 means that no game number could be stored, so this game cannot be saved under it.
        If txt_game_id.Text = "-1" Then btn_save.Enabled = False
        txt_description.Select()
    End Sub
End Class
