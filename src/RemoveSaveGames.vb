''' <summary>
''' Lists saved games and deletes the one selected in the list view. Loading and each removal refill
''' the list through SQL.Get_SaveGameList. Meld reports progress in the status strip, and Exit
''' closes the shared Init.Connect connection when it is open.
''' </summary>
Public Class RemoveSaveGames

    Private Sub RemoveSaveGames_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Meld("")
        SQL.Get_SaveGameList(lv)
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        If lv.SelectedItems.Count = 0 Then
            MsgBox("Please select the game to remove first.", MsgBoxStyle.Exclamation, "Senet-Ur says:")
            Exit Sub
        End If
        ' The selected row's text is taken as the game ID; CInt throws if it is not numeric.
        Dim GameID As Integer = CInt(lv.SelectedItems(0).Text)
        If RemoveGame(GameID) Then
            Meld("Game " & GameID & " removed.")
        Else
            Meld("Could not remove game " & GameID & ".")
        End If
        ' The list is refilled either way, so it shows what the database now holds.
        SQL.Get_SaveGameList(lv)
    End Sub

    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        If Init.Connect.State = Data.ConnectionState.Open Then Init.Connect.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Deletes saved game GameID: its pawns and players first, then its SaveGames row. Each
    ''' statement runs even when one before it failed.
    ''' </summary>
    Function RemoveGame(GameID As Integer) As Boolean
        Return SQL.RemoveSaveGame("delete from Pawns where GME_ID = @ID", GameID) _
            And SQL.RemoveSaveGame("delete from Player where GME_ID = @ID", GameID) _
            And SQL.RemoveSaveGame("delete from SaveGames where ID = @ID", GameID)
    End Function

    Private Sub Meld(ByVal txt As String)
        lbl_status.Items("status").Text = txt
        ' DoEvents lets the new status text paint at once.
        Application.DoEvents()
    End Sub
End Class
