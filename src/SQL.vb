' Loads and stores game state in a SQLite database through the shared connection Connect, which
' each method opens only when it finds it closed. The read functions run a caller-supplied query
' with @ID bound to a game id. They copy each row into the shared arrays Pawns, PlayerSequence or
' SaveGameArray, and they turn stored control names back into PictureBox controls on MainFrm. The
' write functions go the other way: they insert one row per array element keyed by the game id,
' write booleans as 0 or 1 and store picture boxes by Name. Any error is caught, shown in a
' message box, logged when Debugrun is set, and returned as False or -1.
Imports System.Data.SQLite

Module SQL
    Function Get_Pawns(MySQL As String, GameID As Integer) As Boolean
        Dim Succes As Boolean = False
        Dim INX As Integer
        Dim MyCurrentLocation As String = ""
        Dim MyBaseLocation As String = ""
        Dim MyFinishLocation As String = ""
        Dim MyDestination As String = ""

        '------INX------- 0
        '-MyCurrentLocation- 1
        '-MyBaseLocation - 2
        '-MyFinishLocation- 3
        '-MyDestination - 4
        '-MyColor - 5
        '-EnteredTheHouseOfHappiness - 6
        '-CanMove - 7
        '-Finished - 8

        'ALL - 0,1,2,3,4,5,6,7,8

        Dim reader As SQLiteDataReader = Nothing
        Try

            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim myCMD As SQLiteCommand = Connect.CreateCommand
            myCMD.CommandText = MySQL
            myCMD.Parameters.AddWithValue("@ID", GameID)
            reader = myCMD.ExecuteReader()

            ' On an empty result Read returns False at once, so the loop body never runs and the
            ' result stays False.
            While reader.Read()
                If reader.HasRows = True Then
                    ' A NULL in the first selected column skips the row without touching Pawns;
                    ' which column is first depends on the caller's select list.
                    If IsDBNull(reader(0)) = False Then
                        Succes = True
                        ' INX picks the Pawns slot; a value outside the array bounds throws and is
                        ' handled by the Catch below.
                        INX = reader.GetInt32(reader.GetOrdinal("INX"))
                        MyCurrentLocation = reader.GetString(reader.GetOrdinal("MyCurrentLocation"))
                        MyBaseLocation = reader.GetString(reader.GetOrdinal("MyBaseLocation"))
                        MyFinishLocation = reader.GetString(reader.GetOrdinal("MyFinishLocation"))
                        MyDestination = reader.GetString(reader.GetOrdinal("MyDestination"))
                        ' Locations are stored as control names. MainFrm.Controls(name) searches
                        ' only the form's own Controls collection, and TryCast gives Nothing when
                        ' the name is not found there or the control is not a PictureBox.
                        Pawns(INX).MyCurrentLocation = TryCast(MainFrm.Controls(MyCurrentLocation), PictureBox)
                        Pawns(INX).MyBaseLocation = TryCast(MainFrm.Controls(MyBaseLocation), PictureBox)
                        Pawns(INX).MyFinishLocation = TryCast(MainFrm.Controls(MyFinishLocation), PictureBox)
                        ' An empty stored name means no destination, so no lookup is made.
                        If MyDestination = "" Then
                            Pawns(INX).Destination = Nothing
                        Else
                            Pawns(INX).Destination = TryCast(MainFrm.Controls(MyDestination), PictureBox)
                        End If

                        Pawns(INX).MyColor = reader.GetString(reader.GetOrdinal("MyColor"))
                        Pawns(INX).EnteredTheHouseOfHappiness = reader.GetBoolean(reader.GetOrdinal("EnteredTheHouseOfHappiness"))
                        Pawns(INX).CanMove = reader.GetBoolean(reader.GetOrdinal("CanMove"))
                        Pawns(INX).Finished = reader.GetBoolean(reader.GetOrdinal("Finished"))
                    End If
                End If
            End While

            myCMD.Dispose()
            reader.Close()
            reader.Dispose()
        Catch ex As Exception
            ' Pawns slots filled from rows read before the failure keep their new values; nothing
            ' is rolled back in memory.
            If reader IsNot Nothing Then reader.Close()
            Succes = False
            If Debugrun Then WriteLog("[Get_Pawns] error: " & ex.Message)
            MsgBox("[Get_Pawns] error: " & ex.Message, MsgBoxStyle.Exclamation, "Backgammon says:")

        End Try
        Get_Pawns = Succes
    End Function

    ''' <summary>
    ''' Same pattern as Get_Pawns, but for PlayerSequence. The query must return INX, MyAlias,
    ''' myTypeOfPlayer, myColor and XtraTurnAllowed, and each row lands in PlayerSequence at its
    ''' INX.
    ''' </summary>
    Function Get_player(MySQL As String, GameID As Integer) As Boolean
        Dim Succes As Boolean = False

        '------INX------- 0
        '-myAlias- 1
        '-myTypeOfPlayer - 2
        '-myColor - 3
        '-XtraTurnAllowed - 4


        'ALL - 0,1,2,3,4

        Dim reader As SQLiteDataReader = Nothing
        Try

            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim INX As Integer
            Dim myCMD As SQLiteCommand = Connect.CreateCommand
            myCMD.CommandText = MySQL
            myCMD.Parameters.AddWithValue("@ID", GameID)
            reader = myCMD.ExecuteReader()

            While reader.Read()
                If reader.HasRows = True Then
                    If IsDBNull(reader(0)) = False Then
                        Succes = True
                        ' The stored INX, not the row position, decides which PlayerSequence entry
                        ' is overwritten.
                        INX = reader.GetInt32(reader.GetOrdinal("INX"))
                        PlayerSequence(INX).myAlias = reader.GetString(reader.GetOrdinal("MyAlias"))
                        PlayerSequence(INX).myTypeOfPlayer = reader.GetString(reader.GetOrdinal("myTypeOfPlayer"))
                        PlayerSequence(INX).myColor = reader.GetString(reader.GetOrdinal("myColor"))
                        PlayerSequence(INX).XtraTurnAllowed = reader.GetBoolean(reader.GetOrdinal("XtraTurnAllowed"))
                    End If
                End If
            End While

            myCMD.Dispose()
            reader.Close()
            reader.Dispose()
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            Succes = False
            If Debugrun Then WriteLog("[Get_player] error  " & ex.Message)
            MsgBox("[Get_player] error " & ex.Message, MsgBoxStyle.Exclamation, "Backgammon says:")

        End Try
        Get_player = Succes
    End Function


    ''' <summary>
    ''' Inserts one Pawns row per element of Pawns, using the loop index as INX and ID as GME_ID,
    ''' with every value placed directly into the statement text. No transaction wraps the loop, so
    ''' when one insert fails, the rows inserted before it stay in the table and the result is
    ''' False.
    ''' </summary>
    Public Function WritePawns(ByRef ID As Integer) As Boolean
        WritePawns = False
        Dim succes As Boolean = False
        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()

            '      ------INX-------
            '      -GME_ID - 1
            '      -MyCurrentLocation - 2
            '      -MyBaseLocation - 3
            '      -MyFinishLocation - 4
            '      -MyDestination - 5
            '      -MyColor - 6
            '      -EnteredTheHouseOfHappiness - 7
            '      -CanMove - 8
            '      -Finished - 9
            Dim myCMD As SQLiteCommand = Connect.CreateCommand

            Dim MySQL As String
            Dim FirstPartSQL As String = "insert into Pawns (INX , GME_ID ,MyCurrentLocation ,MyBaseLocation, MyFinishLocation, MyDestination , MyColor, EnteredTheHouseOfHappiness, CanMove, Finished ) " & _
                                         "VALUES ("
            Dim SecondPartSQL As String
            Dim MyEnteredTheHouseOfHappiness As String = "0"
            Dim myCanMove As String = "0"
            Dim MyFinished As String = "0"
            Dim MyDestination As String = ""

            For i = 0 To Pawns.Length - 1
                ' The flags are reset on each pass so a True from the previous pawn does not carry
                ' over.
                MyEnteredTheHouseOfHappiness = "0"
                myCanMove = "0"
                MyFinished = "0"
                If Pawns(i).EnteredTheHouseOfHappiness Then MyEnteredTheHouseOfHappiness = "1"
                If Pawns(i).CanMove Then myCanMove = "1"
                If Pawns(i).Finished Then MyFinished = "1"
                ' Destination may be Nothing, but the current, base and finish locations are read
                ' through .Name on the next line and must be set.
                If Pawns(i).Destination Is Nothing Then MyDestination = "''" Else MyDestination = Pawns(i).Destination.Name
                ' For example, with i = 2, ID = 5 and only CanMove set, the values part becomes
                ' 2,5,'cur','base','fin','dest','color',0,1,0); where the quoted parts are the
                ' control names and the color.
                SecondPartSQL = i & "," & ID & ",'" & Pawns(i).MyCurrentLocation.Name & "','" & Pawns(i).MyBaseLocation.Name & "','" & Pawns(i).MyFinishLocation.Name & "','" & MyDestination & "','" & Pawns(i).MyColor & "'," & MyEnteredTheHouseOfHappiness & "," & myCanMove & "," & MyFinished & ");"
                MySQL = FirstPartSQL & SecondPartSQL
                If Debugrun Then WriteLog(MySQL)
                myCMD.CommandText = MySQL


                ' The same command object is reused; only its CommandText changes between pawns.
                myCMD.ExecuteNonQuery()
            Next
            myCMD.Dispose()
            succes = True
        Catch ex As Exception
            MsgBox("[WritePawns] error: " & ex.Message, MsgBoxStyle.Exclamation, "Senet-ur says:")
        Finally
            ' The result is assigned in Finally, so it is True only when the loop and Dispose
            ' completed without an exception.
            WritePawns = succes
        End Try
    End Function

    Function Get_SaveGames(MySQL As String, ByRef Succes As Boolean, GameID As Integer) As SavegamesRecord

        '       ------ID------- 0
        '       -TIMESTAMP - 1
        '       -GAMESTAGE - 2
        '       -CURRENT_PLAYER - 3
        '       -TXT_INFO - 4
        '       -DESCRIPTION - 5
        '       -SCORE - 6
        '       -SpinnerState - 7 

        Dim reader As SQLiteDataReader = Nothing
        Try

            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim myCMD As SQLiteCommand = Connect.CreateCommand
            myCMD.CommandText = MySQL
            myCMD.Parameters.AddWithValue("@ID", GameID)
            reader = myCMD.ExecuteReader()

            ' Only one Read is made, so any further rows are ignored; on an empty result HasRows
            ' is False and Succes becomes False.
            reader.Read()

            If reader.HasRows = True Then
                If IsDBNull(reader(0)) = False Then
                    Succes = True
                    SaveGameArray(0).ID = reader.GetInt32(reader.GetOrdinal("ID"))
                    SaveGameArray(0).GAMESTAGE = reader.GetString(reader.GetOrdinal("GAMESTAGE"))
                    SaveGameArray(0).CURRENT_PLAYER = reader.GetInt32(reader.GetOrdinal("CURRENT_PLAYER"))
                    SaveGameArray(0).TXT_INFO = reader.GetString(reader.GetOrdinal("TXT_INFO"))
                    SaveGameArray(0).DESCRIPTION = reader.GetString(reader.GetOrdinal("DESCRIPTION"))
                    SaveGameArray(0).Score = reader.GetInt32(reader.GetOrdinal("Score"))
                    SaveGameArray(0).SpinnerState = reader.GetBoolean(reader.GetOrdinal("SpinnerState"))
                Else
                    Succes = False
                End If
            Else
                Succes = False
            End If

            myCMD.Dispose()
            reader.Close()
            reader.Dispose()
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            Succes = False
            If Debugrun Then WriteLog("[Get_SaveGames] error: " & ex.Message)
            MsgBox("[Get_SaveGames] error: " & ex.Message, MsgBoxStyle.Exclamation, "Backgammon says:")

        End Try
        ' SaveGameArray(0) is returned even on failure, and then it holds whatever it held before
        ' the call, so callers must check Succes.
        Get_SaveGames = SaveGameArray(0)
    End Function


    ''' <summary>
    ''' Inserts one Player row per PlayerSequence entry. INX, ID and the extra-turn flag go into the
    ''' statement text, while the three text fields are bound as parameters.
    ''' </summary>
    Public Function WritePlayer(ByRef ID As Integer) As Boolean
        Dim succes As Boolean = False

        Try


            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim myCMD As SQLiteCommand = Connect.CreateCommand

            Dim MySQL As String
            Dim FirstPartSQL As String = "insert into Player (INX , GME_ID ,myAlias ,myTypeOfPlayer ,myColor ,XtraTurnAllowed) " & _
                                         " VALUES ("
            Dim SecondPartSQL As String
            Dim MyXtraTurnAllowed As String = ""

            For i = 0 To PlayerSequence.Length - 1
                If PlayerSequence(i).XtraTurnAllowed Then MyXtraTurnAllowed = "1" Else MyXtraTurnAllowed = "0"
                SecondPartSQL = i & "," & ID & ",@myAlias,@myTypeOfPlayer,@myColor," & MyXtraTurnAllowed & ");"
                MySQL = FirstPartSQL & SecondPartSQL
                myCMD.CommandText = MySQL
                ' Clearing is needed because the command is reused; without it each pass would add
                ' another set of parameters with the same names.
                myCMD.Parameters.Clear()
                ' Appending "" turns a Nothing string into an empty string, so a value is always
                ' bound.
                myCMD.Parameters.AddWithValue("@myAlias", PlayerSequence(i).myAlias & "")
                myCMD.Parameters.AddWithValue("@myTypeOfPlayer", PlayerSequence(i).myTypeOfPlayer & "")
                myCMD.Parameters.AddWithValue("@myColor", PlayerSequence(i).myColor & "")
                myCMD.ExecuteNonQuery()
            Next
            myCMD.Dispose()

            succes = True
        Catch ex As Exception
            MsgBox("[WritePlayer] error: " & ex.Message, MsgBoxStyle.Exclamation, "Senet-Ur says:")
        Finally
            WritePlayer = succes
        End Try
    End Function

    ''' <summary>
    ''' Stores one save record for game ID. SpinnerState is stored as 1 when a throw is awaited at
    ''' the moment of saving.
    ''' </summary>
    Public Function WriteToSaveGames(ByRef ID As Integer, ByRef Description As String) As Boolean
        Dim ret As Boolean = False
        ' The zero-padded 24-hour format makes the stored text sort in time order.
        Dim MyNow As String = Now.ToString("yyyy-MM-dd HH:mm:ss")
        Dim MySpinnerState As String = "0"
        If Waiting4Dice Then MySpinnerState = "1"

        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim myCMD As SQLiteCommand = Connect.CreateCommand

            Dim MySQL As String
            '       ------ID------- 0
            '       -TIMESTAMP - 1
            '       -GAMESTAGE - 2
            '       -CURRENT_PLAYER - 3
            '       -TXT_INFO - 4
            '       -DESCRIPTION - 5
            '       -SCORE - 6
            '       -SpinnerState - 7
            MySQL = "insert into SaveGames (ID, TIMESTAMP, GAMESTAGE,CURRENT_PLAYER,TXT_INFO,DESCRIPTION,Score,SpinnerState) " & _
                "VALUES (" & ID & ",'" & MyNow & "',@GAMESTAGE," & CurrentPlayer & ",@TXT_INFO,@DESCRIPTION," & Score & "," & MySpinnerState & ");"
            ' ID, CurrentPlayer, Score and the spinner flag are placed in the text as numbers,
            ' while the game stage, the info text and the description go through parameters.
            myCMD.CommandText = MySQL
            myCMD.Parameters.AddWithValue("@GAMESTAGE", GameStage & "")
            ' The saved info text is whatever MainFrm.txt_info shows at the moment of saving.
            myCMD.Parameters.AddWithValue("@TXT_INFO", MainFrm.txt_info.Text & "")
            myCMD.Parameters.AddWithValue("@DESCRIPTION", Description & "")
            myCMD.ExecuteNonQuery()
            myCMD.Dispose()
            ret = True
        Catch ex As Exception
            MsgBox("[WriteToSaveGames] error: " & ex.Message, MsgBoxStyle.Exclamation, "Senet-Ur says:")
        Finally
            WriteToSaveGames = ret
        End Try
    End Function

    ''' <summary>
    ''' Deletes the SaveGames rows whose ID equals the number typed in Savegame.txt_game_id. Pawns
    ''' and Player rows for that id are not touched here. CInt runs before the Try, so text that is
    ''' not a number raises outside this handler.
    ''' </summary>
    Public Sub doRollBack()
        Dim MyGameId As Integer = CInt(Savegame.txt_game_id.Text)
        Try
            ' An open connection is closed first, so the delete runs on a newly opened connection.
            If Connect.State = ConnectionState.Open Then Connect.Close()
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim myCMD As SQLiteCommand = Connect.CreateCommand
            Dim MySQL As String = "delete from SaveGames where ID =" & MyGameId
            myCMD.CommandText = MySQL
            myCMD.ExecuteNonQuery()
            myCMD.Dispose()
        Catch ex As Exception
            MsgBox("[doRollBack] error " & ex.Message, MsgBoxStyle.Exclamation, "Senet Ur says:")

        End Try
    End Sub

    ''' <summary>
    ''' Lists every saved game (ID, time stamp, description) in the restore and remove dialogs.
    ''' </summary>
    Function Get_SaveGameList(lv As ListView) As Boolean
        Dim Succes As Boolean = False
        Dim reader As SQLiteDataReader = Nothing
        Try
            ' The list is cleared first so repeated calls do not duplicate entries; after an error
            ' it keeps the items added before the failure.
            lv.Items.Clear()
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim myCMD As SQLiteCommand = Connect.CreateCommand
            myCMD.CommandText = "select ID, TIMESTAMP, DESCRIPTION from SaveGames order by ID"
            reader = myCMD.ExecuteReader()

            While reader.Read()
                Dim lvi As ListViewItem = New ListViewItem
                With lvi
                    ' Columns are read by position, following the select list: 0 is the integer
                    ' ID, 1 the time stamp text and 2 the description.
                    .Text = reader.GetInt32(0).ToString
                    .SubItems.Add(reader.GetString(1))
                    .SubItems.Add(reader.GetString(2))
                End With
                lv.Items.Add(lvi)
            End While
            ' An empty SaveGames table still gives True with an empty list.
            Succes = True

            myCMD.Dispose()
            reader.Close()
            reader.Dispose()
        Catch ex As Exception
            If reader IsNot Nothing Then reader.Close()
            If Debugrun Then WriteLog("[Get_SaveGameList] error: " & ex.Message)
            MsgBox("[Get_SaveGameList] error: " & ex.Message, MsgBoxStyle.Exclamation, "Senet-Ur says:")
        End Try
        Get_SaveGameList = Succes
    End Function

    Public Function RemoveSaveGame(SQLCmd As String, GameID As Integer) As Boolean
        RemoveSaveGame = False
        Dim succes As Boolean = False
        Try

            If Connect.State = ConnectionState.Open Then Connect.Close()
            If Connect.State = ConnectionState.Closed Then Connect.Open()

            Dim myCMD As SQLiteCommand = Connect.CreateCommand
            myCMD.CommandText = SQLCmd
            myCMD.Parameters.AddWithValue("@ID", GameID)
            myCMD.ExecuteNonQuery()
            myCMD.Dispose()
            succes = True
        Catch ex As Exception
            If Debugrun Then WriteLog("[RemoveSaveGame] error: " & ex.Message)
            MsgBox("[RemoveSaveGame] error: " & ex.Message, MsgBoxStyle.Exclamation, "Fox and Geese says:")
        Finally
            RemoveSaveGame = succes
        End Try
    End Function

    ''' <summary>
    ''' Hands out the next game number. It reads the highest NEXTVAL, stores that value plus one,
    ''' then deletes every lower row, so the table is left holding the new number as its maximum.
    ''' When a step fails it returns -1.
    ''' </summary>
    Function GME_SEQ1_NEXTVAL() As Integer
        Dim id As Integer = -1
        Dim NU_ID As Integer = -1
        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim myCMD As SQLiteCommand = Connect.CreateCommand
            ' command to find Max ID
            myCMD.CommandText = "select max(NEXTVAL) from GME_SEQ1"

            Dim reader As SQLiteDataReader = myCMD.ExecuteReader()
            reader.Read()
            ' max() over an empty table yields one row holding NULL, so both the empty and NULL
            ' cases start from 0 and the first number handed out is 1.
            If reader.HasRows = True Then
                If IsDBNull(reader(0)) = False Then
                    id = CType(reader(0), Integer)
                Else
                    id = 0
                End If
            Else
                id = 0
            End If
            ' For example, if the table holds 4, NU_ID is 5: 5 is inserted, and the delete below
            ' removes 4, leaving 5 as the only and maximum row.
            NU_ID = id + 1
            reader.Close()
            myCMD.CommandText = "insert into GME_SEQ1 (NEXTVAL) values (" & NU_ID & ");"
            myCMD.ExecuteNonQuery()
            reader.Close()
            reader.Dispose()
            ' The connection is closed and reopened between the insert and the delete, and it is
            ' closed again at the end, unlike the other functions, which leave it open.
            Connect.Close()
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            myCMD.CommandText = "delete from GME_SEQ1 where NEXTVAL < " & NU_ID & ";"
            myCMD.ExecuteNonQuery()
            myCMD.Dispose()
            If Connect.State = ConnectionState.Open Then Connect.Close()

        Catch ex As Exception
            MsgBox("[GME_SEQ1_NEXTVAL] error: " & ex.Message, MsgBoxStyle.Exclamation, "Backgammon says:")
            ' The -1 result does not undo an insert that may already have run before the failure.
            NU_ID = -1
        End Try
        GME_SEQ1_NEXTVAL = NU_ID
    End Function

    ''' <summary>
    ''' Runs SQLCmd exactly as given, with no parameters bound. The result is True when
    ''' ExecuteNonQuery completes without an exception, whatever the number of affected rows.
    ''' </summary>
    Function ExecuteSQL(SQLCmd As String) As Boolean
        ExecuteSQL = False
        Dim succes As Boolean = False
        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim myCMD As SQLiteCommand = Connect.CreateCommand
            myCMD.CommandText = SQLCmd
            myCMD.ExecuteNonQuery()
            myCMD.Dispose()
            succes = True
        Catch ex As Exception
            If Debugrun Then WriteLog("[ExecuteSQL] error: " & ex.Message)
            MsgBox("[ExecuteSQL] error: " & ex.Message, MsgBoxStyle.Exclamation, "Fox and Geese says:")

        Finally
            ExecuteSQL = succes
        End Try
    End Function

End Module
