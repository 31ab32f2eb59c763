Imports System.Data.SQLite

''' <summary>
''' Saving, restoring and removing games, through SQL.vb and the dialogs' own routines, on a copy of
''' the database that ships with the program.
''' </summary>
Public Class SavedGameTests

    Private Shared Function Frm() As MainFrm
        Return Ui.Forms.MainFrm
    End Function

    ''' <summary>
    ''' Each test works on its own fresh copy of the shipped database in the temp folder, so saves
    ''' never touch the shipped file and every test starts from the same rows.
    ''' </summary>
    Private Shared Sub UseCopyOfShippedDatabase()
        Dim Shipped As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Senet-Ur.db")
        Dim Copy As String = IO.Path.Combine(IO.Path.GetTempPath(), "Senet-Ur-" & Guid.NewGuid().ToString("N") & ".db")
        IO.File.Copy(Shipped, Copy)
        ' The shared connection is closed before it is replaced, so no handle stays open on the
        ' earlier file.
        If Connect.State = ConnectionState.Open Then Connect.Close()
        Connect = New SQLiteConnection("Data Source=" & Copy & ";version=3;")
    End Sub

    ''' <summary>
    ''' Saves, through the Savegame dialog, a game in which Red has moved a piece to r3. Save is
    ''' clicked twice, the second click waiting in the queue while the first save runs.
    ''' </summary>
    Private Shared Function SaveAGame() As Integer
        Ui.NewGame()
        PlayerSequence(1).myAlias = "Bob"
        ' With a throw of 3 Red moves a piece from home to r3 and the turn passes to Purple, which
        ' is what the saved record is expected to hold.
        Score = 3
        DoBoardDragDrop(Frm.r3, Nothing, Frm.red_home1, Frm.r3)
        Dim ID As Integer = 0
        Dim Status As String = ""
        Ui.OnDialog(Sub()
                        With Ui.Forms.Savegame
                            ' txt_game_id shows the number that the dialog took when it opened,
                            ' before anything is saved.
                            ID = CInt(.txt_game_id.Text)
                            .txt_description.Text = "a test game"
                            ' BeginInvoke queues the second click on this thread, so it runs only
                            ' when the message loop is pumped, while or after the first save runs.
                            .BeginInvoke(New MethodInvoker(AddressOf .btn_save.PerformClick))
                            .btn_save.PerformClick()
                            ' The status is read straight after the first click, so it reports
                            ' that save.
                            Status = .status.Text
                            .btn_exit.PerformClick()
                        End With
                    End Sub)
        Ui.Forms.Savegame.ShowDialog()
        Assert.StartsWith("Game succesfully saved with ID " & ID, Status)
        Return ID
    End Function

    Private Shared Function CountRows(Table As String, Column As String, ID As Integer) As Long
        Using Command As SQLiteCommand = Connect.CreateCommand()
            ' The connection may have been closed by other code, so it is opened on demand.
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Command.CommandText = "select count(*) from " & Table & " where " & Column & " = @ID"
            Command.Parameters.AddWithValue("@ID", ID)
            Return CLng(Command.ExecuteScalar())
        End Using
    End Function

    <Fact>
    Sub SavedGameReadsBack()
        Ui.Run(Sub()
                   UseCopyOfShippedDatabase()
                   Dim ID As Integer = SaveAGame()
                   Assert.Equal(1, CountRows("SaveGames", "ID", ID))
                   ' One row for the game and a next number of ID + 1 show that the second click
                   ' made no second save and took no second number.
                   Assert.Equal(ID + 1, SQL.GME_SEQ1_NEXTVAL())

                   ' Players and pieces are reset first, so the alias and the piece on r3 seen
                   ' afterwards can only come from the database.
                   InitPlayers()
                   ResetBoard()
                   Dim Succes As Boolean = False
                   Dim Saved As SavegamesRecord = SQL.Get_SaveGames("select * from SaveGames where ID = @ID", Succes, ID)
                   Assert.True(Succes)
                   Assert.True(SQL.Get_player("select * from Player where GME_ID = @ID", ID))
                   Assert.True(SQL.Get_Pawns("select * from Pawns where GME_ID = @ID", ID))
                   Assert.Equal(1, Saved.CURRENT_PLAYER)
                   Assert.Equal(3, Saved.Score)
                   Assert.True(Saved.SpinnerState)
                   Assert.Equal("a test game", Saved.DESCRIPTION)
                   Assert.Equal("Bob", PlayerSequence(1).myAlias)
                   Assert.Same(Frm.r3, Pawns(0).MyCurrentLocation)
                   Assert.Same(Frm.red_home1, Pawns(0).MyBaseLocation)
                   ' Pawns(13), Purple's seventh piece, never moved and is read back on
                   ' purple_home7.
                   Assert.Same(Frm.purple_home7, Pawns(13).MyCurrentLocation)
               End Sub)
    End Sub

    <Fact>
    Sub NoGameNumberWhileTheDatabaseIsLocked()
        Ui.Run(Sub()
                   UseCopyOfShippedDatabase()
                   ' A one-second timeout makes the locked database fail quickly instead of
                   ' waiting for the default time.
                   Connect = New SQLiteConnection(Connect.ConnectionString & "Default Timeout=1;")
                   Dim ID As Integer = SQL.GME_SEQ1_NEXTVAL()
                   Dim Shown As String
                   Dim SaveEnabled As Boolean
                   ' Another program holds the write lock while the Savegame dialog opens.
                   Using Other As New SQLiteConnection(Connect.ConnectionString)
                       Other.Open()
                       Using Lock As SQLiteCommand = Other.CreateCommand()
                           ' begin immediate takes the write lock on Other, which keeps it until
                           ' the Using block disposes Other.
                           Lock.CommandText = "begin immediate"
                           Lock.ExecuteNonQuery()
                       End Using
                       ' OnMessageBox closes the message box that the failure raises; without it
                       ' Ui.Run would end the test by time-out.
                       Ui.OnMessageBox()
                       Ui.Forms.Savegame.Show()
                       Shown = Ui.Forms.Savegame.txt_game_id.Text
                       SaveEnabled = Ui.Forms.Savegame.btn_save.Enabled
                       Ui.Forms.Savegame.btn_exit.PerformClick()
                   End Using
                   ' The dialog shows -1 and disables Save, and after the lock is released the
                   ' next number is ID + 1, so the failed opening took no number.
                   Assert.Equal("-1", Shown)
                   Assert.False(SaveEnabled)
                   Assert.Equal(ID + 1, SQL.GME_SEQ1_NEXTVAL())
               End Sub)
    End Sub

    <Fact>
    Sub RestoreGamePutsTheSavedGameBack()
        Ui.Run(Sub()
                   UseCopyOfShippedDatabase()
                   Dim ID As Integer = SaveAGame()
                   Ui.NewGame()
                   ' A new game and a score of 5 overwrite the current state, so every value
                   ' checked afterwards has to come from the restore.
                   Score = 5

                   ' RestoreGame is called on the default Restoregame instance, which is never
                   ' shown here, so its Load does not fill the list.
                   Assert.True(Ui.Forms.Restoregame.RestoreGame(ID))
                   Assert.Same(Frm.r3, Pawns(0).MyCurrentLocation)
                   Assert.Equal("red_home1", Frm.r3.Tag)
                   Assert.Equal("", Frm.red_home1.Tag)
                   ' Red's second piece never left home, so red_home2 keeps its own name as Tag.
                   Assert.Equal("red_home2", Frm.red_home2.Tag)
                   Assert.Equal("Bob", PlayerSequence(1).myAlias)
                   Assert.Equal(1, CurrentPlayer)
                   Assert.Equal(3, Score)
                   ' The game was saved before Purple's throw and Purple is human, so the spinner
                   ' waits for a click.
                   Assert.True(Waiting4Dice)
                   Assert.True(Frm.btn_spinner.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub RemoveGameDeletesOnlyThatGame()
        Ui.Run(Sub()
                   UseCopyOfShippedDatabase()
                   Dim Removed As Integer = SaveAGame()
                   Dim Kept As Integer = SaveAGame()
                   Assert.True(Ui.Forms.RemoveSaveGames.RemoveGame(Removed))
                   Assert.Equal(0, CountRows("SaveGames", "ID", Removed))
                   Assert.Equal(0, CountRows("Player", "GME_ID", Removed))
                   Assert.Equal(0, CountRows("Pawns", "GME_ID", Removed))
                   Assert.Equal(1, CountRows("SaveGames", "ID", Kept))
                   ' Each saved game owns two Player rows and fourteen Pawns rows, and all of
                   ' these survive the removal of the other game.
                   Assert.Equal(2, CountRows("Player", "GME_ID", Kept))
                   Assert.Equal(14, CountRows("Pawns", "GME_ID", Kept))
               End Sub)
    End Sub
End Class
